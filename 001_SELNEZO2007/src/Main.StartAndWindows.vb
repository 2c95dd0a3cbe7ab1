Imports System.IO
Imports System.Data.SqlClient

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set when the data set schema cannot be loaded and the program is closing; the child forms
    ''' then close without their unsaved-changes prompts.
    ''' </summary>
    Public Property Fatal() As Boolean
        Get
            Return _fatalError
        End Get
        Set(ByVal value As Boolean)
            _fatalError = value
        End Set
    End Property

    ''' <summary>
    ''' Called from Catch blocks: appends the exception being handled (the Err object holds it while
    ''' a Catch block runs), with the time and the user, to Dump.log in the program folder. A dump
    ''' that cannot be written is left out, so the caller's own error handling goes on.
    ''' </summary>
    Public Sub CreateDump()
        Try
            File.AppendAllText(Path.Combine(Application.StartupPath, "Dump.log"), _
                Now & " " & _currentKey & Environment.NewLine & Convert.ToString(Err.GetException()) & Environment.NewLine & Environment.NewLine)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The message box under the name Main's commands use: text, style 0-3, and optionally the
    ''' x position and whether to ask Yes or No.
    ''' </summary>
    Public Sub AddLog(ByVal Text As String, ByVal Style As Integer, Optional ByVal XPos As Integer = 0, Optional ByVal WantResult As Boolean = False)
        MessageDialogs.ShowMsgBox(Text, Style, XPos, WantResult)
    End Sub

    ''' <summary>
    ''' The program's strings by number; their text is not in this repository (see StringTable).
    ''' </summary>
    Public Function GetXMLValue(ByVal Id As Integer) As String
        Return StringTable.GetString(Id)
    End Function

    ''' <summary>
    ''' Enables End Session when the current term (row 7 of ViableStep) is the last term, End Term
    ''' when it is another one, and neither when no term is current, as SynchronizeRecordNumbers
    ''' does after a change of term.
    ''' </summary>
    Public Sub SetSessionButtons()
        Dim ds As New BackupDataSet(GetFilePath)
        Dim max As Integer = 0
        Dim Current As String = String.Empty
        Try
            Dim da As New SqlDataAdapter("SELECT * FROM ViableStep", CStr(ConnectionSource))
            da.Fill(ds.Tables("ViableStep"))
            da.SelectCommand.CommandText = "SELECT * FROM Step"
            da.Fill(ds.Tables("Step"))
            For Each dr As DataRow In ds.Tables("Step").Rows
                If dr.Item("StepID") > max Then max = dr.Item("StepID")
            Next
            Current = Convert.ToString(ds.Tables("ViableStep").Rows(7).Item("DEFTestID"))
        Catch
            ' No database open: no term is current.
        End Try
        Me.CloseAndEndSessionMenuItem.Enabled = Current <> String.Empty AndAlso Current = ds.CheckSchedule("Step", "StepID", "TestID", max).Label
        Me.SynchronizeRecordNumbersMenuItem.Enabled = Current <> String.Empty AndAlso Not Me.CloseAndEndSessionMenuItem.Enabled
    End Sub

    ''' <summary>
    ''' The start: the trial and licence check (RegisterApp), once the window is up, so that the
    ''' program can end from it. An evaluation copy or a registered one runs, and a registered one
    ''' needs the registration items no more; anything else (an expired evaluation, a declined
    ''' agreement, an unregistered copy) ends the program.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.BeginInvoke(New MethodInvoker(AddressOf CheckRegistration))
    End Sub

    Private Sub CheckRegistration()
        Dim Result As String = RegisterApp()
        If Result = My.Resources.Language.APPLICATION_REGISTERED Then
            RegistrationMenuItem.Enabled = False
            LicenseMenuItem.Enabled = False
        ElseIf Result <> My.Resources.Language.EVALUATION_COPY Then
            If Result <> My.Resources.Language.LICENSE_NOT_ACCEPTED Then MessageDialogs.DisplayError(Result, MessageDialogs.ErrorTypes.Stop)
            If Not Me.IsDisposed Then Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The window does not close while an action is running: as the other forms do, the action is
    ''' asked to stop instead.
    ''' </summary>
    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If CheckState() Then
            e.Cancel = True
            StopLoop = True
        End If
    End Sub

    ''' <summary>
    ''' Fills every table of the data set from the database table of the same name.
    ''' </summary>
    Public Sub FillAllTables(ByVal Data As DataSet)
        Dim Adapter As New SqlDataAdapter(String.Empty, CStr(ConnectionSource))
        For Each Table As DataTable In Data.Tables
            Adapter.SelectCommand.CommandText = "SELECT * FROM [" & Table.TableName.Replace("]", "]]") & "]"
            Adapter.Fill(Table)
        Next
    End Sub

    ''' <summary>
    ''' Deletes every row of each database table that the data set has a table for, before a
    ''' restore writes the dump's rows in, inside the restore's Transaction, so that a failed restore
    ''' rolls the deletes back. The emptied tables are left in the data set.
    ''' </summary>
    Public Sub ClearTable(ByVal Data As DataSet, ByVal Transaction As SqlTransaction)
        Dim Adapter As New SqlDataAdapter(String.Empty, Transaction.Connection)
        Adapter.SelectCommand.Transaction = Transaction
        For Each Table As DataTable In Data.Tables
            Adapter.SelectCommand.CommandText = "SELECT * FROM [" & Table.TableName.Replace("]", "]]") & "]"
            Adapter.Fill(Table)
            GetAdaptorCommands(Adapter)
            Adapter.DeleteCommand.Transaction = Transaction
            For Each Row As DataRow In Table.Rows
                Row.Delete()
            Next
            Adapter.Update(Table)
        Next
    End Sub

    ''' <summary>
    ''' The reverse of SavePicturetoDB once a restore has written the rows through Adapter: each
    ''' picture held in the blueprint table is written back to the file its info row names, the two
    ''' rows matched by description. A picture that cannot be written is passed over.
    ''' </summary>
    Public Sub CreatePictures(ByVal Adapter As SqlDataAdapter, ByVal Data As SchemaLoadedDataSet)
        Dim Index As Long
        For Each Info As DataRow In Data.Tables(My.Resources.Language.INFO_TABLE_NAME).Rows
            Try
                Index = Data.FindRowByColumn(My.Resources.Language.BLUEPRINT_TABLE_NAME, My.Resources.Language.BLUEPRINT_DESCRIPTION_COLUMN_NAME, _
                    My.Resources.Language.BLUEPRINT_DESCRIPTION_COLUMN_NAME, CStr(Info(My.Resources.Language.BLUEPRINT_DESCRIPTION_COLUMN_NAME))).Ticks
                File.WriteAllBytes(CStr(Info(My.Resources.Language.FILE_PATH_COLUMN_NAME)), _
                    CType(Data.Tables(My.Resources.Language.BLUEPRINT_TABLE_NAME).Rows(CInt(Index))(My.Resources.Language.FILE_PATH_COLUMN_NAME), Byte()))
            Catch
            End Try
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' The total mark of a student in a subject, blended as Score_Input does: the score keeps
    ''' (100 - Weight)% and the Mark stored for the student and subject adds the subject's Weight%.
    ''' Score 60, Mark 80 and Weight 25 give 45 + 20 = 65. With no stored row the score
    ''' stands alone.
    ''' </summary>
    Public Function Calc_Mark(ByVal Student_ID As String, ByVal Subject_ID As String, ByVal Enrolled_ID As String, ByVal Score_Type As String, ByVal Score As Single) As Integer
        Dim Adapter As New SqlDataAdapter("SELECT Subject.Weight, Student_Subject.Mark FROM Student_Subject INNER JOIN Subject ON Subject.ID = Student_Subject.Subject_ID WHERE Student_Subject.Student_ID = @StudentID AND Student_Subject.Subject_ID = @SubjectID", CStr(ConnectionSource))
        Dim Marks As New DataTable
        Adapter.SelectCommand.Parameters.AddWithValue("@StudentID", Student_ID)
        Adapter.SelectCommand.Parameters.AddWithValue("@SubjectID", Subject_ID)
        Adapter.Fill(Marks)
        If Marks.Rows.Count = 0 Then Return CInt(Score)
        Return CInt(Score * (100 - Marks.Rows(0)("Weight")) / 100 + Marks.Rows(0)("Mark") * Marks.Rows(0)("Weight") / 100)
    End Function

    ''' <summary>
    ''' Opens the form that activates and deactivates records (Activate_Items) as a child window;
    ''' Student_Subjects calls it from its make-inactive link.
    ''' </summary>
    Public Sub MakeInactiveToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MakeInactiveMenuItem.Click, ManageItemStatusToolStripMenuItem.Click
        If CheckState() Then Return

        Try
            My.Forms.Activate_Items.MdiParent = Me
            My.Forms.Activate_Items.Show()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The action menu that Main.vb declares and InitializeComponent does not build: the declared
    ''' items whose names name a form or a handler of Main, captioned from their names. The role
    ''' structure form and Main's maintenance commands, which no declared item names, follow,
    ''' captioned from the form or handler they run.
    ''' </summary>
    Private Sub CreateActionMenu()
        ActionToolStripMenuItem = New ToolStripMenuItem("Action")
        StudentManagerToolStripMenuItem = New ToolStripMenuItem("Student Manager")
        CreateStudentSubjectsToolStripMenuItem = New ToolStripMenuItem("Create Student Subjects")
        SubjectManagerToolStripMenuItem = New ToolStripMenuItem("Subject Manager")
        GradesToolStripMenuItem = New ToolStripMenuItem("Grades")
        GPAClassesToolStripMenuItem = New ToolStripMenuItem("GPA Classes")
        LevelsToolStripMenuItem = New ToolStripMenuItem("Levels")
        SchoolUnitManagerToolStripMenuItem = New ToolStripMenuItem("School Unit Manager")
        ManageUnitTypesToolStripMenuItem = New ToolStripMenuItem("Manage Unit Types")
        TermManagementToolStripMenuItem = New ToolStripMenuItem("Term Management")
        ManageItemStatusToolStripMenuItem = New ToolStripMenuItem("Manage Item Status")
        RecordScoreToolStripMenuItem = New ToolStripMenuItem("Record Score")
        UserManagerToolStripMenuItem = New ToolStripMenuItem("User Manager")
        SecurityToolStripMenuItem = New ToolStripMenuItem("Security")
        GeneralSettingsToolStripMenuItem = New ToolStripMenuItem("General Settings")
        ReportsToolStripMenuItem = New ToolStripMenuItem("Reports")
        StudentTestResultsToolStripMenuItem = New ToolStripMenuItem("Student Test Results")
        StudentExamResultsToolStripMenuItem = New ToolStripMenuItem("Student Exam Results")
        Mnu_Combined_Result = New ToolStripMenuItem("Combined Result")
        ReportBuliderToolStripMenuItem = New ToolStripMenuItem("Report Builder")
        IndividualToolStripMenuItem = New ToolStripMenuItem("Individual")
        AllToolStripMenuItem = New ToolStripMenuItem("All")
        SelectedToolStripMenuItem = New ToolStripMenuItem("Selected")
        ImportToolStripMenuItem = New ToolStripMenuItem("Import")
        ExportDataToolStripMenuItem = New ToolStripMenuItem("Export Data")
        ArchiveMenuItem = New ToolStripMenuItem("Archive")
        CreateArchiveToolStripMenuItem = New ToolStripMenuItem("Create Archive")
        LoadArchiveToolStripMenuItem = New ToolStripMenuItem("Load Archive")
        Mnu_Properties = New ToolStripMenuItem("Properties")

        ReportsToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {StudentTestResultsToolStripMenuItem, StudentExamResultsToolStripMenuItem, Mnu_Combined_Result, ReportBuliderToolStripMenuItem, New ToolStripSeparator, IndividualToolStripMenuItem, AllToolStripMenuItem, SelectedToolStripMenuItem})
        ArchiveMenuItem.DropDownItems.AddRange(New ToolStripItem() {CreateArchiveToolStripMenuItem, LoadArchiveToolStripMenuItem})
        ActionToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {StudentManagerToolStripMenuItem, CreateStudentSubjectsToolStripMenuItem, SubjectManagerToolStripMenuItem, _
            GradesToolStripMenuItem, GPAClassesToolStripMenuItem, LevelsToolStripMenuItem, SchoolUnitManagerToolStripMenuItem, ManageUnitTypesToolStripMenuItem, _
            TermManagementToolStripMenuItem, New ToolStripMenuItem("Structure Editor", Nothing, AddressOf OpenStructureEditor), ManageItemStatusToolStripMenuItem, _
            RecordScoreToolStripMenuItem, UserManagerToolStripMenuItem, SecurityToolStripMenuItem, GeneralSettingsToolStripMenuItem, New ToolStripSeparator, _
            ReportsToolStripMenuItem, ImportToolStripMenuItem, ExportDataToolStripMenuItem, ArchiveMenuItem, Mnu_Properties, New ToolStripSeparator, _
            New ToolStripMenuItem("Clear Table Rows", Nothing, AddressOf ClearTableRows), _
            New ToolStripMenuItem("Delete Data Directory", Nothing, AddressOf DeleteDataDirectory), _
            New ToolStripMenuItem("Create Restore", Nothing, AddressOf OpenCreateRestore), _
            New ToolStripMenuItem("Admin Tools", Nothing, AddressOf ShowAdminDialog), _
            New ToolStripMenuItem("Maintain Data", Nothing, AddressOf OpenMaintainData), _
            New ToolStripMenuItem("Report Options", Nothing, AddressOf OpenReportOptions), _
            New ToolStripMenuItem("Course Std", Nothing, AddressOf OpenCourseStd), _
            New ToolStripMenuItem("Start Dialog", Nothing, AddressOf HandleStartClick), _
            New ToolStripMenuItem("First View", Nothing, AddressOf HandleOpenFirstViewClick), _
            New ToolStripMenuItem("Second View", Nothing, AddressOf HandleOpenSecondViewClick)})
        MainMenuStrip.Items.Insert(MainMenuStrip.Items.IndexOf(ViewMenuItem) + 1, ActionToolStripMenuItem)
    End Sub

    ''' <summary>
    ''' Opens the action menu's form windows inside the main window, each the form's default
    ''' instance (the forms read one another's default instances), as the other openers do. A form
    ''' that cannot be made (its tables come with an open database) stops the command with its
    ''' exception, as in OpenTestResults.
    ''' </summary>
    Private Sub OpenChildWindow(ByVal sender As Object, ByVal e As EventArgs) Handles StudentManagerToolStripMenuItem.Click, _
        CreateStudentSubjectsToolStripMenuItem.Click, SubjectManagerToolStripMenuItem.Click, GradesToolStripMenuItem.Click, GPAClassesToolStripMenuItem.Click, _
        LevelsToolStripMenuItem.Click, SchoolUnitManagerToolStripMenuItem.Click, TermManagementToolStripMenuItem.Click, RecordScoreToolStripMenuItem.Click, _
        UserManagerToolStripMenuItem.Click, GeneralSettingsToolStripMenuItem.Click, ImportToolStripMenuItem.Click, ExportDataToolStripMenuItem.Click
        If CheckState() Then Return

        Dim Child As Form
        If sender Is StudentManagerToolStripMenuItem Then
            Child = My.Forms.Student_Manager
        ElseIf sender Is CreateStudentSubjectsToolStripMenuItem Then
            Child = My.Forms.Student_Subjects
        ElseIf sender Is SubjectManagerToolStripMenuItem Then
            Child = My.Forms.Subject_Manager
        ElseIf sender Is GradesToolStripMenuItem Then
            Child = My.Forms.Grades
        ElseIf sender Is GPAClassesToolStripMenuItem Then
            Child = My.Forms.GPA_Class
        ElseIf sender Is LevelsToolStripMenuItem Then
            Child = My.Forms.School_Levels
        ElseIf sender Is SchoolUnitManagerToolStripMenuItem Then
            Child = My.Forms.School_Unit_Manager
        ElseIf sender Is TermManagementToolStripMenuItem Then
            Child = My.Forms.Term_Manager
        ElseIf sender Is RecordScoreToolStripMenuItem Then
            Child = My.Forms.Score_Input
        ElseIf sender Is UserManagerToolStripMenuItem Then
            Child = My.Forms.User_Manager
        ElseIf sender Is GeneralSettingsToolStripMenuItem Then
            Child = My.Forms.New_Info
        ElseIf sender Is ImportToolStripMenuItem Then
            Child = My.Forms.Import_Manager
        Else
            Child = My.Forms.Export_Manager
        End If
        ShowChildWindow(Child)
    End Sub

    Private Sub OpenStructureEditor(ByVal sender As Object, ByVal e As EventArgs)
        If CheckState() Then Return
        ShowChildWindow(My.Forms.Structure_Editor)
    End Sub

    ''' <summary>
    ''' The log of this database, or (from the archived-log item) a log file the viewer asks for.
    ''' </summary>
    Private Sub OpenLogViewer(ByVal sender As Object, ByVal e As EventArgs) Handles ViewLogMenuItem.Click, OpenLogFileMenuItem.Click
        If CheckState() Then Return
        If sender Is OpenLogFileMenuItem Then My.Forms.LogViewer.Mode = xxstring.str004
        ShowChildWindow(My.Forms.LogViewer)
    End Sub

    Private Sub ShowChildWindow(ByVal Child As Form)
        Try
            Child.MdiParent = Me
            Child.Show()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Shows the dialogs of the action and help menus, each the form's default instance, disposed
    ''' when it closes so that the next one starts afresh.
    ''' </summary>
    Private Sub OpenDialogWindow(ByVal sender As Object, ByVal e As EventArgs) Handles ManageUnitTypesToolStripMenuItem.Click, _
        SecurityToolStripMenuItem.Click, CreateArchiveToolStripMenuItem.Click, IndividualToolStripMenuItem.Click, SelectedToolStripMenuItem.Click, AboutMenuItem.Click
        If CheckState() Then Return

        Dim Dialog As Form
        If sender Is ManageUnitTypesToolStripMenuItem Then
            Dialog = My.Forms.Unit_Type_Manager
        ElseIf sender Is SecurityToolStripMenuItem Then
            Dialog = My.Forms.Security
        ElseIf sender Is CreateArchiveToolStripMenuItem Then
            Dialog = My.Forms.Archive
        ElseIf sender Is IndividualToolStripMenuItem Then
            Dialog = My.Forms.Individual_transcript
        ElseIf sender Is SelectedToolStripMenuItem Then
            Dialog = My.Forms.Selective_Transcript
        Else
            Dialog = My.Forms.SELNEZOAbout
        End If
        Try
            Dialog.ShowDialog()
        Catch
        End Try
        Dialog.Dispose()
    End Sub

End Class
