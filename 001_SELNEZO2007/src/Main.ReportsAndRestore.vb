Imports System.Data.SqlClient
Imports System.Xml
Imports System.IO
Imports System.Text

Partial Public Class Main

    Inherits System.Windows.Forms.Form

#Region "Session Events"


    Private Sub SynchronizeRecordNumbers(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SynchronizeRecordNumbersMenuItem.Click
        ' A True result from CheckState ends the handler before any permission check, window
        ' closing or data access. Most handlers in this class open with the same guard.
        If Me.CheckState Then Exit Sub


        Dim da As SqlDataAdapter
        Dim dastep As SqlDataAdapter
        Dim cb As SqlCommandBuilder
        Dim cn As SqlConnection
        Dim ds As BackupDataSet
        Dim mdiChild As Form
        Dim x As Exception
        Dim dr As DataRow

        Dim min As Integer
        Dim max As Integer
        Dim st As Integer
        Dim cs As LookupResult
        Dim [step] As Integer
        Dim id As Integer

        ' The permission check comes before the MDI children are closed, so a refused user keeps
        ' their open windows.
        If Not _permissions.CanSave Then
            Dialogs.DisplayMessage("Operation not allowed", 0, 0, False, DialogResult.OK)
            Exit Sub
        End If

        ' Children are closed only when one is active. The empty Catch swallows a failing Close,
        ' but it also ends the loop, so the windows after the one that threw stay open.
        If Me.ActiveMdiChild IsNot Nothing Then
            Dialogs.DisplayMessage("Working...", 3, 0, False, DialogResult.OK)

            Try
                For Each mdiChild In Me.MdiChildren


                    mdiChild.Close()

                Next
            Catch x
            End Try
        End If

        ' Both adapters share one connection. Fill opens a closed connection itself and closes it
        ' again afterwards, so no explicit Open is needed here.
        cn = New SqlConnection(ConnectionSource)
        da = New SqlDataAdapter("SELECT * FROM ViableStep", cn)
        dastep = New SqlDataAdapter("SELECT * FROM Step", cn)
        ' ViableStep, Step and Comment are looked up by name with no check. If one is missing,
        ' Tables returns Nothing and the next use of it throws.
        ds = New BackupDataSet(GetFilePath)
        ' The builder derives the UPDATE for ViableStep from its SELECT. That needs a primary key
        ' or unique column in the table.
        cb = New SqlCommandBuilder(da)
        min = 0
        max = 0
        st = 0
        ' Every row that da.Update sends later passes through Me.RowUpdating before its command
        ' runs.
        AddHandler da.RowUpdating, AddressOf Me.RowUpdating
        da.Fill(ds.Tables("ViableStep"))

        dastep.Fill(ds.Tables("Step"))

        ' min starts at 0, so it drops only for a StepID of zero or below. For example, StepIDs 3
        ' to 9 give min = 0 and max = 9, and the wraparound below then restarts at 0.
        For Each dr In ds.Tables("Step").Rows
            If dr.Item("StepID") <= min Then
                min = dr.Item("StepID")
            End If
            If dr.Item("StepID") >= max Then
                max = dr.Item("StepID")
            End If
        Next

        [step] = -1


        ' Row index 7 is read directly, so ViableStep needs at least eight rows. The current step
        ' comes from the Label of a lookup by DEFTestID, and CInt throws if that Label is not
        ' numeric.
        cs = ds.CheckSchedule("Step", "TestID", "StepID", ds.Tables("ViableStep").Rows(7).Item("DEFTestID"))
        st = CInt(cs.Label)

        ' st advances by one and wraps from max back to min, stopping at the first StepID whose
        ' lookup gives Ticks other than -1. With StepIDs 1 to 5 and a current st of 5, st goes to
        ' 0, then 1, 2 and so on. If every lookup gives -1, the loop keeps repeating.
        Do
            If st < max Then
                st = st + 1
            Else
                st = min
            End If
            cs = ds.CheckSchedule("Step", "StepID", "TestID", st)

            [step] = CInt(cs.Ticks)
        Loop While ([step] = -1)
        ' The found step is looked up a second time so that its Label can be stored as the new
        ' DEFTestID.
        ds.Tables("ViableStep").Rows(7).Item("DEFTestID") = ds.CheckSchedule("Step", "StepID", "TestID", st).Label

        da.UpdateCommand = cb.GetUpdateCommand
        ' Update writes only changed rows, so here only the edited row 7 is sent, through the
        ' builder's command and the RowUpdating handler.
        da.Update(ds.Tables("ViableStep"))

        ' max is reused for the highest StepID among the Comment rows. With no Comment rows it
        ' stays 0, and 0 is what the comparison below looks up.
        max = 0

        For Each dr In ds.Tables("Comment").Rows
            id = dr.Item("StepID")
            If id > max Then
                max = id
            End If
        Next

        If ds.Tables("ViableStep").Rows(7).Item("DEFTestID") = ds.CheckSchedule("Step", "StepID", "TestID", max).Label Then
            Me.CloseAndEndSessionMenuItem.Enabled = True
            Me.SynchronizeRecordNumbersMenuItem.Enabled = False
        Else
            Me.CloseAndEndSessionMenuItem.Enabled = False
            Me.SynchronizeRecordNumbersMenuItem.Enabled = True
        End If
        Dialogs.DisplayMessage("Ready", 3, 0, False, DialogResult.OK)
    End Sub

    ''' <summary>
    ''' Requires CanSave, closes every MDI child, then shows CreateRestore modally. Both Try blocks
    ''' swallow errors, so BusyState is cleared even when closing a child or ShowDialog fails.
    ''' </summary>
    Private Sub OpenCreateRestore(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.CheckState Then Exit Sub

        Dim mdiChild As Form

        If Not _permissions.CanSave Then
            Dialogs.DisplayMessage("Operation not allowed", 0, 0, False, DialogResult.OK)
            Exit Sub
        End If
        Dialogs.DisplayMessage("Working...", 3, 0, False, DialogResult.OK)
        Try
            For Each mdiChild In Me.MdiChildren
                mdiChild.Close()
            Next
        Catch
        End Try
        Try
            CreateRestore.ShowDialog()
        Catch
        End Try
        Me.BusyState = False
    End Sub
    ''' <summary>
    ''' Each click creates a new Test_Results window with its default ResultType, so repeated clicks
    ''' open separate windows.
    ''' </summary>
    Private Sub OpenTestResults(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudentExamResultsToolStripMenuItem.Click
        If Me.CheckState Then Exit Sub

        Dim TestResultsWindow As New Test_Results
        Try
            TestResultsWindow.MdiParent = Me
            TestResultsWindow.Show()
        Catch

        End Try
    End Sub

    Private Sub OpenTestResultsByType(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Combined_Result.Click
        If Me.CheckState Then Exit Sub

        Dim TestResultsWindow As New Test_Results
        Try
            ' The other openers of Test_Results set ResultType to "T", and this one sets "A"; the
            ' window itself decides what each value shows.
            TestResultsWindow.ResultType = "A"
            TestResultsWindow.MdiParent = Me
            TestResultsWindow.Show()
        Catch

        End Try
        Me.BusyState = False
    End Sub

    Private Sub OpenMiscReports(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportBuliderToolStripMenuItem.Click

        If Me.CheckState Then Exit Sub


        Try
            Dim MiscReportsWindow As New Misc_Reports
            MiscReportsWindow.MdiParent = Me
            MiscReportsWindow.Show()
        Catch

        End Try
        Me.BusyState = False

    End Sub

    ''' <summary>
    ''' result starts as Cancel, so a print dialog that throws is treated as cancelled and nothing
    ''' is printed. On OK, the dialog's copies, duplex and page range are passed straight to
    ''' _reportDocument.PrintToPrinter.
    ''' </summary>
    Private Sub PrintReport(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintMenuItem.Click
        If Me.CheckState Then Exit Sub

        Dim result As DialogResult
        If Not Me._permissions.CanPrint Then
            Dialogs.DisplayMessage("Operation not allowed", 0, 0, False, DialogResult.OK)
            Exit Sub
        End If
        Dim oPrintSettings As System.Drawing.Printing.PrinterSettings
        result = DialogResult.Cancel
        Try
            result = Me._printDialog.ShowDialog
        Catch

        End Try
        If result = DialogResult.OK Then
            Try
                oPrintSettings = _printDialog.PrinterSettings
                _reportDocument.PrintToPrinter(oPrintSettings.Copies, oPrintSettings.Duplex, oPrintSettings.FromPage, oPrintSettings.ToPage)

                oPrintSettings = Nothing
            Catch ex As Exception
                Dialogs.DisplayMessage("Error printing report", 3, 0, False, DialogResult.OK)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Does the same printing as PrintReport, but without the CheckState guard, and it returns
    ''' early on any dialog result other than OK.
    ''' </summary>
    Private Sub PrintReportDirect(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not Me._permissions.CanPrint Then
            Dialogs.DisplayMessage("Operation not allowed", 0, 0, False, DialogResult.OK)
            Exit Sub
        End If
        Dim oPrintSettings As System.Drawing.Printing.PrinterSettings
        Dim result As DialogResult = DialogResult.Cancel

        Try
            result = _printDialog.ShowDialog()
        Catch

        End Try
        If result <> DialogResult.OK Then Exit Sub
        Try
            oPrintSettings = _printDialog.PrinterSettings
            _reportDocument.PrintToPrinter(oPrintSettings.Copies, oPrintSettings.Duplex, oPrintSettings.FromPage, oPrintSettings.ToPage)

            oPrintSettings = Nothing
        Catch ex As Exception
            Dialogs.DisplayMessage("Error printing report", 3, 0, False, DialogResult.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the session menu state each time the main form gets focus, for example after a
    ''' modal dialog closes.
    ''' </summary>
    Private Sub RefreshSessionButtons(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        SetSessionButtons()
    End Sub

#End Region

    Private Sub OpenTestResultsSummary(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudentTestResultsToolStripMenuItem.Click
        If Me.CheckState Then Exit Sub

        Dim specialTestResultsWindow As New Test_Results
        Try
            specialTestResultsWindow.ResultType = "T"
            specialTestResultsWindow.MdiParent = Me
            specialTestResultsWindow.Show()
        Catch

        End Try
        Me.BusyState = False
    End Sub

    Private Sub LaunchHelpFile(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Any failure from Process.Start, such as a missing file or no program tied to the
            ' extension, leads to the same "not found" message.
            Process.Start(Application.StartupPath & "\Help\CYTEVIK_Help.hlp")
        Catch e1 As Exception
            Dialogs.DisplayMessage("Help file not found", 3, 0, False, DialogResult.OK)
        End Try
    End Sub

    Private Sub OpenStudentTranscript(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllToolStripMenuItem.Click
        If Me.CheckState Then Exit Sub

        ' The window is created before the CanView check, so a refused user leaves an instance
        ' that is never shown.
        Dim window As New Student_Transcript

        If Not _permissions.CanView Then
            Dialogs.DisplayMessage("Operation not allowed", 0, 0, False, DialogResult.OK)
            Exit Sub
        End If
        window.MdiParent = Me

        Try
            window.Show()
        Catch
        End Try
        Me.BusyState = False
    End Sub
    Private Sub OpenCourseStd(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.CheckState Then Exit Sub

        If Not _permissions.CanView Then
            Dialogs.DisplayMessage("Operation not allowed", 0, 0, False, DialogResult.OK)
            Exit Sub
        End If
        Try

            CourseStd.ShowDialog()
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Or does not short-circuit, so both flags are read, and either one being False refuses the
    ''' action. On failure, AdminTools is disposed and a dump is written after the status and
    ''' progress bar are reset.
    ''' </summary>
    Private Sub ShowAdminDialog(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.CheckState Then Exit Sub

        Dim PermCheck As UserPermissions
        ' CType throws InvalidCastException if GetPermissions returns something that is not a
        ' UserPermissions. The Catch below does not cover that, because the cast comes before the
        ' Try.
        PermCheck = CType(GetPermissions, UserPermissions)
        If Not PermCheck.CanGroup Or Not PermCheck.CanSort Then
            Dialogs.DisplayMessage("Operation not allowed", 0, 0, False, DialogResult.OK)
            Exit Sub
        End If

        Dialogs.DisplayMessage("Working...", 3, 0, False, DialogResult.OK)
        Try
            Dim mdiChild As Form
            For Each mdiChild In Me.MdiChildren
                mdiChild.Close()
            Next
        Catch
        End Try
        Try
            AdminTools.ShowDialog()
            Me.BusyState = False
        Catch x As Exception
            Dialogs.DisplayMessage("Error loading Monthly Menu", 3, 0, False, DialogResult.OK)
            Me.BusyState = False 'allow normal processing to continue (hopefully)
            Me.ClearStatusMessage()
            Me.ResetProgressBar()
            AdminTools.Dispose()
            Me.CreateDump()
            Me.ClearStatusMessage()
        End Try

    End Sub

    ''' <summary>
    ''' Requires CanSort and CanZoom. It copies the live DATABASE.MDF to a timestamped backup,
    ''' records that path in the registry, and takes the database offline through master. It then
    ''' empties ViableStep and Page_Picture, decrypts the chosen archive to RestoreTemp.dbs, reads
    ''' it as XML and writes every table back inside one transaction. Finally it rebuilds pictures
    ''' and restarts the application.
    ''' </summary>
    Private Sub RestoreDatabase(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadArchiveToolStripMenuItem.Click

        If Me.CheckState Then Exit Sub

        Dim MenuItemPermissions As UserPermissions
        MenuItemPermissions = New UserPermissions
        MenuItemPermissions = Me.GetPermissions

        Dim RestoreResult As DialogResult
        If Not MenuItemPermissions.CanSort Or Not MenuItemPermissions.CanZoom Then
            Dialogs.DisplayMessage("Operation not allowed", 0, 0, False, DialogResult.OK)
            Exit Sub
        End If

        ' RestoreResult starts as No, so the restore goes ahead only if DisplayMessage changes it
        ' to something else.
        RestoreResult = DialogResult.No
        Dialogs.DisplayMessage("Restoring a database will overwrite the current data with the selected backup data. " & System.Environment.NewLine & "Continue the restore process?", 3, 0, True, RestoreResult)

        If RestoreResult = DialogResult.No Then
            Exit Sub
        End If

        Dim mdiChild As Form
        Try
            For Each mdiChild In Me.MdiChildren
                mdiChild.Close()
            Next
        Catch
        End Try

        Dim OpenFileDialog As New System.Windows.Forms.OpenFileDialog
        Dim OpenResult As DialogResult
        OpenResult = DialogResult.No

        OpenFileDialog.Filter = "DBackup Archive Files (*.dbz)|*.dbz"
        OpenFileDialog.Title = "Select the database backup file to restore"
        OpenResult = OpenFileDialog.ShowDialog
        ' Only Cancel stops here; any other result goes on with FileName.
        If OpenResult = DialogResult.Cancel Then Exit Sub

        Dim intCounter As Integer
        Dim StatusMessage As String
        intCounter = 0
        Me.SetStatusMessage("Verifying Directory")
        Me.InitialiseProgressBar(100, 0, 1)
        Me.UpdateProgressBar(5)


        Dim InstallDir As Object
        Dim DatabaseFile As String = String.Empty
        Dim BackupPath As String
        Dim DatabaseDirectory As String = String.Empty

        InstallDir = Application.StartupPath & "\Database\"

        Try
            'Create the Directory if it does not exist
            If Not Directory.Exists(Me.GetDirectory & "Backup\") Then
                Directory.CreateDirectory((Me.GetDirectory & "Backup\"))
            End If

        Catch exp As Exception
            Dialogs.DisplayMessage("Error creating backup directory. Operation not performed", 3, 0, False, DialogResult.OK)
            Me.ResetProgressBar()
            Me.ClearStatusMessage()
            Exit Sub
        End Try
        ' The time parts are joined with no padding or separators, and the day is left out. For
        ' example, minute 1 with second 23 and minute 12 with second 3 both give "123".
        BackupPath = Me.GetDirectory & "Backup\" & Me.GetFilename(OpenFileDialog.FileName) & Year(Now) & Month(Now) & Hour(Now) & Minute(Now) & Second(Now) & ".mdf"

' File.Copy without overwrite throws if BackupPath already exists. When Err.Number is 57, the
' target is deleted and the copy retried. The counter is checked before it is incremented, so the
' copy is tried at most 12 times before giving up.
LoopPoint:
        Try

            File.Copy(InstallDir & "DATABASE.MDF", BackupPath)
            ' The log path is BackupPath with its last four characters swapped, so "x.mdf" becomes
            ' "x.ldf". File.Delete does not throw when that file is absent.
            File.Delete(Strings.Left(BackupPath, Len(BackupPath) - 4) & ".ldf")
            Me.UpdateProgressBar(20)

        Catch exp As Exception

            If (intCounter > 10) Then

                Dialogs.DisplayMessage("There was an error copying the files. Please ensure no other user is accessing the database", 0, 0, False, DialogResult.OK)
                Me.ResetProgressBar()
                Me.ClearStatusMessage()
                Exit Sub
            End If
            If (Err.Number = 57) Then 'Process if file locked
                Try
                    File.Delete(BackupPath)
                    intCounter = intCounter + 1
                    GoTo LoopPoint
                Catch except As Exception
                    Dialogs.DisplayMessage("There was an error copying the files. Please ensure no other user is accessing the database", 0, 0, False, DialogResult.OK)
                    Me.ResetProgressBar()
                    Me.ClearStatusMessage()
                    Exit Sub
                End Try
            Else
                Dialogs.DisplayMessage("There was an error copying the files", 0, 0, False, DialogResult.OK)
                Me.ResetProgressBar()
                Me.ClearStatusMessage()
                Exit Sub
            End If
        End Try

        Dim regPaths As Microsoft.Win32.RegistryKey
        Dim InstallPath As Microsoft.Win32.RegistryKey
        Try

            'reg Key(0)
            InstallPath = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\PRISAVIA Solutions\Install Path")
            'reg SubKey(0,1)
            regPaths = InstallPath.CreateSubKey("Agresso")
            DatabaseFile = BackupPath
            Me._databasePath = DatabaseFile
            'reg SubKey(0.1), KeyName, value (DirectoryPath)
            regPaths.SetValue("Database Path", DatabaseFile)
            Me.SetStatusMessage("Removing Existing Database")
            Me.UpdateProgressBar(30)
            Dim cnMaster As SqlClient.SqlConnection
            ' The connection goes to master on the local MICROSQL instance with Windows
            ' authentication and attaches the backup copy just made.
            cnMaster = New SqlConnection("Server=.\MICROSQL;Database=master;Integrated Security=SSPI;AttachDbFilename=" & DatabaseFile & ";")

            cnMaster.Open()
            Try

                ' Fill is used only to execute the statement. ALTER DATABASE returns no result
                ' set, so no rows are added, and WITH ROLLBACK IMMEDIATE ends open transactions on
                ' DATABASE before it goes offline.
                Dim SQLStatement As String = "USE master ALTER DATABASE DATABASE SET OFFLINE WITH ROLLBACK IMMEDIATE"
                Dim AdaptorMaster As SqlClient.SqlDataAdapter = New SqlDataAdapter(SQLStatement, cnMaster)
                Dim dsStore As BackupDataSet = New BackupDataSet(Me._backupFilePath)
                AdaptorMaster.Fill(dsStore.Tables("ViableStep"))

            Finally
                ' The connection is closed even on failure. Any exception in this block, including
                ' one from the offline statement, reaches the outer Catch and its registry error
                ' message.
                cnMaster.Close()
            End Try
            Me.UpdateProgressBar(40)
            ' From here on, _connectionString holds the master connection's string, including the
            ' attach path.
            Me._connectionString = cnMaster.ConnectionString

            Me.UpdateProgressBar(80)
        Catch exp As Exception

            Dialogs.DisplayMessage("Error selecting datasource from Registry", 2, 0, False, DialogResult.OK)
            Me.ResetProgressBar()
            Me.ClearStatusMessage()
            Me.CreateDump()
            Exit Sub

        End Try

        Me.UpdateProgressBar(100)
        Me.ClearStatusMessage()
        Me.ResetProgressBar()

        Dim conSrc As New SqlConnection(Me.ConnectionSource)
        Dim da As New SqlDataAdapter(String.Empty, conSrc)
        Dim ds As New BackupDataSet(Me.GetFilePath)
        Try
            ' Rows loaded by Fill are Unchanged, so Delete only marks them and does not remove
            ' them during the loop. Update then sends one DELETE for each row of ViableStep and
            ' Page_Picture.
            For Each dt As DataTable In ds.Tables
                If dt.TableName = "ViableStep" Or dt.TableName = "Page_Picture" Then
                    da.SelectCommand.CommandText = "SELECT * FROM " & dt.TableName.ToString
                    da.Fill(ds.Tables(dt.TableName))
                    GetAdaptorCommands(da)
                    For Each dr As DataRow In dt.Rows
                        dr.Delete()
                    Next
                    da.Update(ds.Tables(dt.TableName))
                End If
            Next
        Catch exp As Exception
            Dialogs.DisplayMessage("Error Clearing Unwanted Tables", 3, 0, False, DialogResult.OK)
            Me.ClearStatusMessage()
            Me.ResetProgressBar()
            Exit Sub
        End Try

        intCounter = 0

        _backupFilePath = OpenFileDialog.FileName
        Dim enc As Byte() = Encoding.ASCII.GetBytes("PLACEHLD")
        ' DecryptFile writes the decoded archive to RestoreTemp.dbs in GetDirectory, and that
        ' file, not the selected archive, is what is read below.
        DecryptFile(_backupFilePath, Encoding.ASCII.GetBytes("KEY_PLACEHOLDER"), Me.GetDirectory & "RestoreTemp.dbs", enc)
        _backupFilePath = Me.GetDirectory & "RestoreTemp.dbs"

        Me.InitialiseProgressBar(ds.Tables.Count, 0, 1)
        Me.SetStatusMessage("Opening Backup File")
        Dim cn As New SqlConnection(Me.ConnectionSource)
        cn.Open()
        Dim tr As SqlTransaction = cn.BeginTransaction()
        Try

            Dim readerSettings As New XmlReaderSettings()
            ' A DOCTYPE in the file makes reading throw, and no external resource is resolved.
            ' Either failure lands in the Catch below and rolls back.
            readerSettings.DtdProcessing = DtdProcessing.Prohibit
            readerSettings.XmlResolver = Nothing
            Using reader As XmlReader = XmlReader.Create(_backupFilePath, readerSettings)
                ' Rows read from XML arrive with RowState Added, so the Update calls below send
                ' INSERTs for them.
                ds.ReadXml(reader)
            End Using

            Me.InitialiseProgressBar(ds.Tables.Count, 0, 1)

            For Each dt As DataTable In ds.Tables


                ' Closing brackets in the table name are doubled so the bracketed identifier stays
                ' intact.
                da.SelectCommand.CommandText = "SELECT * FROM [" & dt.TableName.ToString.Replace("]", "]]") & "]"
                Me.GetAdaptorCommands(da)
                ' Clearing Page leaves it with no rows, so the Rows.Count check below skips any
                ' write for that table.
                If dt.TableName.ToString = "Page" Then
                    dt.Clear()
                End If
                ' On the first table, conSrc opens and tr becomes its transaction. On later
                ' tables, Open throws because conSrc is already open, the empty Catch ignores
                ' that, and tr keeps the same transaction. As a result, every table's update joins
                ' one transaction that the Commit or Rollback below ends.
                Try
                    conSrc.Open()
                    tr = conSrc.BeginTransaction
                Catch

                End Try

                ' All four commands must exist after GetAdaptorCommands. A missing one throws here
                ' and leads to the rollback.
                da.UpdateCommand.Transaction = tr
                da.InsertCommand.Transaction = tr
                da.DeleteCommand.Transaction = tr
                da.SelectCommand.Transaction = tr
                If ds.Tables(dt.TableName.ToString).Rows.Count > 0 Then da.Update(ds.Tables(dt.TableName.ToString))
                Me.UpdateProgressBar(0)

            Next
        Catch x As Exception
            ' The message is the same whether reading the XML or writing a table failed, and
            ' Rollback undoes every table written so far.
            Dialogs.DisplayMessage("Error opening backup file" & System.Environment.NewLine & "Operation not performed", 3, 0, False, DialogResult.OK)
            tr.Rollback()
            conSrc.Close()
            cn.Close()
            Me.ClearStatusMessage()
            Me.ResetProgressBar()
            Exit Sub
        End Try
        tr.Commit()
        conSrc.Close()
        cn.Close()
        ' CreatePictures gets the adapter and the filled dataset after both connections are
        ' closed.
        Me.CreatePictures(da, ds)
        StatusMessage = "Database Restored." & System.Environment.NewLine & "Restart program to load changes."
        Dialogs.DisplayMessage(StatusMessage, 3, 0, False, DialogResult.OK)
        Me.ClearStatusMessage()
        Me.ResetProgressBar()
        ' Application.Restart closes the running instance and starts a new one, so the restored
        ' data is loaded fresh.
        Application.Restart()


    End Sub

    Private Sub HandleRowUpdating2(ByVal sender As Object, ByVal e As SqlRowUpdatingEventArgs)


    End Sub

End Class
