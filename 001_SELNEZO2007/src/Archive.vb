Imports System.IO

''' <summary>
''' Form that first writes an encrypted backup of the whole database. It then builds a second
''' dataset from the rows selected by the DT_From number, the rows they reference, the bytes of the
''' files they point to and several further tables, and writes that as an encrypted archive to
''' Txt_Location. Finally it runs a delete and an insert command for each selected row in one
''' transaction and deletes the archived files from disk.
''' </summary>
Public Class Archive
    ''' <summary>
    ''' Used only by the final delete/insert transaction. All reads go through the separate cn_
    ''' connection created in Go_Button_Click.
    ''' </summary>
    Dim MainConnection As New SqlClient.SqlConnection(Main.ConnectionSource)
    ''' <summary>
    ''' The RowUpdating events of both adapters are forwarded to Main.TimeStamp by the handlers at
    ''' the end of the class.
    ''' </summary>
    Dim WithEvents ArchiveAdapter As New SqlClient.SqlDataAdapter(StringLookup.GetString(707897099), MainConnection)
    Dim WithEvents ArchiveAdapter1 As New SqlClient.SqlDataAdapter(StringLookup.GetString(707897110), MainConnection)

    ''' <summary>
    ''' Picks the destination of the archive file. The chosen name goes into Txt_Location, whose
    ''' TextChanged handler then enables Btn_Go.
    ''' </summary>
    Private Sub Cmb_Folder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Location.Click

        Dim result As DialogResult = DialogResult.Cancel
        With Me.SFD
            .Filter = StringLookup.GetString(707897073)
            .Title = StringLookup.GetString(707896854)
        End With

        ' Txt_Location is only overwritten when the user confirms, so cancelling keeps any earlier
        ' path.
        result = Me.SFD.ShowDialog()
        If result = System.Windows.Forms.DialogResult.OK Then
            Me.Txt_Location.Text = Me.SFD.FileName
        End If

    End Sub

    ''' <summary>
    ''' This handler only enables the button. Clearing the text later does not disable it again.
    ''' </summary>
    Private Sub Txt_Location_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Location.TextChanged
        If Me.Txt_Location.Text <> String.Empty Then
            Me.Btn_Go.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The whole archive run happens on the UI thread in this order: a full backup, then building
    ''' the archive dataset, writing the encrypted archive, the server-side delete/insert
    ''' transaction, and deleting the archived files. Every exit path re-enables Btn_Close and sets
    ''' Main.BusyState to False, because FormClosing refuses to close while Btn_Close is disabled.
    ''' </summary>
    Private Sub Go_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Go.Click

        ' Returns at once when Main.CheckState is True, the same test FormClosing uses to block
        ' closing.
        If Main.CheckState Then Exit Sub
        Dim cmdInsert As SqlClient.SqlCommand
        Dim myTrans As SqlClient.SqlTransaction

        ' Only emptiness is tested here. A non-numeric value is stopped earlier by
        ' DT_From_Validating; otherwise the Integer conversion further down would throw.
        If Me.DT_From.Text = String.Empty Then
            Dialogs.ShowMessage(StringLookup.GetString(707896887), 3, 0, False, DialogResult.OK)
            Exit Sub
        End If
        Dim result As DialogResult = DialogResult.No
        ' result starts as No and is read back afterwards, so nothing below runs unless
        ' ShowMessage leaves it as Yes.
        Dialogs.ShowMessage(StringLookup.GetString(707896942) & Environment.NewLine & StringLookup.GetString(707896632), 3, 0, True, result)

        Dim DS As BackupDataSet
        Dim DS_ As BackupDataSet
        If result = DialogResult.Yes Then
            ' Disabling Btn_Close also keeps the form open, through Archive_FormClosing, until a
            ' path below re-enables it.
            Btn_Close.Enabled = False

            Main.BusyState = True
            Main.SetStatusMessage(StringLookup.GetString(707896659))

            ' DS_ holds the full backup and is separate from DS, which later holds only the
            ' archived subset.
            DS_ = New BackupDataSet(Main.GetFilePath)
            Dim SF_ As New SaveFileDialog
            Dim FF As New System.Collections.Generic.List(Of String)

            Dim SaveResult As DialogResult
            FF.Clear()
            Dim Path As String
            'delete archive file in User Directory directory and load path file
            Main.FillAllTables(DS_)
            Main.SavePicturetoDB(DS_)

            SaveResult = DialogResult.Cancel

            With SF_
                .Title = StringLookup.GetString(707896698)
                .Filter = StringLookup.GetString(707896472)
            End With

            SaveResult = SF_.ShowDialog

            ' Cancelling the backup destination aborts the whole archive before anything is
            ' written.
            If SaveResult = DialogResult.Cancel Then
                Btn_Close.Enabled = True

                Main.BusyState = False
                Exit Sub

            End If

            Path = SF_.FileName

            Try
                ' An existing backup file at the chosen path is removed first. If it cannot be
                ' deleted, the run stops here.
                If File.Exists(Path) Then
                    File.Delete(Path)
                End If

            Catch ex As Exception
                Dialogs.ShowMessage(StringLookup.GetString(707896506), 3, 0, False, DialogResult.OK)
                Main.ClearStatusMessage()

                Btn_Close.Enabled = True

                Main.BusyState = False
                Exit Sub

            End Try

BackupDatabase:
            Try
                Try
                    ' The dataset is first written as plain XML to a fixed file under
                    ' Main.GetDirectory and then encrypted into the chosen path. If the write
                    ' throws and the sub-folder is missing, the folder is created and the block is
                    ' retried through the label. If the folder already exists, the write error is
                    ' swallowed and encryption still runs.
                    DS_.WriteXml(Main.GetDirectory & StringLookup.GetString(707896442))
                Catch
                    If Not Directory.Exists(Main.GetDirectory & StringLookup.GetString(707896195)) Then
                        Directory.CreateDirectory(Main.GetDirectory & StringLookup.GetString(707896195))
                        GoTo BackupDatabase
                    End If
                End Try

                Dim IV() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
                Dim Key() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
                Dim SourceFile As String = Main.GetDirectory & StringLookup.GetString(707896442)

                ' Any failure in the encryption call aborts the run before any selection work
                ' starts.
                Main.EncryptFile(SourceFile, _
                                 Path, IV, Key)
            Catch
                Dialogs.ShowMessage(StringLookup.GetString(707896223), 3, 0, False, DialogResult.OK)
                Main.ClearStatusMessage()

                Btn_Close.Enabled = True

                Main.BusyState = False
                Exit Sub

            End Try

            Main.SetStatusMessage(StringLookup.GetString(707896080))
            'back-up file finished

            'select stuties to archive
            Dim BA As Integer = 0

            ' Implicit String-to-Integer conversion. Because BA is an Integer, only digits reach
            ' the SQL text built on the next line; for input "30", the value 30 is spliced in
            ' twice.
            BA = Me.DT_From.Text
            Dim cn_ As New SqlClient.SqlConnection(Main.ConnectionSource)
            DS = New BackupDataSet(Main.GetFilePath)
            Dim adpStudy_ As New SqlClient.SqlDataAdapter(StringLookup.GetString(707896114) & BA & StringLookup.GetString(707896163) & BA & StringLookup.GetString(707895957), cn_)
            ' Fills the main selection table. Its rows drive the per-row fetch loop, the
            ' file-reading loop and the final delete/insert loop.
            adpStudy_.Fill(DS.Tables(StringLookup.GetString(707898647)))

            Dim DS4 As New BackupDataSet(Main.GetFilePath)
            Dim adpSingle_Item As New SqlClient.SqlDataAdapter(String.Empty, cn_)
            Dim CT_Index As Long = -1

            Dim Rcd_Index As Integer = 1
            ' Starts with one element. If the selection is empty, Fill_Dataset still receives that
            ' single default pair.
            Dim aVCC(0) As Main.LabelPair
            'format required data table
            Main.InitialiseProgressBar(DS.Tables(StringLookup.GetString(707898647)).Rows.Count, 0, 1)
            For Each R As DataRow In DS.Tables(StringLookup.GetString(707898647)).Rows
                Main.SetStatusMessage(StringLookup.GetString(707896014) & Rcd_Index & StringLookup.GetString(707896040) & DS.Tables(StringLookup.GetString(707898647)).Rows.Count)

                CT_Index = 0
                Try
                    ' For each selected row, a query is built around its key column value and
                    ' appended into DS table 707898660. The same query text and target table name
                    ' are recorded in aVCC for Main.Fill_Dataset.
                    adpSingle_Item.SelectCommand.CommandText = StringLookup.GetString(707896037) & R(StringLookup.GetString(707897805)) & StringLookup.GetString(707895853)
                    adpSingle_Item.Fill(DS.Tables(StringLookup.GetString(707898660)))
                    ' Grows the array to Rcd_Index elements while keeping earlier pairs. On the
                    ' third row, for example, it is resized to indices 0..2 and slot 2 is written.
                    ReDim Preserve aVCC(Rcd_Index - 1)
                    aVCC(Rcd_Index - 1).Caption = StringLookup.GetString(707896037) & R(StringLookup.GetString(707897805)) & StringLookup.GetString(707895853)
                    aVCC(Rcd_Index - 1).Value = StringLookup.GetString(707898660)
                Catch ex As Exception
                    ' A failed per-row fetch aborts the whole run. At this point only the backup
                    ' has been written.
                    Dialogs.ShowMessage(ex.Message, 3, 0, False, DialogResult.OK)
                    Main.ResetProgressBar()
                    Main.ClearStatusMessage()
                    Btn_Close.Enabled = True

                    DS.Dispose()

                    Main.BusyState = False
                    Exit Sub
                End Try

                Rcd_Index = Rcd_Index + 1
                Main.UpdateProgressBar(0)

                ' Main.StopLoop is polled after each row so the user can cancel. It is reset to
                ' False so the next run does not stop immediately.
                If Main.StopLoop Then
                    Main.ResetProgressBar()
                    Main.ClearStatusMessage()
                    Btn_Close.Enabled = True

                    DS.Dispose()

                    Main.StopLoop = False
                    Main.BusyState = False
                    Exit Sub

                End If

            Next

            ' DS4 is a lookup pool. Whole tables are loaded into it, and only the matching rows
            ' are copied into DS with ImportRow.
            adpSingle_Item.SelectCommand.CommandText = StringLookup.GetString(707895845)
            adpSingle_Item.Fill(DS4.Tables(StringLookup.GetString(707898626)))

            Rcd_Index = 1

            ' DS is replaced by what Fill_Dataset returns, so every later reference uses that
            ' result.
            DS = Main.Fill_Dataset(aVCC, DS)

            Main.InitialiseProgressBar(DS.Tables(StringLookup.GetString(707898660)).Rows.Count, 0, 1)

            For Each R As DataRow In DS.Tables(StringLookup.GetString(707898660)).Rows


                Main.SetStatusMessage(StringLookup.GetString(707895876) & Rcd_Index & StringLookup.GetString(707896040) & DS.Tables(StringLookup.GetString(707898660)).Rows.Count)
                CT_Index = 0
                Try
                    ' FindRow's result is read through .Ticks. -1 means no match; any other value
                    ' is used as a row index into the same DS4 table. A throwing lookup is
                    ' swallowed, so that row simply contributes nothing.
                    CT_Index = DS4.FindRow(StringLookup.GetString(707898626), StringLookup.GetString(707897831), StringLookup.GetString(707897831), R(StringLookup.GetString(707897831))).Ticks
                    If CT_Index <> -1 Then
                        DS.Tables(StringLookup.GetString(707898626)).ImportRow(DS4.Tables(StringLookup.GetString(707898626)).Rows(CT_Index))

                    End If
                Catch ex As Exception

                End Try
                Rcd_Index = Rcd_Index + 1
                Main.UpdateProgressBar(0)

                If Main.StopLoop Then
                    Main.ResetProgressBar()
                    Main.ClearStatusMessage()
                    Btn_Close.Enabled = True

                    DS.Dispose()

                    Main.StopLoop = False
                    Main.BusyState = False
                    Exit Sub

                End If
            Next

            ' Empties this DS table so it holds only rows reached from the rows gathered above.
            DS.Tables(StringLookup.GetString(707898832)).Clear()

            ' DataAdapter.Fill appends to whatever the DS4 table already holds, and this query is
            ' filled into it several times below.
            adpSingle_Item.SelectCommand.CommandText = StringLookup.GetString(707895929)
            adpSingle_Item.Fill(DS4.Tables(StringLookup.GetString(707898832)))

            Rcd_Index = 1
            Main.InitialiseProgressBar(DS.Tables(StringLookup.GetString(707898626)).Rows.Count, 0, 1)

            For Each R As DataRow In DS.Tables(StringLookup.GetString(707898626)).Rows

                Main.SetStatusMessage(StringLookup.GetString(707895704) & Rcd_Index & StringLookup.GetString(707896040) & DS.Tables(StringLookup.GetString(707898626)).Rows.Count)

                CT_Index = 0

                Try
                    ' Copies into DS the DS4 row whose column 707895714 equals this row's
                    ' 707895728 value.
                    CT_Index = DS4.FindRow(StringLookup.GetString(707898832), StringLookup.GetString(707895714), StringLookup.GetString(707895714), R(StringLookup.GetString(707895728))).Ticks
                    If CT_Index <> -1 Then
                        DS.Tables(StringLookup.GetString(707898832)).ImportRow(DS4.Tables(StringLookup.GetString(707898832)).Rows(CT_Index))

                    End If
                Catch ex As Exception

                End Try

                Rcd_Index = Rcd_Index + 1
                Main.UpdateProgressBar(0)
            Next

            ' DS2 collects referenced rows separately, so the table being iterated is not modified
            ' inside its own For Each.
            Dim DS2 As New BackupDataSet(Main.GetFilePath)

            adpSingle_Item.SelectCommand.CommandText = StringLookup.GetString(707895929)
            adpSingle_Item.Fill(DS4.Tables(StringLookup.GetString(707898832)))

            Rcd_Index = 1
            Main.InitialiseProgressBar(DS.Tables(StringLookup.GetString(707898832)).Rows.Count, 0, 1)

            For Each R As DataRow In DS.Tables(StringLookup.GetString(707898832)).Rows


                Main.SetStatusMessage(StringLookup.GetString(707895749) & Rcd_Index & StringLookup.GetString(707896040) & DS.Tables(StringLookup.GetString(707898832)).Rows.Count)
                CT_Index = 0
                Try
                    ' Rows with an empty reference value are skipped. A DBNull here makes the
                    ' comparison throw, and the empty Catch skips the row as well.
                    If R(StringLookup.GetString(707895779)) <> String.Empty Then

                        ' Follows the reference in column 707895779 to the DS4 row whose 707895714
                        ' matches.
                        CT_Index = DS4.FindRow(StringLookup.GetString(707898832), StringLookup.GetString(707895714), StringLookup.GetString(707895714), R(StringLookup.GetString(707895779))).Ticks
                        If CT_Index <> -1 Then
                            DS2.Tables(StringLookup.GetString(707898832)).ImportRow(DS4.Tables(StringLookup.GetString(707898832)).Rows(CT_Index))
                        End If

                    End If
                Catch ex As Exception

                End Try
                Rcd_Index = Rcd_Index + 1
                Main.UpdateProgressBar(0)
            Next

            Main.SetStatusMessage(StringLookup.GetString(707895795))

            ' Merges the referenced rows into DS only when FindRow reports that DS has no row with
            ' the same 707895595 value, so a row is not imported twice.
            For Each R As DataRow In DS2.Tables(StringLookup.GetString(707898832)).Rows
                Try
                    If DS.FindRow(StringLookup.GetString(707895558), StringLookup.GetString(707895595), StringLookup.GetString(707895595), R(StringLookup.GetString(707895595))).Ticks = -1 Then
                        DS.Tables(StringLookup.GetString(707898832)).ImportRow(R)

                    End If
                Catch
                End Try

            Next


            ' Cleared and then rebuilt only from rows that match the DS table gathered so far.
            DS.Tables(StringLookup.GetString(707898866)).Clear()

            adpSingle_Item.SelectCommand.CommandText = StringLookup.GetString(707895611)

            adpSingle_Item.Fill(DS4.Tables(StringLookup.GetString(707898866)))

            For Each R As DataRow In DS.Tables(StringLookup.GetString(707898832)).Rows

                CT_Index = 0

                Try
                    ' A row is imported only when DS4 has a match and DS does not already contain
                    ' one, which keeps this table free of repeated imports.
                    CT_Index = DS4.FindRow(StringLookup.GetString(707898866), StringLookup.GetString(707895728), StringLookup.GetString(707895641), R(StringLookup.GetString(707895728))).Ticks

                    If CT_Index <> -1 Then

                        If DS.FindRow(StringLookup.GetString(707898866), StringLookup.GetString(707895728), StringLookup.GetString(707895638), R(StringLookup.GetString(707895728))).Ticks = -1 Then

                            DS.Tables(StringLookup.GetString(707898866)).ImportRow(DS4.Tables(StringLookup.GetString(707898866)).Rows(CT_Index))

                        End If
                    End If
                Catch ex As Exception
                End Try
            Next


            ' The earlier fills appended repeatedly into this DS4 table. Clearing it before
            ' refilling gives the next lookups a single fresh copy.
            DS4.Tables(StringLookup.GetString(707898832)).Clear()

            adpSingle_Item.SelectCommand.CommandText = StringLookup.GetString(707895929)
            adpSingle_Item.Fill(DS4.Tables(StringLookup.GetString(707898832)))


            Rcd_Index = 1
            Main.InitialiseProgressBar(DS.Tables(StringLookup.GetString(707898647)).Rows.Count, 0, 1)

            Dim FilePath As String = String.Empty
            Dim DT As New DataTable(StringLookup.GetString(707895672))
            Dim FLen As Long = 0
            Dim Archived As New System.Collections.Generic.List(Of String)

            ' This DS table receives the raw bytes of each file path found in the selection.
            DS.Tables(StringLookup.GetString(707895672)).Clear()
            For Each R As DataRow In DS.Tables(StringLookup.GetString(707898647)).Rows

                Main.SetStatusMessage(StringLookup.GetString(707895433) & Rcd_Index & StringLookup.GetString(707896040) & DS.Tables(StringLookup.GetString(707898647)).Rows.Count)
                CT_Index = 0
                Try

                    ' Two-step lookup: the inner FindRow finds a DS4 row by the selection row's
                    ' 707895483 value and takes its .Label, and the outer FindRow uses that label
                    ' to find the row to import.
                    CT_Index = DS4.FindRow(StringLookup.GetString(707898832), StringLookup.GetString(707895714), StringLookup.GetString(707895714), DS4.FindRow(StringLookup.GetString(707898832), StringLookup.GetString(707895595), StringLookup.GetString(707895714), R(StringLookup.GetString(707895483))).Label).Ticks
                    If CT_Index <> -1 Then

                        ' The import happens only when DS has no row yet for this value.
                        If DS.FindRow(StringLookup.GetString(707895558), StringLookup.GetString(707895595), StringLookup.GetString(707895595), R(StringLookup.GetString(707895483))).Ticks = -1 Then
                            DS.Tables(StringLookup.GetString(707898832)).ImportRow(DS4.Tables(StringLookup.GetString(707898832)).Rows(CT_Index))
                        End If
                    End If
                Catch ex As Exception

                End Try

                Try
                    ' A path that cannot be opened or read is skipped by the empty Catch. Such a
                    ' path never enters Archived, so it is never deleted at the end.
                    FilePath = R(StringLookup.GetString(707895478))

                    Dim RS1 As New FileStream(FilePath, FileMode.Open, FileAccess.Read)
                    Dim B As Byte() = {}

                    Dim BI As New BinaryReader(RS1)
                    DT = DS.Tables(StringLookup.GetString(707895672))
                    ' FileLen gives the file's size, so the whole file is read in one call.
                    ' Closing the reader also closes RS1.
                    B = BI.ReadBytes(FileLen(FilePath))
                    BI.Close()

                    Dim DR As DataRow = DT.NewRow
                    ' The bytes are stored under the same column name that held the path, next to
                    ' the selection row's key value.
                    DR(StringLookup.GetString(707895478)) = B
                    DR(StringLookup.GetString(707897805)) = R(StringLookup.GetString(707897805))

                    DT.Rows.Add(DR)
                    FLen = FLen + 1
                    ' Archived records only files whose bytes are now in the archive. The deletion
                    ' loop at the end relies on this list.
                    Archived.Add(FilePath)


                Catch

                End Try
                Rcd_Index = Rcd_Index + 1

                Main.UpdateProgressBar(0)

            Next

            Main.SetStatusMessage(StringLookup.GetString(707895492))

            Dim DSD As New BackupDataSet(Main.GetFilePath)
            adpSingle_Item.SelectCommand.CommandText = StringLookup.GetString(707895929)
            adpSingle_Item.Fill(DS4.Tables(StringLookup.GetString(707898832)))

            ' A second pass of the reference-following step over all rows now in the DS table,
            ' including those added since the first pass. Each pass reaches one more level of the
            ' reference chain.
            For Each R As DataRow In DS.Tables(StringLookup.GetString(707898832)).Rows
                CT_Index = 0
                Try
                    If R(StringLookup.GetString(707895779)) <> String.Empty Then

                        CT_Index = DS4.FindRow(StringLookup.GetString(707898832), StringLookup.GetString(707895714), StringLookup.GetString(707895714), R(StringLookup.GetString(707895779))).Ticks
                        If CT_Index <> -1 Then
                            DSD.Tables(StringLookup.GetString(707898832)).ImportRow(DS4.Tables(StringLookup.GetString(707898832)).Rows(CT_Index))
                        End If

                    End If
                Catch ex As Exception

                End Try

            Next

            For Each R As DataRow In DSD.Tables(StringLookup.GetString(707898832)).Rows

                Try
                    If DS.FindRow(StringLookup.GetString(707895558), StringLookup.GetString(707895595), StringLookup.GetString(707895595), R(StringLookup.GetString(707895595))).Ticks = -1 Then
                        DS.Tables(StringLookup.GetString(707898832)).ImportRow(R)

                    End If
                Catch
                End Try

            Next

            ' One adapter is reused for seven queries by changing CommandText, and each query
            ' fills its own DS table.
            Dim AD As New SqlClient.SqlDataAdapter(StringLookup.GetString(707899157), cn_)
            AD.Fill(DS.Tables(StringLookup.GetString(707898510)))
            AD.SelectCommand.CommandText = StringLookup.GetString(707895528)
            AD.Fill(DS.Tables(StringLookup.GetString(707895306)))
            AD.SelectCommand.CommandText = StringLookup.GetString(707895326)
            AD.Fill(DS.Tables(StringLookup.GetString(707895356)))
            AD.SelectCommand.CommandText = StringLookup.GetString(707895372)
            AD.Fill(DS.Tables(StringLookup.GetString(707895401)))
            AD.SelectCommand.CommandText = StringLookup.GetString(707895396)
            AD.Fill(DS.Tables(StringLookup.GetString(707903362)))
            AD.SelectCommand.CommandText = StringLookup.GetString(707899387)
            AD.Fill(DS.Tables(StringLookup.GetString(707898853)))
            AD.SelectCommand.CommandText = StringLookup.GetString(707903378)
            AD.Fill(DS.Tables(StringLookup.GetString(707903418)))

            Main.SetStatusMessage(StringLookup.GetString(707903412))

            ' With no selected rows, the run ends here. The backup already exists, but no archive
            ' is written and nothing is deleted.
            If DS.Tables(StringLookup.GetString(707898647)).Rows.Count = 0 Then
                Dialogs.ShowMessage(StringLookup.GetString(707903455), 3, 0, False, DialogResult.OK)

                Main.ResetProgressBar()
                Main.ClearStatusMessage()

                Btn_Close.Enabled = True

                Main.BusyState = False
                Exit Sub
            End If

            ' Path now switches from the backup file to the archive destination typed or chosen in
            ' Txt_Location.
            Path = Me.Txt_Location.Text
            Try
                If File.Exists(Path) Then
                    File.Delete(Path)
                End If

            Catch ex As Exception
                Dialogs.ShowMessage(StringLookup.GetString(707903271) & Environment.NewLine & StringLookup.GetString(707903149), 3, 0, False, DialogResult.OK)
                Main.ClearStatusMessage()
                Main.ResetProgressBar()

                Btn_Close.Enabled = True
                DS.Dispose()

                Main.BusyState = False
                Exit Sub

            End Try

SaveArchive:
            Try
                Try
                    ' Same write-then-encrypt scheme as the backup: the XML is written to the same
                    ' working file, overwriting the backup XML, and then encrypted into the
                    ' archive path.
                    DS.WriteXml(Main.GetDirectory & StringLookup.GetString(707896442))
                Catch
                    If Not Directory.Exists(Main.GetDirectory & StringLookup.GetString(707896195)) Then
                        Directory.CreateDirectory(Main.GetDirectory & StringLookup.GetString(707896195))
                        GoTo SaveArchive
                    End If
                End Try

                Dim IV() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
                Dim Key() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
                Dim SourceFile As String = Main.GetDirectory & StringLookup.GetString(707896442)

                Main.EncryptFile(SourceFile, _
                                 Path, IV, Key)
            Catch
                ' If the archive cannot be written, the run stops before the transaction, so no
                ' server data is touched.
                Dialogs.ShowMessage(StringLookup.GetString(707903192), 3, 0, False, DialogResult.OK)
                Main.ResetProgressBar()
                Main.ClearStatusMessage()

                Btn_Close.Enabled = True

                Main.BusyState = False
                Exit Sub

            End Try

            Main.ResetProgressBar()
            Main.ClearStatusMessage()

            ' Both commands run on MainConnection. They get their text per row inside the
            ' transaction loop.
            Dim cmdDelete As New SqlClient.SqlCommand(String.Empty, MainConnection)
            cmdInsert = New SqlClient.SqlCommand(String.Empty, MainConnection)
            'create commands and transaction
            Try
                ' If the connection cannot be opened, the run ends. The backup and archive files
                ' remain on disk and the server is unchanged.
                MainConnection.Open()
            Catch ex As Exception
                Dialogs.ShowMessage(ex.Message, 3, 0, False, DialogResult.OK)
                cmdDelete.Dispose()
                cmdInsert.Dispose()

                Btn_Close.Enabled = True

                Main.ResetProgressBar()
                Main.ClearStatusMessage()
                Main.BusyState = False

                Exit Sub
            End Try

            myTrans = MainConnection.BeginTransaction
            ' 1200 seconds per command.
            cmdDelete.CommandTimeout = 1200
            cmdInsert.CommandTimeout = 1200

            ' Both commands must share the transaction so the rollback below undoes every delete
            ' and insert already run.
            cmdDelete.Transaction = myTrans
            cmdInsert.Transaction = myTrans

            'Try processing all operations in sql transaction
            Try
                Main.SetStatusMessage(StringLookup.GetString(707903070))

                For Each R As DataRow In DS.Tables(StringLookup.GetString(707898647)).Rows

                    ' For each selected row, the delete runs before the insert, both built around
                    ' the row's key value, the same value used for the per-row fetch.
                    cmdDelete.CommandText = StringLookup.GetString(707903101) & R(StringLookup.GetString(707897805)) & StringLookup.GetString(707895853)
                    cmdInsert.CommandText = StringLookup.GetString(707902891) & R(StringLookup.GetString(707897805)) & StringLookup.GetString(707895853)

                    cmdDelete.ExecuteNonQuery()
                    cmdInsert.ExecuteNonQuery()

                    ' FF collects the file path of each processed row for deletion after the
                    ' commit.
                    FF.Add(R(StringLookup.GetString(707895478)))
                    Main.UpdateProgressBar(0)
                Next

            Catch
                ' The first failing command rolls back all rows processed so far. The archive file
                ' stays on disk, and no file is deleted.
                Dialogs.ShowMessage(StringLookup.GetString(707902929), 3, 0, False, DialogResult.OK)
                myTrans.Rollback()
                myTrans.Dispose()
                cmdDelete.Dispose()
                cmdInsert.Dispose()
                MainConnection.Close()

                Dialogs.ShowMessage(StringLookup.GetString(707902796), 3, 0, False, DialogResult.OK)

                Btn_Close.Enabled = True

                Main.ResetProgressBar()
                Main.ClearStatusMessage()
                Main.BusyState = False

                Exit Sub
            End Try
            ' Files are deleted only after a successful commit, so a rollback never leaves rows
            ' without their files.
            myTrans.Commit()
            myTrans.Dispose()
            cmdDelete.Dispose()
            cmdInsert.Dispose()
            MainConnection.Close()

            For Each FName As String In FF
                Try
                    ' Only files that were both committed here and read into the archive are
                    ' deleted. Failures to delete are ignored.
                    If Archived.Contains(FName) Then
                        My.Computer.FileSystem.DeleteFile(FName)
                    End If

                Catch

                End Try
            Next

            Dialogs.ShowMessage(StringLookup.GetString(707902819), 3, 0, False, DialogResult.OK)
            Main.ResetProgressBar()
            Main.ClearStatusMessage()

            Btn_Close.Enabled = True

            Main.BusyState = False
        End If
    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' The form disposes itself once it has closed.
    ''' </summary>
    Private Sub Archive_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Me.Dispose()

    End Sub

    Private Sub Archive_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' While Main.CheckState is True, closing is refused outright.
        If Main.CheckState Then
            e.Cancel = True
            Exit Sub

        End If

        ' When Main.Fatal is set, the form may close even during a run.
        If Main.Fatal Then Exit Sub

        ' Btn_Close is disabled for the whole archive run, so the form cannot be closed
        ' mid-operation.
        If Not Me.Btn_Close.Enabled Then
            e.Cancel = True

        End If

    End Sub

    Private Sub ArchiveAdapter_RowUpdating(ByVal sender As Object, ByVal e As SqlClient.SqlRowUpdatingEventArgs) Handles ArchiveAdapter.RowUpdating
        Main.TimeStamp(e.Row.ToString, e.Row, e)
    End Sub

    Private Sub ArchiveAdapter1_RowUpdating(ByVal sender As Object, ByVal e As SqlClient.SqlRowUpdatingEventArgs) Handles ArchiveAdapter1.RowUpdating
        Main.TimeStamp(e.Row.ToString, e.Row, e)
    End Sub

    ''' <summary>
    ''' Keeps focus on DT_From until its text converts to an Integer, matching the conversion in
    ''' Go_Button_Click.
    ''' </summary>
    Private Sub DT_From_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DT_From.Validating

        Try
            Dim Tmp As Integer = Me.DT_From.Text
        Catch
            e.Cancel = True
        End Try

    End Sub
End Class
