Imports System.Data.SqlClient
Imports System.IO
Imports System.Security.Cryptography


Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Restores the database from an encrypted dump the user picks. It needs the CanSchedule right
    ''' and a confirmation. The old rows are deleted and the dump's rows written back through
    ''' transaction tr on connection c, so a failure after the delete rolls back whatever ran under
    ''' tr. On success it commits, rebuilds pictures and restarts the application.
    ''' </summary>
    Private Sub RestoreDatabase2(ByVal sender As Object, ByVal e As System.EventArgs) Handles RestoreDatabaseMenuItem.Click
        If Me.CheckState Then Exit Sub
        Dim xx As Integer
        Dim xfile As String
        Dim tIV1() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
        Dim tKey1() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
        Dim tr As SqlClient.SqlTransaction
        Dim OpenFile As OpenFileDialog
        Dim secAx As UserPermissions

        ' DirectCast throws unless GetPermissions returns a UserPermissions.
        secAx = DirectCast(Me.GetPermissions, UserPermissions)
        If secAx.CanSchedule = False Then

            MessageDialogs.DisplayError(My.Resources.Language.ACCESS_DENIED, MessageDialogs.ErrorTypes.Stop)
            Exit Sub

        End If

        Dim c As New SqlConnection(Me.ConnectionSource)
        Dim da As New SqlDataAdapter(String.Empty, c)
        ' The tables of this data set drive both the clearing step and the per-table write loop
        ' below. ReadXml fills it from the dump.
        Dim ds As New SchemaLoadedDataSet(CStr(Me.GetFilePath))
        OpenFile = New OpenFileDialog
        xx = 0
        xfile = String.Empty

        ' dlg starts as Cancel and is handed to the prompt. Only No aborts, so a result left at
        ' Cancel carries on.
        Dim dlg As DialogResult = Windows.Forms.DialogResult.Cancel
        MessageDialogs.DisplayError(My.Resources.Language.RESTORE_DATABASE_FROM_DUMP & Environment.NewLine & My.Resources.Language.PROCEED_PROMPT, MessageDialogs.ErrorTypes.Warning, CType(0, MessageDialogs.HelpFiles), True, dlg)

        If dlg = Windows.Forms.DialogResult.No Then Exit Sub

        Dim frm As Form
        Try
            ' Child windows are closed before their data is replaced. An error while closing is
            ' swallowed and the restore goes on.
            For Each frm In Me.MdiChildren
                frm.Close()
            Next
        Catch excp As Exception

        End Try


        With OpenFile
            .Filter = My.Resources.Language.DATABASE_DUMP_FILTER
            .Title = My.Resources.Language.DATABASE_DUMP_IMPORT
        End With

        dlg = OpenFile.ShowDialog

        ' Cancelling here exits before anything is deleted, because ClearTable only runs after a
        ' file is chosen.
        If dlg = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Me.SetStatusMessage(My.Resources.Language.DELETING_OLD_DATA_FROM_DATABASE)
        Try
            c.Open()
            ' The transaction begun here is passed to ClearTable and is the one the loop below
            ' normally reuses, so the delete and the re-insert commit or roll back together. If
            ' opening or clearing fails, c is closed and the restore stops.
            tr = c.BeginTransaction
            Me.ClearTable(ds, tr)
        Catch
            c.Close()
            MessageDialogs.DisplayError(My.Resources.Language.ERROR_UPDATING_DATABASE, MessageDialogs.ErrorTypes.Information)
            Me.ClearStatusMessage()
            Me.ProgressBar.Visible = False

            Exit Sub
        End Try

        Me.SetStatusMessage(My.Resources.Language.READING_DATA_DUMP)
        Refresh()

        xfile = OpenFile.FileName

        ' DecryptFile takes the key second and the IV fourth, the reverse of EncryptFile's order.
        ' The plain dump is written to a fixed path under GetDirectory, and xfile is pointed at it
        ' on the next line.
        Me.DecryptFile(xfile, tKey1, Me.GetDirectory & My.Resources.Language.COMPRESSED_FILE_EXTENSION, tIV1)
        xfile = Me.GetDirectory & My.Resources.Language.COMPRESSED_FILE_EXTENSION
        Me.SetStatusMessage(My.Resources.Language.CALCULATING_REMAINING_TIME)

        ' One progress step per table, matching the single UpdateProgressBar call at the end of
        ' each loop pass.
        Me.InitialiseProgressBar(ds.Tables.Count, 0, 1)


        Dim C3 As New SqlClient.SqlConnection(Me.ConnectionSource)
        C3.Open()


        Try

            Dim xmlSettings As New Xml.XmlReaderSettings
            ' With DTDs prohibited and no resolver, a dump containing a DOCTYPE throws into the
            ' Catch below, and no outside resource is fetched while reading.
            xmlSettings.DtdProcessing = Xml.DtdProcessing.Prohibit
            xmlSettings.XmlResolver = Nothing
            Using xmlDump As Xml.XmlReader = Xml.XmlReader.Create(xfile, xmlSettings)
                ds.ReadXml(xmlDump)
            End Using
            Me.SetStatusMessage(My.Resources.Language.UPDATING_DATABASE_WITH_IMPORTED_DATA)


            Dim tb2 As DataTable

            For Each tb2 In ds.Tables
                ' TOP 0 returns no rows, only the table's columns. The name is bracketed with any
                ' ] doubled, so a table named a]b becomes [a]]b].
                da.SelectCommand.CommandText = "SELECT TOP 0 * FROM [" & tb2.TableName.ToString().Replace("]", "]]") & "]"

                Me.GetAdaptorCommands(da)

                ' da was created with only a select command. These lines therefore depend on
                ' GetAdaptorCommands having set the update, insert and delete commands. 1200
                ' seconds allows 20 minutes per command.
                da.UpdateCommand.CommandTimeout = 1200
                da.InsertCommand.CommandTimeout = 1200
                da.DeleteCommand.CommandTimeout = 1200

                ' While c is still open from the clearing step, Open throws and the empty Catch
                ' leaves tr as the transaction begun there. Every table is then written under that
                ' one transaction.
                Try
                    c.Open()
                    tr = c.BeginTransaction
                Catch
                End Try
                ' SqlClient refuses to run a command on a connection with a pending transaction
                ' unless the command's Transaction is set, so all four are attached.
                da.UpdateCommand.Transaction = tr
                da.InsertCommand.Transaction = tr
                da.DeleteCommand.Transaction = tr
                da.SelectCommand.Transaction = tr
                ' Tables the dump left empty are skipped, so no adapter round trip is made for
                ' them.
                If ds.Tables(tb2.TableName.ToString()).Rows.Count > 0 Then
                    da.Update(ds.Tables(tb2.TableName.ToString()))
                End If


                Me.UpdateProgressBar(0)
            Next

        Catch ex As Exception
            ' Any failure while reading the dump or writing a table lands here. Rolling back tr
            ' also discards the clearing step, which ran under the same tr. If the rollback itself
            ' fails, a second message is shown.
            MessageDialogs.DisplayError(My.Resources.Language.ERROR_UPDATING_DATABASE & Environment.NewLine & My.Resources.Language.ABORTING_IMPORT, MessageDialogs.ErrorTypes.Information)
            Try
                tr.Rollback()
            Catch
                MessageDialogs.DisplayError(My.Resources.Language.UNKNOWN_DB_ERROR, MessageDialogs.ErrorTypes.Information)
            End Try
            C3.Close()
            Me.ClearStatusMessage()
            Me.ProgressBar.Visible = False
            Exit Sub
        End Try

        ' The commit makes the delete and all inserted rows permanent together. Pictures are
        ' created only after this point.
        tr.Commit()
        C3.Close()
        Me.SetStatusMessage(My.Resources.Language.CREATING_PICTURES)
        Me.CreatePictures(da, ds)
        MessageDialogs.DisplayError(My.Resources.Language.DATABASE_RESTORE_COMPLETED, MessageDialogs.ErrorTypes.Information)
        c.Close()
        Me.ClearStatusMessage()
        Me.ProgressBar.Visible = False
        Me.SetStatusMessage(My.Resources.Language.STARTING_MAIN_MENU)
        ' The application restarts after the completion message.
        Application.Restart()

    End Sub

    ''' <summary>
    ''' Encrypts FilePath into OutputFile with RC2 and zero padding, in chunks of up to 1,000,000
    ''' bytes. BackupMainForm passes the same key and IV bytes that RestoreDatabase2 hands to
    ''' DecryptFile, which reverses this. Errors are not rethrown. One retry under a new name is
    ''' made when the output name's last three characters equal NON_COMPRESSED_FILE_EXTENSION.
    ''' Otherwise a warning is shown and the method returns normally, so a caller's Catch never sees
    ''' the failure.
    ''' </summary>
    Public Sub EncryptFile(ByRef FilePath As String, _
    ByVal OutputFile As String, ByRef IV() As Byte, ByRef Key() As Byte)

        ' x records that the single retry has been used, so GoTo Retry runs at most once.
        Dim x As Boolean = False

Retry:
        Dim InFile As String
        Dim OutFile As String

        InFile = FilePath
        OutFile = OutputFile


        ' An existing output file is removed first. If the delete fails, the error is ignored and
        ' the write below still runs.
        Try
            ' Check if the Output file already exists and delete it

            If My.Computer.FileSystem.FileExists(OutFile) Then _
                My.Computer.FileSystem.DeleteFile(OutFile)

        Catch
        End Try

        Try
            Dim fin As New FileStream(InFile, FileMode.Open, FileAccess.Read)
            Dim fout As New FileStream(OutFile, FileMode.OpenOrCreate, FileAccess.Write)
            Dim alg As SymmetricAlgorithm = New RC2CryptoServiceProvider

            Try
                alg.Key = Key
                alg.IV = IV

                ' Zero padding fills the last 8-byte RC2 block with zero bytes. A 20-byte input
                ' becomes 24 encrypted bytes, and DecryptFile, also using Zeros, gives back 24
                ' bytes with the 4 zeros left on the end.
                alg.Padding = PaddingMode.Zeros


                ' Create variables to help with read and write.
                Dim bin(999999) As Byte ' This is intermediate storage for the encryption.
                Dim rdlen As Long = 0 ' This is the total number of bytes written.
                Dim readLen As Integer = 0 ' This is the number of bytes to be written at a time.
                Dim encryptor As ICryptoTransform = alg.CreateEncryptor
                ' Create the the CryptoStream and the variables needed to write the file.
                Dim encStr As New CryptoStream(fout, _
                    encryptor, CryptoStreamMode.Write)
                Dim BuffLen As Integer = 1000000

                ' For a 2,500,000-byte input, reads return 1,000,000, 1,000,000 and then 500,000.
                ' BuffLen drops to 500,000 for that last write, and rdlen reaches the file length,
                ' ending the loop. Once BuffLen shrinks, later reads ask for no more than the
                ' smaller size.
                Do While rdlen < fin.Length
                    ' Read from the input file, then write to the output file.
                    readLen = fin.Read(bin, 0, BuffLen)
                    If readLen <> BuffLen Then
                        BuffLen = readLen
                    End If
                    encStr.Write(bin, 0, BuffLen)
                    rdlen = rdlen + readLen
                    ' Lets the form repaint and handle input between chunks of a large file.
                    Application.DoEvents()
                Loop
                ' Closing the CryptoStream writes the final padded block and also closes fout, so
                ' the later Close and Dispose calls on fout do nothing more.
                encStr.Close()


                fin.Close()
                fout.Close()
                OutputFile = OutFile


                ' Hands the algorithm's IV back through the ByRef parameter. It was set from that
                ' same parameter above.
                IV = alg.IV
                fin.Dispose()
                fout.Dispose()

            Catch
                fin.Dispose()
                fout.Dispose()
                Throw
            End Try


        Catch

            ' The retry is taken only on the first failure and only for that file ending. Any
            ' other failure goes to the warning below.
            If Not x And Strings.Right(OutputFile, 3) = My.Resources.Language.NON_COMPRESSED_FILE_EXTENSION Then
                ' The new name is placed under GetDirectory. It is made from the database name,
                ' the backup prefix, the current day, month, year, hour, minute, second and
                ' millisecond, a fixed resource string, the old name's last three characters and
                ' FILE_EXTENSION.
                OutputFile = Me.GetDirectory & My.Resources.Language.DATABASE_NAME & My.Resources.Language.BACKUP_FILE_PREFIX & Now.Day & Now.Month & Now.Year & Now.Hour & Now.Minute & Now.Second & _
                            Now.Millisecond & My.Resources.Language.RANDOM_STRING_1 & Strings.Right(OutputFile, 3) & My.Resources.Language.FILE_EXTENSION

                x = True

                GoTo Retry
            Else
                ' Reached on a second failure or for any other file ending. Only a warning is
                ' shown, and the method returns without an exception.
                MessageDialogs.DisplayError(My.Resources.Language.ABORT_AUTOMATIC_OPERATION, MessageDialogs.ErrorTypes.Warning)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Fills the blueprint table of ExportDataset from the files named in the info table. Each
    ''' readable file adds one row holding its bytes and the description copied from the info row.
    ''' BackupMainForm calls this after FillAllTables and before WriteXML_Data, so the pictures
    ''' travel inside the dump. A row whose path is null, missing or unreadable is skipped silently.
    ''' </summary>
    Public Sub SavePicturetoDB(ByVal ExportDataset As SchemaLoadedDataSet)

        Dim fp As String = String.Empty
        Dim DT As New DataTable(My.Resources.Language.BLUEPRINT_TABLE_NAME)
        Dim DR As DataRow
        Dim B1 As Byte()

        Dim br As BinaryReader
        Dim picStream As FileStream
        Dim indexCount As Long = 0

        ' The table is emptied first, so calling this twice does not double the picture rows.
        ExportDataset.Tables(My.Resources.Language.BLUEPRINT_TABLE_NAME).Clear()


        For Each DR In ExportDataset.Tables(My.Resources.Language.INFO_TABLE_NAME).Rows

            Try
                ' A DBNull path fails this conversion, and the Catch skips the row.
                fp = DR(My.Resources.Language.FILE_PATH_COLUMN_NAME)


                picStream = New FileStream(fp, FileMode.Open, FileAccess.Read)
                B1 = New [Byte](-1) {}
                br = New BinaryReader(picStream)

                DT = ExportDataset.Tables(My.Resources.Language.BLUEPRINT_TABLE_NAME)

                ' FileLen returns a Long that is narrowed for ReadBytes. A file larger than
                ' Integer.MaxValue bytes throws, and that row is skipped.
                B1 = br.ReadBytes(FileLen(fp))

                Dim drNEW As DataRow = DT.NewRow()

                ' The column named for the file path receives the file's bytes here, not the path.
                drNEW(My.Resources.Language.FILE_PATH_COLUMN_NAME) = B1
                drNEW(My.Resources.Language.BLUEPRINT_DESCRIPTION_COLUMN_NAME) = DR(My.Resources.Language.BLUEPRINT_DESCRIPTION_COLUMN_NAME)

                DT.Rows.Add(drNEW)
                indexCount = indexCount + 1


                picStream.Dispose()
                br.Close()
            Catch

            End Try
            ' Runs for every info row, including skipped ones, so the UI stays responsive through
            ' a long list.
            Application.DoEvents()


        Next

    End Sub


    ''' <summary>
    ''' RegisterApp reads the _isSaved field this wraps right after Terms closes. If it is False,
    ''' the application is told to exit.
    ''' </summary>
    Public Property TAccept() As Boolean
        Get
            Return _isSaved
        End Get
        Set(ByVal value As Boolean)
            _isSaved = value
        End Set
    End Property

    Public Property Register() As Boolean
        Get
            Return _isCanceled
        End Get
        Set(ByVal value As Boolean)
            _isCanceled = value
        End Set
    End Property

    ''' <summary>
    ''' Works out the licence state from values under REGISTEREDTEXTLOCATION1 in the registry. It
    ''' returns one of APPLICATION_REGISTERED, UNREGISTERED, EVALUATION_COPY, EVALUATION_EXPIRED or
    ''' LICENSE_NOT_ACCEPTED. A first run with no values starts a 90-day evaluation and writes them,
    ''' while later runs check the stored expiry date and day count. Any exception inside turns the
    ''' result into UNREGISTERED.
    ''' </summary>
    Public Function RegisterApp() As String

        Dim sS1 As String = String.Empty

        Dim Str1 As TextPair
        Dim Str2 As TextPair

        Dim Str3 As TextPair
        Dim Result1 As String


        Dim Str4 As TextPair

        Dim YesNo1 As DialogResult = Windows.Forms.DialogResult.No


        Str2.Key = String.Empty
        Str2.Value = String.Empty

        Str3.Key = String.Empty
        Str3.Value = String.Empty

        Str1.Key = String.Empty
        Str1.Value = String.Empty

        Str4.Key = String.Empty
        Str4.Value = String.Empty
        Try

            Str2.Key = CStr(Microsoft.Win32.Registry.GetValue(My.Resources.Language.REGISTEREDTEXTLOCATION1, My.Resources.Language.REGISTEREDTEXTKEY1, String.Empty))
            Str3.Key = CStr(Microsoft.Win32.Registry.GetValue(My.Resources.Language.REGISTEREDTEXTLOCATION1, My.Resources.Language.REGISTEREDTEXTKEY2, String.Empty))
            Str1.Key = CStr(Microsoft.Win32.Registry.GetValue(My.Resources.Language.REGISTEREDTEXTLOCATION1, My.Resources.Language.REGISTEREDTEXTKEY3, String.Empty))


            ' The registered branch needs all three values present. If any one is empty, the
            ' evaluation logic below is used instead.
            If Not CBool(Str1.Key = String.Empty) And Not CBool(Str2.Key = String.Empty) And Not CBool(Str3.Key = String.Empty) Then

                Str1 = MessageDialogs.DecryptText(Str1.Key, My.Resources.Language.DNSCPWD, String.Empty)
                Str2 = MessageDialogs.DecryptText(Str2.Key, My.Resources.Language.DNSCPWD, String.Empty)
                Str3 = MessageDialogs.DecryptText(Str3.Key, My.Resources.Language.DNSCPWD, String.Empty)

                ' Str3 is decrypted a second time with Str2 as the password. The result must equal
                ' Str1's text, and Str1's second part must equal what GetUniqueMac returns, for
                ' the copy to count as registered.
                Str4.Key = MessageDialogs.DecryptText(Str3.Key, Str2.Key).Key

                If Str4.Key = Str1.Key And Str1.Value = MessageDialogs.GetUniqueMac Then

                    Result1 = My.Resources.Language.APPLICATION_REGISTERED

                Else
                    Result1 = My.Resources.Language.UNREGISTERED

                End If
            Else
                ' The expiry branch further down writes EVALDATENOTFOUND into this value. Once it
                ' decrypts to that, every later call returns EVALUATION_EXPIRED here, before
                ' anything else is checked.
                sS1 = CStr(Microsoft.Win32.Registry.GetValue(My.Resources.Language.REGISTEREDTEXTLOCATION1, My.Resources.Language.REGISTEREDTEXTKEY4, String.Empty))

                If Not sS1 = String.Empty Then
                    If MessageDialogs.DecryptText(sS1, My.Resources.Language.DNSCPWD, String.Empty).Key = My.Resources.Language.EVALDATENOTFOUND Then

                        Result1 = My.Resources.Language.EVALUATION_EXPIRED
                        Return Result1
                    End If
                End If
                Dim ES1 As String
                ' Neither evaluation value exists yet. This is treated as a first run unless the
                ' evaluation file is already in the startup folder, in which case the result is
                ' UNREGISTERED.
                If Str2.Key = String.Empty And Str3.Key = String.Empty Then

                    If IO.File.Exists(Application.StartupPath & My.Resources.Language.EVALUATION_FILE_NAME) Then
                        Result1 = My.Resources.Language.UNREGISTERED

                        Return Result1

                    End If

                    My.Forms.Terms.ShowDialog()
                    ' Application.Exit is requested if _isSaved is still False after Terms closes,
                    ' and LICENSE_NOT_ACCEPTED is still returned to the caller.
                    If Not _isSaved Then
                        Application.Exit()
                        Result1 = My.Resources.Language.LICENSE_NOT_ACCEPTED
                        Return Result1
                    End If

                    MessageDialogs.DisplayError(String.Concat(My.Resources.Language.EVALUATION_MESSAGE_1, Environment.NewLine, _
                                                               My.Resources.Language.EVALUATION_MESSAGE_2, Environment.NewLine, _
                                                                My.Resources.Language.EVALUATION_MESSAGE_3), MessageDialogs.ErrorTypes.Warning)

                    ' The expiry date is today plus 90 days. It is encrypted with GetUniqueMac as
                    ' the second argument and stored in the fifth key, which later runs read back
                    ' for the expiry check.
                    Str4.Key = CStr(Today.AddDays(90))
                    Str4.Value = MessageDialogs.GetUniqueMac
                    Str4 = MessageDialogs.EncryptText(Str4.Key, My.Resources.Language.DNSCENCPWD, Str4.Value)
                    ' Str3 and Str2 are derived from machine details, clock values and their hash
                    ' codes, then encrypted and stored in the second and first keys. Their joint
                    ' presence is what later calls treat as an evaluation already begun.
                    Str3.Key = (My.Computer.Info.OSFullName & CStr(My.Computer.Info.TotalPhysicalMemory) & CStr(My.Computer.Clock.LocalTime) & CStr(My.Computer.Clock.TickCount) & MessageDialogs.GetUniqueMac)
                    Str3.Key = CStr(Math.Abs(Str3.GetHashCode()))
                    Str2.Key = (Math.Abs(MessageDialogs.GetUniqueMac.GetHashCode()) & Math.Abs(My.Computer.Clock.LocalTime.GetHashCode()) & Math.Abs(My.Computer.Clock.TickCount.GetHashCode()))
                    Str3 = MessageDialogs.EncryptText(Str3.Key, My.Resources.Language.DNSCENCPWD, MessageDialogs.GetUniqueMac)
                    ES1 = My.Resources.Language.FALSESTRING1
                    Str2 = MessageDialogs.EncryptText(Str2.Key, My.Resources.Language.DNSCENCPWD, MessageDialogs.GetUniqueMac)
                    ' ES1 is stored in the sixth key, the slot later read back and parsed as the
                    ' day count.
                    ES1 = MessageDialogs.EncryptText(ES1, My.Resources.Language.DNSCENCPWD, MessageDialogs.GetUniqueMac).Key
                    Microsoft.Win32.Registry.SetValue(My.Resources.Language.REGISTEREDTEXTLOCATION1, My.Resources.Language.REGISTEREDTEXTKEY5, CStr(Str4.Key), Microsoft.Win32.RegistryValueKind.String)
                    Microsoft.Win32.Registry.SetValue(My.Resources.Language.REGISTEREDTEXTLOCATION1, My.Resources.Language.REGISTEREDTEXTKEY1, CStr(Str2.Key), Microsoft.Win32.RegistryValueKind.String)
                    Microsoft.Win32.Registry.SetValue(My.Resources.Language.REGISTEREDTEXTLOCATION1, My.Resources.Language.REGISTEREDTEXTKEY2, CStr(Str3.Key), Microsoft.Win32.RegistryValueKind.String)
                    Microsoft.Win32.Registry.SetValue(My.Resources.Language.REGISTEREDTEXTLOCATION1, My.Resources.Language.REGISTEREDTEXTKEY6, CStr(ES1), Microsoft.Win32.RegistryValueKind.String)

                    Result1 = My.Resources.Language.EVALUATION_COPY

                    ' Creates the file whose existence the first-run check above looks for.
                    IO.File.Create(Application.StartupPath & My.Resources.Language.EVALUATION_FILE_NAME)


                    Return Result1

                Else


                    ' Exactly one of the two evaluation values is present, which gives
                    ' UNREGISTERED without reading the expiry date.
                    If Not Str2.Key = String.Empty And Str3.Key = String.Empty Then
                        Result1 = My.Resources.Language.UNREGISTERED

                    ElseIf Not Str3.Key = String.Empty And Str2.Key = String.Empty Then
                        Result1 = My.Resources.Language.UNREGISTERED

                    Else

                        Str4.Key = CStr(Microsoft.Win32.Registry.GetValue(My.Resources.Language.REGISTEREDTEXTLOCATION1, My.Resources.Language.REGISTEREDTEXTKEY5, String.Empty))
                        Str4 = MessageDialogs.DecryptText(Str4.Key, My.Resources.Language.DNSCPWD, String.Empty)
                        ' A past expiry date writes the encrypted EVALDATENOTFOUND marker, so the
                        ' early check returns EVALUATION_EXPIRED on every later call.
                        If CDate(Str4.Key) < Today Then

                            'if copy is expired

                            sS1 = My.Resources.Language.EVALDATENOTFOUND
                            sS1 = MessageDialogs.EncryptText(sS1, My.Resources.Language.DNSCENCPWD, MessageDialogs.GetUniqueMac).Key

                            Microsoft.Win32.Registry.SetValue(My.Resources.Language.REGISTEREDTEXTLOCATION1, My.Resources.Language.REGISTEREDTEXTKEY4, CStr(sS1), Microsoft.Win32.RegistryValueKind.String)

                            Result1 = My.Resources.Language.EVALUATION_EXPIRED

                        Else
                            Dim count As Integer = 0
                            Dim tempencypt As New TextPair
                            Result1 = My.Resources.Language.EVALUATION_COPY
                            Str4.Key = CStr(Microsoft.Win32.Registry.GetValue(My.Resources.Language.REGISTEREDTEXTLOCATION1, My.Resources.Language.REGISTEREDTEXTKEY5, String.Empty))
                            Str4 = MessageDialogs.DecryptText(Str4.Key, My.Resources.Language.DNSCPWD, String.Empty)
                            ' The sixth key holds the day count from the last run. If it is
                            ' missing or fails to decrypt or parse, count falls back to today's
                            ' remaining days, which then matches the test below.
                            Try
                                tempencypt.Key = CStr(Microsoft.Win32.Registry.GetValue(My.Resources.Language.REGISTEREDTEXTLOCATION1, My.Resources.Language.REGISTEREDTEXTKEY6, String.Empty))
                                tempencypt = MessageDialogs.DecryptText(tempencypt.Key, My.Resources.Language.DNSCPWD, String.Empty)
                                count = CInt(tempencypt.Key)
                            Catch

                                count = CDate(Str4.Key).Subtract(Now).Days

                            End Try
                            ' Subtract(Now).Days drops the part day. With expiry 10 days ahead at
                            ' midnight and the time now 15:00, it gives 9. An equal stored count
                            ' is simply written back.
                            If count = CDate(Str4.Key).Subtract(Now).Days Then

                                tempencypt = MessageDialogs.EncryptText(CStr(count), My.Resources.Language.DNSCENCPWD, MessageDialogs.GetUniqueMac)
                                Microsoft.Win32.Registry.SetValue(My.Resources.Language.REGISTEREDTEXTLOCATION1, My.Resources.Language.REGISTEREDTEXTKEY6, CStr(tempencypt.Key), Microsoft.Win32.RegistryValueKind.String)
                            Else

                                ' Suppose the stored count is 9. If 15 days now remain, 9 is below
                                ' 15 and the copy is reported expired. If 7 remain, the count is
                                ' rewritten as 7. A count above 90 also expires it.
                                If count < CDate(Str4.Key).Subtract(Now).Days Or count > 90 Then
                                    MessageDialogs.DisplayError(My.Resources.Language.EXCEEDED_EVALUATION_COUNT, MessageDialogs.ErrorTypes.Information)
                                    Result1 = My.Resources.Language.EVALUATION_EXPIRED



                                Else

                                    count = CInt(CDate(Str4.Key).Subtract(Now).Days)
                                    tempencypt = MessageDialogs.EncryptText(CStr(count), My.Resources.Language.DNSCENCPWD, MessageDialogs.GetUniqueMac)

                                    Microsoft.Win32.Registry.SetValue(My.Resources.Language.REGISTEREDTEXTLOCATION1, My.Resources.Language.REGISTEREDTEXTKEY6, CStr(tempencypt.Key), Microsoft.Win32.RegistryValueKind.String)


                                End If

                            End If

                        End If


                    End If
                End If
            End If


        Catch
            Result1 = My.Resources.Language.UNREGISTERED

        End Try


        Return Result1

    End Function

    ''' <summary>
    ''' Reverses EncryptFile: it reads FilePath in 1,000,000-byte chunks, RC2-decrypts them with
    ''' zero padding and writes OutputFile after deleting any old copy. It also creates the DUMP_DIR
    ''' folder under GetDirectory when missing. Unlike EncryptFile, any failure is rethrown after
    ''' the streams are released, so the caller sees it.
    ''' </summary>
    Public Function DecryptFile(ByVal FilePath As String, ByVal Key() As Byte, ByVal OutputFile As String, ByVal IV() As Byte)
        Dim InFile As String
        Dim OutFile As String

        InFile = FilePath
        OutFile = OutputFile
        If My.Computer.FileSystem.FileExists(OutFile) Then _
              My.Computer.FileSystem.DeleteFile(OutFile)

        ' The input is opened before the Try, so a missing input file throws straight to the
        ' caller with nothing yet created.
        Dim fin As New FileStream(InFile, FileMode.Open, FileAccess.Read)
        Dim fout As FileStream = Nothing
        Try
            If IO.Directory.Exists(Me.GetDirectory & My.Resources.Language.DUMP_DIR) = False Then
                Directory.CreateDirectory(Me.GetDirectory & My.Resources.Language.DUMP_DIR)

            End If

            fout = New FileStream(OutFile, FileMode.OpenOrCreate, FileAccess.Write)
            Dim alg As SymmetricAlgorithm = New RC2CryptoServiceProvider

            alg.Key = Key
            alg.IV = IV
            alg.Padding = PaddingMode.Zeros

            ' Create variables to help with read and write.
            Dim bin(999999) As Byte ' This is intermediate storage for the encryption.
            Dim rdlen As Long = 0 ' This is the total number of bytes written.
            Dim readLen As Integer = 0 ' This is the number of bytes to be written at a time.
            Dim decryptor As ICryptoTransform = alg.CreateDecryptor
            ' Create the the CryptoStream and the variables needed to write the file.
            Dim encStr As New CryptoStream(fout, _
                decryptor, CryptoStreamMode.Write)
            Dim BuffLen As Integer = 1000000

            Do While rdlen < fin.Length
                ' Read from the input file, then write to the output file.
                readLen = fin.Read(bin, 0, BuffLen)
                If readLen <> BuffLen Then
                    BuffLen = readLen
                End If
                encStr.Write(bin, 0, BuffLen)
                ' After the adjustment above, BuffLen equals readLen, so this adds the bytes just
                ' written.
                rdlen = rdlen + BuffLen
                Application.DoEvents()
            Loop
            encStr.Close()
            fin.Close()
            fout.Close()
        Catch
            fin.Dispose()
            If fout IsNot Nothing Then fout.Dispose()
            Throw
        End Try

        ' Returns OutputFile unchanged. RestoreDatabase2 ignores this value and rebuilds the same
        ' path itself.
        Return OutputFile
    End Function

    ''' <summary>
    ''' Backs up the database after checking the CanExport right. It closes child windows and shows
    ''' BackupMainForm modally; that form writes and encrypts the dump and reports its own errors.
    ''' </summary>
    Private Sub BackupDatabase(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackupDatabaseMenuItem.Click

        Dim secAx As UserPermissions

        secAx = DirectCast(Me.GetPermissions, UserPermissions)
        If secAx.CanExport = False Then
            MessageDialogs.DisplayError(My.Resources.Language.ACCESS_DENIED, MessageDialogs.ErrorTypes.Stop)
            Exit Sub

        End If
        Dim frm As Form

        MessageDialogs.DisplayError(My.Resources.Language.COMMENCING_BACKUP, MessageDialogs.ErrorTypes.Information)

        Try
            For Each frm In Me.MdiChildren
                frm.Close()
            Next
        Catch

        End Try

        ' The Catch runs only if showing the dialog throws. It then disposes the form, resets the
        ' progress bar and status text, and calls CreateDump.
        Try
            My.Forms.BackupMainForm.ShowDialog()
        Catch
            MessageDialogs.DisplayError(My.Resources.Language.BACKUP_ERROR, MessageDialogs.ErrorTypes.Information)
            My.Forms.BackupMainForm.Dispose()
            Me.ResetProgressBar()
            Me.ClearStatusMessage()
            Me.CreateDump()
        End Try

        ' Reached after the dialog closes, whether or not it threw, so BusyState is cleared on
        ' every path past the permission check.
        Me.BusyState = False

    End Sub

End Class
