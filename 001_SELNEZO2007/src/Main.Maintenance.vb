' Provides the main form's maintenance, report and help actions: handlers check CheckState and the
' user's permissions, then open dialogs, delete student rows or the UserData folder, start the
' updater, help page or training videos. Database work follows one pattern: a new SqlConnection
' from ConnectionSource, SqlDataAdapter fills into a SchemaLoadedDataSet built from GetFilePath,
' then lookups through FindFirstResultValueByColumnName. GetPrerequisite and CheckLoad answer
' enrolment questions for callers, ValidateField serves TextBox Validating events, and
' ShowStudentReport builds per-student queries for Fill_Dataset before previewing a Crystal
' report. Failures go to AddLog or are swallowed rather than thrown.
Imports System.IO
Imports System.Data.SqlClient

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Tool Strip Functions"

    ''' <summary>
    ''' Removes every row of tblStudent by loading the whole table, marking each row deleted and
    ''' pushing the deletions back through the adapter in one Update.
    ''' </summary>
    Private Sub ClearTableRows(ByVal sender As Object, ByVal e As EventArgs)

        ' CheckState returning True stops the action before any permission or database work.
        If CheckState() Then Exit Sub
        Dim _UserPermissions As New UserPermissions
        _UserPermissions = GetPermissions
        ' Both CanSort and CanGroup are needed; missing either one logs a denial and leaves the
        ' table untouched.
        If Not _UserPermissions.CanSort Or Not _UserPermissions.CanGroup Then
            AddLog("Access denied", 0, 0, False)
            Exit Sub
        End If

        Try
            Dim _SqlConnection As New SqlConnection(ConnectionSource)
            Dim _DataSet As New SchemaLoadedDataSet(GetFilePath)
            Dim _DataAdapter As New SqlDataAdapter("SELECT * From tblStudent", _SqlConnection)
            ' Fill leaves the loaded rows Unchanged, so Delete below only marks them as Deleted
            ' instead of taking them out of the collection, which lets the For Each walk the Rows
            ' collection safely.
            _DataAdapter.Fill(_DataSet.Tables(TableStudent))

            For Each rw As DataRow In _DataSet.Tables(TableStudent).Rows
                rw.Delete()
            Next

            ' The adapter is passed to GetAdaptorCommands before Update, so the deletions go out
            ' through the commands set up there rather than through the select-only adapter built
            ' above.
            GetAdaptorCommands(_DataAdapter)
            _DataAdapter.Update(_DataSet.Tables(TableStudent))

            AddLog("Completed Separate Userdata to DB", 3)
        Catch ex As Exception
            AddLog("Failed to Separate Userdata to DB", 3)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the UserData folder under GetDirectory together with everything inside it.
    ''' </summary>
    Private Sub DeleteDataDirectory(ByVal sender As Object, ByVal e As EventArgs)

        If CheckState() Then Exit Sub
        Dim _UserPermissions As New UserPermissions
        _UserPermissions = GetPermissions
        If Not _UserPermissions.CanSort Or Not _UserPermissions.CanGroup Or Not _UserPermissions.CanSort Then
            AddLog("Access denied", 0, 0, False)
            Exit Sub
        End If

        Try
            ' DeleteAllContents removes nested files and folders too; a missing folder or a locked
            ' file throws and is handled by the Catch.
            My.Computer.FileSystem.DeleteDirectory(GetDirectory & "\UserData", FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch ex As Exception
            AddLog("Failed to Join Userdata and DB", 3)
            ' Exit Sub keeps the success message below from being logged after a failure.
            Exit Sub
        End Try

        AddLog("Joined Userdata and DB", 3)
    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the MaintainData dialog closes; any exception from showing it is
    ''' ignored.
    ''' </summary>
    Private Sub OpenMaintainData(ByVal Sender As Object, ByVal e As EventArgs)
        Try
            MaintainData.ShowDialog()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub OnUnusedClick(ByVal sender As Object, ByVal e As EventArgs)

    End Sub


    ''' <summary>
    ''' Decides whether a student still needs the prerequisite of a subject: Text carries the
    ''' prerequisite found, and IsRequired is True only when that prerequisite has no matching row
    ''' in the student's assessment results.
    ''' </summary>
    Public Function GetPrerequisite(ByVal Subject_ID As String, ByVal Student_ID As String) As OptionalText
        Dim _PrerequisiteState As New OptionalText
        Dim _SqlConnection As New SqlConnection(ConnectionSource)

        ' In SQL, AND binds tighter than OR, so the WHERE keeps rows whose assessment belongs to
        ' @StudentID, plus rows where both student ID columns are NULL.
        Dim studentCmd As String = "SELECT tblStudent.Student_ID, tblStudent.Name, tblStudent.Level AS Lvl, tblSubject.Subject_ID, tblSubject.Prerequisite, tblAssessment.Student_ID AS Expression1, " _
                                      & "tblAssessment.Subject_ID AS Expression2, tblAssessment.Mark " _
                                      & "FROM tblAssessment INNER JOIN tblStudent ON tblAssessment.Student_ID = tblStudent.Student_ID INNER JOIN " _
                                      & "tblSubject ON tblAssessment.Subject_ID = tblSubject.Subject_ID WHERE (tblAssessment.Student_ID = @StudentID) " _
                                      & "OR (tblAssessment.Student_ID = @StudentID) OR (tblAssessment.Student_ID IS NULL) AND (tblStudent.Student_ID IS NULL) ORDER BY tblSubject.Subject_ID"

        Dim _SubjAdapter As New SqlDataAdapter("SELECT * From tblSubject", _SqlConnection)
        Dim _StudAdapter As New SqlDataAdapter(studentCmd, _SqlConnection)
        ' The student ID goes in as a parameter rather than being joined into the SQL text.
        _StudAdapter.SelectCommand.Parameters.AddWithValue("@StudentID", Student_ID)

        Dim _StudentSet As New SchemaLoadedDataSet(GetFilePath)

        Dim _PreReq As String = String.Empty
        Dim _ResultIndex As Integer

        ' tblSubject is loaded whole for the prerequisite lookups, while the assessment table only
        ' holds this student's rows from studentCmd.
        _SubjAdapter.Fill(_StudentSet.Tables(TableSubject))
        _StudAdapter.Fill(_StudentSet.Tables(TableAssessment))

        Try
            ' The first lookup takes the prerequisite stored on Subject_ID's row; its result feeds
            ' the second lookup in tblSubject, whose result is the value then searched for in the
            ' assessment table.
            _PreReq = _StudentSet.FindFirstResultValueByColumnName(TableSubject, SubjectID, SubjectPrereq, Subject_ID).Label
            _PreReq = _StudentSet.FindFirstResultValueByColumnName(TableSubject, SubjectName, SubjectID, _PreReq).Label

            ' An empty result means the subject has no prerequisite, so nothing is required.
            If _PreReq <> String.Empty Then
                _ResultIndex = -1
                ' The lookup's Ticks are read as a result position; a value of -1 means the
                ' prerequisite was not found among the student's assessments, which marks it as
                ' still required.
                _ResultIndex = CInt(_StudentSet.FindFirstResultValueByColumnName(TableAssessment, SubjectID, SubjectID, _PreReq).Ticks)
                If _ResultIndex <> -1 Then
                    _PrerequisiteState.IsRequired = False
                    _PrerequisiteState.Text = _PreReq
                Else
                    _PrerequisiteState.IsRequired = True
                    _PrerequisiteState.Text = _PreReq
                End If
            Else
                _PrerequisiteState.IsRequired = False
                _PrerequisiteState.Text = String.Empty
            End If
        Catch ex As Exception
            _PrerequisiteState.IsRequired = False
            _PrerequisiteState.Text = String.Empty
        End Try

        Return _PrerequisiteState

    End Function

    ''' <summary>
    ''' Hands control to Update.exe with the argument "Update" and shuts this program down.
    ''' </summary>
    Public Sub GetUpdate()
        Try
            ' Application.Exit asks the forms to close and then returns, so Process.Start on the
            ' next line still runs.
            Application.Exit()
            Process.Start(Application.StartupPath & "\Update.exe", "Update")
        Catch ex As Exception
            MsgBox("Update Failed", MsgBoxStyle.Information)
            Application.Exit()
        End Try

    End Sub

    ''' <summary>
    ''' Shared by the License and Registration menu items.
    ''' </summary>
    Private Sub OpenRegistrationDialog(ByVal sender As Object, ByVal e As EventArgs) Handles LicenseMenuItem.Click, RegistrationMenuItem.Click
        Try
            Registration_Manager.ShowDialog()
            ' After a successful registration both menu items are disabled so the dialog cannot be
            ' reopened; otherwise the failure is logged at level 2.
            If Register Then
                RegistrationMenuItem.Enabled = False
                LicenseMenuItem.Enabled = False
            Else
                AddLog("Registration Failed", 2)
            End If
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Returns True when a student's total credit points for a term and level are above the maximum
    ''' looked up for School_Unit; any missing data or failure gives False.
    ''' </summary>
    Public Function CheckLoad(ByVal Student_ID As String, ByVal Term As String, ByVal Level As String, ByVal School_Unit As String) As Boolean
        Dim _SqlConnection As New SqlConnection(ConnectionSource)
        ' The command text holds two SELECT statements sent as one batch, with @StudentID, @Term
        ' and @Level used by both.
        Dim _Student As String = "SELECT * From tblAssessment INNER JOIN tblStudent ON tblAssessment.Student_ID = tblStudent.Student_ID Where tblStudent.Student_ID = @StudentID AND tblStudent.Term = @Term AND tblStudent.Level = @Level " & _
                                 "SELECT SUM(tblSubject.Credit_Pts) AS TotalCrPts, tblCreditSchedule.Level From ((tblAssessment INNER JOIN tblStudent ON tblAssessment.Student_ID = tblStudent.Student_ID) INNER JOIN tblSubject ON tblAssessment.Subject_ID = tblSubject.Subject_ID) INNER JOIN tblCreditSchedule ON tblStudent.Level = tblCreditSchedule.Level WHERE tblAssessment.Student_ID = @StudentID AND tblStudent.Term = @Term AND tblStudent.Level = @Level GROUP BY tblCreditSchedule.Level"

        Dim _StudentAdapter As New SqlDataAdapter(_Student, _SqlConnection)
        _StudentAdapter.SelectCommand.Parameters.AddWithValue("@StudentID", Student_ID)
        _StudentAdapter.SelectCommand.Parameters.AddWithValue("@Term", Term)
        _StudentAdapter.SelectCommand.Parameters.AddWithValue("@Level", Level)
        Dim _LevelAdaper As New SqlDataAdapter("SELECT * From tblSubject", _SqlConnection)
        Dim _CreditsAdapter As New SqlDataAdapter("SELECT * From tblCredits", _SqlConnection)

        Dim _StudentSet As New SchemaLoadedDataSet(GetFilePath)
        Dim _TotalCrPts As Integer = 0

        ' Each adapter fills its own table in the same data set, so the credit lookups below can
        ' read tblSubject and tblCredits while walking the assessment rows.
        _StudentAdapter.Fill(_StudentSet.Tables(TableAssessment))
        _LevelAdaper.Fill(_StudentSet.Tables(TableSubject))
        _CreditsAdapter.Fill(_StudentSet.Tables(TableCredits))
        For Each rw As DataRow In _StudentSet.Tables(TableAssessment).Rows
            Try
                ' Adds each assessment's subject credit points. The Double sum is converted back
                ' into the Integer with rounding, e.g. 0 + 2.5 stores 2 and 2 + 1.5 stores 4; a
                ' row whose lookup or conversion fails is skipped and counts as zero.
                _TotalCrPts += CDbl(_StudentSet.FindFirstResultValueByColumnName(TableSubject, SubjectID, SubjectCrPts, rw.Item(SubjectID)).Label)
            Catch ex As Exception
            End Try
        Next
        Try
            ' The credit limit is looked up in tblCredits by School_Unit; an empty result means no
            ' limit is known and the method answers False.
            Dim _MaxCrPts As String = _StudentSet.FindFirstResultValueByColumnName(TableCredits, CreditsLevel, ScheduleSchoolUnit, School_Unit).Label
            If _MaxCrPts <> String.Empty Then
                ' Only a strictly greater total counts as over the limit: with a maximum of "120",
                ' a total of 120 gives False and 121 gives True.
                If _TotalCrPts > CDbl(_MaxCrPts) Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Validating helper for numeric and date TextBoxes: an empty box always passes, VariableDate
    ''' boxes must convert with CDate, and any other box must convert with CInt to a value of zero
    ''' or more.
    ''' </summary>
    Public Sub ValidateField(ByVal sender As Object, ByRef e As System.ComponentModel.CancelEventArgs, ByVal VarType As String)
        ' The sender must be a TextBox; any other control makes DirectCast throw before validation
        ' starts.
        Dim _TB As TextBox = DirectCast(sender, TextBox)

        If _TB.Text <> String.Empty Then
            If VarType = VariableDate Then
                Try
                    Dim _Date = CDate(_TB.Text)
                Catch ex As Exception
                    ' Setting Cancel on the Validating event keeps focus in the box until the text
                    ' is valid.
                    e.Cancel = True
                End Try
            Else
                Try
                    ' CInt rounds text with decimals instead of rejecting it, so "3.6" passes as 4
                    ' while "-1" and "abc" are refused.
                    Dim _Int = CInt(_TB.Text)
                    If _Int < 0 Then
                        e.Cancel = True
                    End If
                Catch ex As Exception
                    e.Cancel = True
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the bundled HTML help in the program the system associates with the file; a failure is
    ''' only logged.
    ''' </summary>
    Private Sub OpenHelpFile(ByVal sender As Object, ByVal e As EventArgs) Handles HelpContentsMenuItem.Click, OpenHelpFileMenuItem.Click, OpenHelpFileButton.Click
        Try
            Process.Start(Application.StartupPath & "\Documentation\Index.html")
        Catch ex As Exception
            AddLog("Unable to Launch Help File", 3)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the report options dialog for users with CanView, read from the _permissions field
    ''' rather than a fresh GetPermissions call.
    ''' </summary>
    Private Sub OpenReportOptions(ByVal sender As Object, ByVal e As EventArgs)

        If CheckState() Then Exit Sub

        If Not _permissions.CanView Then
            AddLog("Access denied", 0, 0, False)
            Exit Sub
        End If
        Try
            ReportOptions.ShowDialog()
        Catch ex As Exception
        End Try
        ' BusyState is cleared even when the dialog threw, so the form is not left marked busy.
        BusyState = False

    End Sub

    ''' <summary>
    ''' Builds and previews a Crystal report holding one block of subject results for each student
    ''' with at least one assessment.
    ''' </summary>
    Private Sub ShowStudentReport(ByVal sender As Object, ByVal e As EventArgs)
        If CheckState() Then Exit Sub
        ' BusyState stays True while the report is built and is cleared on both the success and
        ' failure paths.
        BusyState = True
        Dim _SqlConnection As New SqlConnection(ConnectionSource)
        Dim _DataAdapter As New SqlDataAdapter("SELECT * From tblAssessment", _SqlConnection)
        Dim _DataDriveSet As New SchemaLoadedDataSet(GetFilePath)

        Dim _ReportNum As String = String.Empty

        Try

            Dim _UserPermissions As New UserPermissions
            _UserPermissions = GetPermissions

            _DataAdapter.Fill(_DataDriveSet.Tables(TableAssessment))
            ' The same adapter is reused with new command text to fill tblVariables into the same
            ' data set.
            _DataAdapter.SelectCommand.CommandText = "SELECT * From tblVariables"
            _DataAdapter.Fill(_DataDriveSet.Tables(TableVariables))
            Try
                ' Rows(1) is the second variables row; if the table has fewer rows the lookup
                ' throws and the report number falls back to empty.
                _ReportNum = _DataDriveSet.Tables(TableVariables).Rows(1)(VariableValue)
            Catch ex As Exception
                _ReportNum = String.Empty
            End Try

            Dim _DataTable As New DataTable
            Dim _SubjectList As New List(Of String)
            Dim _ListIndex As Integer = 0
            SetStatusMessage("Processing Subject Data")

            ' The progress bar is set up from the assessment row count and moved once per row
            ' below, so it finishes as the loop ends.
            InitialiseProgressBar(_DataDriveSet.Tables(TableAssessment).Rows.Count, 0, 1)
            ' The array starts with one element; with no assessment rows that single empty element
            ' is still passed to Fill_Dataset.
            Dim _SubjInfo(0) As LabelPair
            For Each rw As DataRow In _DataDriveSet.Tables(TableAssessment).Rows

                ' _SubjectList holds student IDs already handled, so a student with many
                ' assessments yields only one query.
                If Not _SubjectList.Contains(rw.Item(StudentID)) Then

                    ' ReDim Preserve grows the array by one element while keeping the queries
                    ' already built.
                    ReDim Preserve _SubjInfo(_ListIndex)
                    ' ToSqlLiteral quotes the student ID so it can be placed straight into the SQL
                    ' text; every query targets the same tblPreFill table.
                    _SubjInfo(_ListIndex).Caption = "SELECT * From tblStudent INNER JOIN tblAssessment ON tblStudent.Student_ID = tblAssessment.Student_ID INNER JOIN tblSubject ON tblAssessment.Subject_ID = tblSubject.Subject_ID Where tblStudent.Student_ID =" & ToSqlLiteral(rw.Item(StudentID)) & " ORDER BY tblSubject.Subject_ID"
                    _SubjInfo(_ListIndex).Value = "tblPreFill"

                    _SubjectList.Add(rw.Item(StudentID))
                    _ListIndex += 1
                End If
                UpdateProgressBar(0)
            Next

            ' Fill_Dataset runs the collected queries against _DataDriveSet, and the report below
            ' reads the tblPreFill table it is expected to fill.
            Fill_Dataset(_SubjInfo, _DataDriveSet)


            Dim _NewFrm As New Form
            With _NewFrm
                .ShowInTaskbar = False
                .FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
                .Text = "Preview Report"
            End With

            Dim _ReportViewer As New CrystalDecisions.Windows.Forms.CrystalReportViewer()
            Dim _Report As CrystalDecisions.CrystalReports.Engine.ReportDocument
            _Report = New FiveSectionReport
            With _ReportViewer
                .Dock = Windows.Forms.DockStyle.Fill
            End With

            _NewFrm.Controls.Add(_ReportViewer)

            ' The viewer's print and export buttons follow the CanPrint and CanExport permissions
            ' read at the start.
            If Not _UserPermissions.CanPrint Then
                _ReportViewer.ShowPrintButton = False
            Else
                _ReportViewer.ShowPrintButton = True
            End If


            If Not _UserPermissions.CanExport Then
                _ReportViewer.ShowExportButton = False
            Else
                _ReportViewer.ShowExportButton = True
            End If

            _Report.SetDataSource(_DataDriveSet.Tables("tblPreFill"))


            _ReportViewer.ReportSource = _Report

            ClearStatusMessage()

            ResetProgressBar()

            ' ShowDialog blocks until the preview is closed, after which the form and the report
            ' document are released.
            _NewFrm.ShowDialog()
            _NewFrm.Dispose()
            _Report.Close()
            _Report.Dispose()

        Catch ex As Exception
            AddLog("Failed to generate Report", 2)
            CreateDump()
            ClearStatusMessage()
            ResetProgressBar()
            BusyState = False
        End Try
        BusyState = False

    End Sub

    ''' <summary>
    ''' Shows the database file's name, folder, creation time and size in a message box.
    ''' </summary>
    Private Sub ShowDatabaseInfo(ByVal sender As Object, ByVal e As EventArgs) Handles Mnu_Properties.Click
        Dim _Created As String
        Dim _DatabaseInfo As FileInfo
        Dim _DBFilePath As String = String.Empty
        Dim _DBVersion As String = String.Empty

        _Created = String.Empty

        _DBFilePath = GetDBFilePath
        _DatabaseInfo = My.Computer.FileSystem.GetFileInfo(_DBFilePath)
        ' The version is the file name with its last four characters cut off, e.g. "School.mdf"
        ' gives "School"; a name shorter than four characters makes Left throw.
        _DBVersion = Strings.Left(_DatabaseInfo.Name, _DatabaseInfo.Name.Length - 4)
        _Created = _DatabaseInfo.CreationTime

        ' The size is shown with thousands separators, e.g. 1234567 bytes prints as "1,234,567".
        MsgBox("Version: " & _DBVersion & Environment.NewLine & "Path: " & _DatabaseInfo.DirectoryName & Environment.NewLine & "Created: " & _Created & Environment.NewLine & "Filesize: " & Format(_DatabaseInfo.Length, "###,###,###") & " Bytes")
    End Sub

    Private Sub OnBlankClick(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    ''' <summary>
    ''' Turns any value into a Unicode SQL string literal by doubling single quotes, e.g. O'Neil
    ''' becomes N'O''Neil'; Nothing and DBNull become N''.
    ''' </summary>
    Private Shared Function ToSqlLiteral(ByVal Value As Object) As String
        Return "N'" & Convert.ToString(Value).Replace("'", "''") & "'"
    End Function


#End Region

#Region "Video Playbacks"

    ''' <summary>
    ''' Each video handler passes the clicked menu item's text to PlayVideo, so the text must
    ''' exactly match one of the names PlayVideo checks.
    ''' </summary>
    Private Sub OnVideoMenuItem1(ByVal sender As Object, ByVal e As EventArgs) Handles ThirtyEighthMenuItem.Click
        Dim _VideoItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        PlayVideo(_VideoItem.Text)
    End Sub

    ''' <summary>
    ''' Maps a video name to a file in the Video folder under the program's start-up path and opens
    ''' it with the system's associated player.
    ''' </summary>
    Public Sub PlayVideo(ByVal VideoType As String)
        Dim Video As String = String.Empty

        ' When no name matches, Video stays empty and the path passed to Process.Start ends at the
        ' Video folder itself.
        If VideoType = "Basic to Store" Then
            Video = "Studio.avi"
        ElseIf VideoType = "Basic to Archive" Then
            Video = "Studio_to_Archive.avi"
        ElseIf VideoType = "Menu_Login" Then
            Video = "Menu_Login.avi"
        ElseIf VideoType = "Menu_Exit" Then
            Video = "Menu_Exit.avi"
        ElseIf VideoType = "Menu_Help" Then
            Video = "Menu_Help.avi"
        ElseIf VideoType = "Menu_File" Then
            Video = "Menu_File.avi"
        ElseIf VideoType = "Menu_Edit" Then
            Video = "Menu_Edit.avi"
        ElseIf VideoType = "Menu_Security" Then
            Video = "Menu_Security.avi"
        ElseIf VideoType = "Menu_Maintain" Then
            Video = "Menu_Maintain_Data.avi"
        ElseIf VideoType = "Add_User" Then
            Video = "New_User.avi"
        ElseIf VideoType = "Setting Permission" Then
            Video = "Set_of_Permissions.avi"
        ElseIf VideoType = "Enter_Modules" Then
            Video = "Enter_Modules.avi"
        ElseIf VideoType = "Update_Record" Then
            Video = "Update_Record.avi"
        ElseIf VideoType = "DeleteEditCopy" Then
            Video = "Delete_Edit_Copy_Record.avi"
        ElseIf VideoType = "Add_Program" Then
            Video = "Add_Course.avi"
        ElseIf VideoType = "Basic to Store" Then
            Video = "Studio.avi"
        ElseIf VideoType = "Menu_Exit" Then
            Video = "Menu_Exit.avi"
        ElseIf VideoType = "New_Student" Then
            Video = "Add_Student.avi"
        ElseIf VideoType = "Spreadsheet_Import" Then
            Video = "Import_Data.avi"
        ElseIf VideoType = "Save_Notes" Then
            Video = "Save_Notes.avi"
        ElseIf VideoType = "Open Notes" Then
            Video = "Open_Notes.avi"
        ElseIf VideoType = "Backup_and_Archive" Then
            Video = "Backup_and_Archive.avi"
        ElseIf VideoType = "Backup" Then
            Video = "Backup.avi"
        ElseIf VideoType = "Generate_Report" Then
            Video = "Generate_Report.avi"
        End If

        Try
            ' A missing file or the lack of a player throws here, and the user gets a level 3 log
            ' entry explaining where to look.
            System.Diagnostics.Process.Start(Application.StartupPath & "\Video\" & Video)
        Catch ex As Exception
            AddLog("Unable to start video." & Environment.NewLine & "Either the associated file could not be found or your system does not feature video playback facilities" & Environment.NewLine & "Please check the Video folder of the installation", 3)
        End Try
    End Sub

    Private Sub OnVideoMenuItem2(ByVal sender As Object, ByVal e As EventArgs) Handles ThirtyNinthMenuItem.Click
        Dim _VideoItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        PlayVideo(_VideoItem.Text)
    End Sub

    Private Sub OnVideoMenuItem3(ByVal sender As Object, ByVal e As EventArgs) Handles FortyThirdMenuItem.Click
        Dim _VideoItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        PlayVideo(_VideoItem.Text)
    End Sub

    Private Sub OnVideoMenuItem4(ByVal sender As Object, ByVal e As EventArgs) Handles FortyFourthMenuItem.Click
        Dim _VideoItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        PlayVideo(_VideoItem.Text)
    End Sub

    Private Sub OnVideoMenuItem5(ByVal sender As Object, ByVal e As EventArgs) Handles FortySecondMenuItem.Click
        Dim _VideoItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        PlayVideo(_VideoItem.Text)
    End Sub

    Private Sub OnVideoMenuItem6(ByVal sender As Object, ByVal e As EventArgs) Handles GeneralSettingsMenuItem.Click
        Dim _VideoItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        PlayVideo(_VideoItem.Text)
    End Sub

    Private Sub OnVideoMenuItem7(ByVal sender As Object, ByVal e As EventArgs) Handles CreateSubjectsMenuItem.Click
        Dim _VideoItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        PlayVideo(_VideoItem.Text)
    End Sub

    Private Sub OnVideoMenuItem8(ByVal sender As Object, ByVal e As EventArgs) Handles CreateTermsMenuItem.Click
        Dim _VideoItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        PlayVideo(_VideoItem.Text)
    End Sub

    Private Sub OnVideoMenuItem9(ByVal sender As Object, ByVal e As EventArgs) Handles CreateSchoolUnitsMenuItem.Click
        Dim _VideoItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        PlayVideo(_VideoItem.Text)
    End Sub

    Private Sub OnVideoMenuItem10(ByVal sender As Object, ByVal e As EventArgs) Handles CreateUnitTypeMenuItem.Click
        Dim _VideoItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        PlayVideo(_VideoItem.Text)
    End Sub

    Private Sub OnVideoMenuItem11(ByVal sender As Object, ByVal e As EventArgs) Handles CreateLevelsMenuItem.Click
        Dim _VideoItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        PlayVideo(_VideoItem.Text)
    End Sub

    Private Sub OnVideoMenuItem12(ByVal sender As Object, ByVal e As EventArgs) Handles CreateGradesMenuItem.Click
        Dim _VideoItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        PlayVideo(_VideoItem.Text)
    End Sub

    Private Sub OnVideoMenuItem13(ByVal sender As Object, ByVal e As EventArgs) Handles CreateStudentSubjectsMenuItem.Click
        Dim _VideoItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        PlayVideo(_VideoItem.Text)
    End Sub

    Private Sub OnVideoMenuItem14(ByVal sender As Object, ByVal e As EventArgs) Handles ThirtySeventhMenuItem.Click
        Dim _VideoItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        PlayVideo(_VideoItem.Text)
    End Sub

    Private Sub OnVideoMenuItem15(ByVal sender As Object, ByVal e As EventArgs) Handles OptionsMenuItem.Click
        Dim _VideoItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        PlayVideo(_VideoItem.Text)
    End Sub

    Private Sub OnVideoMenuItem16(ByVal sender As Object, ByVal e As EventArgs) Handles ImportMenuItem2.Click
        Dim _VideoItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        PlayVideo(_VideoItem.Text)
    End Sub

    Private Sub OnVideoMenuItem17(ByVal sender As Object, ByVal e As EventArgs) Handles EndSessionMenuItem.Click
        Dim _VideoItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        PlayVideo(_VideoItem.Text)
    End Sub

    Private Sub OnVideoMenuItem18(ByVal sender As Object, ByVal e As EventArgs) Handles ForceGraduationMenuItem.Click
        Dim _VideoItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        PlayVideo(_VideoItem.Text)
    End Sub

    Private Sub OnVideoMenuItem19(ByVal sender As Object, ByVal e As EventArgs) Handles RecordScoreMenuItem.Click
        Dim _VideoItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        PlayVideo(_VideoItem.Text)
    End Sub

    Private Sub OnVideoMenuItem20(ByVal sender As Object, ByVal e As EventArgs) Handles CreateUserMenuItem.Click
        Dim _VideoItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        PlayVideo(_VideoItem.Text)
    End Sub

    Private Sub OnVideoMenuItem21(ByVal sender As Object, ByVal e As EventArgs) Handles BackupMenuItem.Click
        Dim _VideoItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        PlayVideo(_VideoItem.Text)
    End Sub

    Private Sub OnVideoMenuItem22(ByVal sender As Object, ByVal e As EventArgs) Handles RestoreMenuItem.Click
        Dim _VideoItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        PlayVideo(_VideoItem.Text)
    End Sub

#End Region

End Class
