''' <summary>
''' Lets a user list, add, edit, delete and bulk-insert the subject rows of one student, whose ID
''' and department are read from the Student form. On load, adapters sharing one connection fill the
''' Student_Subject, Subject and Term tables of a shared BackupDataSet; detail controls and a
''' navigator are then bound to the Student_Subject binding source. On activation the adapter,
''' dataset and binding source are handed to Main. The Edit button also serves as Save, and its
''' "Save" caption marks an open add or edit, which the closing handler checks. Saves stamp each row
''' through RowUpdating, write through SSAdapter, then clear and refill the table so it matches the
''' database.
''' </summary>
Public Class Student_Subjects
    '************************************************
    '************************************************
    '* Load - Close - Activated - Disposing
    '*
    '* Subs: Activated, Close, Closed, Handles Form_Load
    '************************************************
    '************************************************
    Dim SS_SQLConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(Main.ConnectionSource)
    Private WithEvents SSAdapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter("select * from Student_Subject where Student_ID = @Student_ID", SS_SQLConnection)
    Dim GS_SSAdapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter("Select * from Subject", SS_SQLConnection)
    Dim GS_SStAdapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter("Select * from Term", SS_SQLConnection)
    ''' <summary>
    ''' Shared by every method here; it holds the Student_Subject, Subject, Term, Offering and
    ''' Grading_Scale tables that the handlers fill and read.
    ''' </summary>
    Dim GS_DS As New BackupDataSet(Main.GetFilePath)

    ''' <summary>
    ''' Its current row drives the bound detail controls and the navigator, and it is the row that
    ''' Main.InsertIntoBind writes to during saves.
    ''' </summary>
    Dim GS_BS As New BindingSource(GS_DS, "Student_Subject")
    ''' <summary>
    ''' Supplies the combo's drop-down list from the Subject table, separate from GS_BS so moving
    ''' through the list does not move the student's current row.
    ''' </summary>
    Dim GS_CMBBS As New BindingSource(GS_DS, "Subject")

    Dim GS_BNDNAV As New BindingNavigator(GS_BS)

    ''' <summary>
    ''' Runs each time the form becomes active, so Main's shared commands, such as making a subject
    ''' inactive, work on this form's adapter, data and current row.
    ''' </summary>
    Private Sub Student_Subjects_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Main.MakeInactiveMenuItem.Enabled = True
        Main.GetChildAdapter = SSAdapter
        Main.GetChildDataSet = GS_DS
        Main.GetChildBind = GS_BS
    End Sub
    ''' <summary>
    ''' Disposes the form once it has closed, so a later open builds fresh adapters, dataset and
    ''' bindings.
    ''' </summary>
    Private Sub Student_Subjects_Closed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub Student_Subjects_Closing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When Main reports a fatal state, all closing checks are skipped and the form closes
        ' unconditionally.
        If Main.Fatal = True Then
            Exit Sub
        End If
        Dim DrCount As Long
        Dim StudentSubjectCount As Long
        Dim MyDialogResult As New DialogResult
        MyDialogResult = DialogResult.No
        ' A "Save" caption means an add or edit is still open; answering No cancels the close,
        ' while Yes lets the remaining checks run.
        If Me.EditButton.Text = "Save" Then
            Dialogs.StandardMessage("Trying to close a form without saving ?!?!" & Chr(13) & Chr(10) & " Are you sure you want to lose your work ?", 3, 0, True, MyDialogResult)
            If MyDialogResult = DialogResult.No Then
                e.Cancel = True
            End If
        End If
        Dim GS_TERM As Object
        ' Reads the Label of a Term lookup keyed on the term name selected in the Student form;
        ' the same lookup is repeated inside the loop below.
        GS_TERM = GS_DS.Find("Term", "Term_Name", "Term_ID", Student.CMB_Term.Text).Label
        ' If CheckLoad returns True, the close is cancelled with a message and the missing-subject
        ' scan below does not run.
        If Main.CheckLoad(Me.StudentIdBox.Text, GetTerm, Student.CMB_Department.Text, GS_TERM) = True Then
            Dialogs.StandardMessage("Additions can only be made in the current session." & Chr(13) & Chr(10) & "Changing to Active Session.", 3, 0, False, DialogResult.OK)
            e.Cancel = True
            Exit Sub
        End If
        ' Scans Subject rows that are compulsory-active, in the active term, in the student's
        ' department and offered in the selected term. The first such subject with no
        ' Student_Subject row triggers a warning and ends the scan. Example: if subjects A and B
        ' match and the student has only A, A jumps to GTSS and B raises the warning. The warning
        ' does not cancel the close.
        Do While DrCount < Me.GS_DS.Tables("Subject").Rows.Count
            Try
                ' VB's And evaluates all four comparisons, so a null column in any of them throws.
                ' The empty Catch then skips that subject and moves to the next.
                If Me.GS_DS.Tables("Subject").Rows(DrCount)("Compulsory_status") = "Active" And Me.GS_DS.Tables("Subject").Rows(DrCount)("Term_ID") = GetTerm() And Me.GS_DS.Tables("Subject").Rows(DrCount)("Department_Name") = Student.CMB_Department.Text And Me.GS_DS.Tables("Subject").Rows(DrCount)("Offered_Term_ID") = Me.GS_DS.Find("Term", "Term_Name", "Term_ID", Student.CMB_Term.Text).Label Then
                    StudentSubjectCount = 0
                    Do While StudentSubjectCount < Me.GS_DS.Tables("Student_Subject").Rows.Count
                        If Me.GS_DS.Tables("Student_Subject").Rows(StudentSubjectCount)("Subject_ID") = Me.GS_DS.Tables("Subject").Rows(DrCount)("Subject_ID") Then
                            ' The student already has this subject, so the warning is bypassed and
                            ' the scan continues with the next subject.
                            GoTo GTSS
                        End If
                        StudentSubjectCount = StudentSubjectCount + 1
                    Loop
                    Dialogs.StandardMessage("!!! WARNING !!!" & Chr(13) & Chr(10) & "Student Subject selection underway." & Chr(13) & Chr(10) & "Please delete or update invalid subject.", 2, 0, False, DialogResult.OK)
                    Exit Do
                End If
            Catch
            End Try
GTSS:       DrCount = DrCount + 1
        Loop
    End Sub

    ''' <summary>
    ''' Builds its own connection, adapter and dataset on every call, so the result reflects the
    ''' database at call time and not what is cached in GS_DS.
    ''' </summary>
    Function GetTerm() As String
        Dim Get_Term_ID As BackupDataSet
        Dim Get_Term_ID_Adapter As SqlClient.SqlDataAdapter

        Dim GS_TERM_ID_CONNECTION As SqlClient.SqlConnection = New SqlClient.SqlConnection(Main.ConnectionSource)

        Get_Term_ID_Adapter = New SqlClient.SqlDataAdapter("Select * from Grading_Scale", GS_TERM_ID_CONNECTION)

        Get_Term_ID = New BackupDataSet(Main.GetFilePath)

        Get_Term_ID_Adapter.Fill(Get_Term_ID.Tables("Grading_Scale"))

        ' Reads Active_Term_ID from row index 7; a Grading_Scale table with fewer than eight
        ' rows, or a null value, gives an empty result. Callers treat an empty result as "no active term set".
        If Get_Term_ID.Tables("Grading_Scale").Rows.Count > 7 AndAlso Not IsDBNull(Get_Term_ID.Tables("Grading_Scale").Rows(7)("Active_Term_ID")) Then
            GetTerm = Get_Term_ID.Tables("Grading_Scale").Rows(7)("Active_Term_ID")
        Else
            GetTerm = String.Empty
        End If
    End Function

    ''' <summary>
    ''' Loaded in Load from Main.GetPermissions; the button and link handlers read its flags before
    ''' they change any data.
    ''' </summary>
    Dim GS_MP As New Main.UserPermissions
    Dim SS_Parameter As New SqlClient.SqlParameter
    Private Sub Student_Subjects_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GS_MP = Main.GetPermissions

        '' Filling Of the Student_Subject Table
        SSAdapter.SelectCommand.Parameters.AddWithValue("@Student_ID", Student.txt_Student_ID.Text)
        ' Main receives the adapter before the first fill; the later Update calls in Delete, Edit
        ' and auto-insert all go through this same adapter.
        Main.GetAdaptorCommands(SSAdapter)
        SSAdapter.Fill(GS_DS.Tables("Student_Subject"))
        '' Filling of the Subject Table

        GS_SSAdapter.Fill(GS_DS.Tables("Subject"))
        ' The Term table is needed by the closing check, the auto-insert filter and
        ' Find_Subject_Name, which all look up terms by name or ID.
        GS_SStAdapter.Fill(GS_DS.Tables("Term"))

        '' Databindings

        Me.SubjectIdBox.DataBindings.Add("Text", Me.GS_BS, "Subject_ID")
        Me.StudentIdBox.DataBindings.Add("Text", Me.GS_BS, "Student_ID")
        Me.ScoreBox.DataBindings.Add("Text", Me.GS_BS, "Score")
        Me.TermScoreBox.DataBindings.Add("Text", Me.GS_BS, "Total_Score")
        Me.SubjectYearBox.DataBindings.Add("Text", Me.GS_BS, "Subject_Year")
        Me.CompulsoryStatusBox.DataBindings.Add("Text", Me.GS_BS, "Compulsory_status")
        ' PassStatusBox shows the row's Active column, which the Edit save path compares against
        ' "Active" to decide whether a course was already studied.
        Me.PassStatusBox.DataBindings.Add("Text", Me.GS_BS, "Active")
        ' The combo's Text is bound to the current Student_Subject row, while its list comes from
        ' the Subject table, so a picked name becomes the row's Subject_Name.
        With Me.SubjectNameCombo
            .DataBindings.Add("Text", Me.GS_BS, "Subject_Name")
            .DataSource = Me.GS_CMBBS
            .DisplayMember = "Subject_Name"
        End With
        Try
            ' An empty Student_Subject table or a null name throws here; the empty Catch leaves
            ' the combo text unchanged.
            Me.SubjectNameCombo.Text = GS_DS.Tables("Student_Subject").Rows(GS_BS.Position)("Subject_Name")
        Catch
        End Try

        '' BindingNavigator Properties
        With Me.GS_BNDNAV ' Disabling unwanted functions
            ' Hiding the navigator's add and delete buttons means rows can only be added or
            ' removed through AddButton and DeleteButton, which apply the permission and score
            ' checks.
            .AddNewItem.Visible = False
            .DeleteItem.Visible = False
            .Dock = DockStyle.Top
        End With

        ' The navigator is created in code, so it only appears once added to the form's controls
        ' here.
        Me.Controls.Add(Me.GS_BNDNAV)

    End Sub
    '************************************************
    '************************************************
    '* Database Access
    '*
    '* Functions: Find_Subject_Name()
    '* Subs: onRowUpdating()
    '************************************************
    '************************************************
    Private Function Find_Subject_Name(ByVal Subject_ID) As String

        ' Despite its name, the result is a term name: the subject's Offered_Term_ID is found
        ' first, then that ID is looked up in Term. Any failed lookup yields an empty string.
        Dim GS_SUBJECTNAME As String = String.Empty
        Dim GS_SUBJECTID As String = String.Empty

        Try
            GS_SUBJECTID = Me.GS_DS.Find("Subject", "Subject_ID", "Offered_Term_ID", Subject_ID).Label
            GS_SUBJECTNAME = Me.GS_DS.Find("Term", "Term_ID", "Term_Name", GS_SUBJECTID).Label
        Catch Err As Exception
            GS_SUBJECTNAME = String.Empty
        End Try
        Return GS_SUBJECTNAME
    End Function

    ''' <summary>
    ''' Runs before each insert, update or delete command that SSAdapter sends, letting
    ''' Main.TimeStamp act on the row and event arguments.
    ''' </summary>
    Private Sub onRowUpdating(ByVal sender As Object, ByVal e As System.Data.SqlClient.SqlRowUpdatingEventArgs) Handles SSAdapter.RowUpdating
        Main.TimeStamp(e.Row.ToString, e.Row, e)
    End Sub

    '************************************************
    '************************************************
    '* Buttons
    '*
    '* Subs: Header_Button_Add_Subject Delete Edit
    '************************************************
    '************************************************
    Private Sub Header_Button_Add_Subject(ByVal sender As Object, ByVal e As EventArgs) Handles AddButton.Click
        ' Adding is gated by the CanZoom flag and then by GetTerm: with no active term in
        ' Grading_Scale, no row is created.
        If GS_MP.CanZoom = False Then
            Dialogs.StandardMessage("Sorry, you dont have access." _
                            , 0, 0, False, DialogResult.OK)
            Exit Sub
        End If

        If Me.GetTerm() = String.Empty Then
            Dialogs.StandardMessage("No Active Term found." & Chr(13) & Chr(10) & "Active Term must be set." _
                , 3, 0, False, DialogResult.OK)
            Exit Sub
        End If

        ' AddNew creates a pending row that the bound boxes now edit. The Student ID is filled
        ' from the Student form and the caption becomes "Save", so the next Edit click runs the
        ' save path. The navigator is disabled so the position cannot leave the new row.
        Me.GS_BS.AddNew()
        Me.StudentIdBox.Text = Student.txt_Student_ID.Text
        Me.EditButton.Text = "Save"
        Me.DeleteButton.Enabled = False
        Me.AddButton.Enabled = False
        Me.SubjectNameCombo.Enabled = True
        Me.SubjectIdBox.Enabled = True
        Me.DetailsPanel.Enabled = True

        Me.GS_BNDNAV.Enabled = False
        Me.InactiveLink.Enabled = False
        Me.AutoInsertLink.Enabled = False
    End Sub

    Private Sub Header_Button_Delete_Subject(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteButton.Click
        ' A user with CanGroup may delete outright. Otherwise CanRefresh is required, and
        ' Main.CheckInSession must also return True for the current row.
        If GS_MP.CanGroup = False Then
            If GS_MP.CanRefresh = False Then
                Dialogs.StandardMessage("Sorry, you dont have access." _
                               , 0, 0, False, DialogResult.OK)
                Exit Sub
            Else
                If Main.CheckInSession(Me.GS_BS, Me.GS_DS, "Student_Subject") = False Then
                    Dialogs.StandardMessage("Sorry, you dont have access." _
                                   , 0, 0, False, DialogResult.OK)
                    Exit Sub
                End If
            End If
        End If

        ' A value in either score box blocks deletion; both must be empty to continue.
        If Me.ScoreBox.Text <> String.Empty Or Me.TermScoreBox.Text <> String.Empty Then
            Dialogs.StandardMessage("Scored subjects can not be deleted." _
             , 2, 0, False, DialogResult.OK)
            Exit Sub
        End If

        Dim MyDialogResult As New DialogResult

        ' Confirmation is asked only when the binding source has rows; with none, the final Else
        ' shows a message instead.
        If Me.GS_BS.Count <> 0 Then
            MyDialogResult = DialogResult.No
            Dialogs.StandardMessage("Are you sure you want to DELETE your current Subject selection ?" _
                            , 3, 0, True, MyDialogResult)

            If MyDialogResult = Windows.Forms.DialogResult.No Then
                Exit Sub
            Else
                ' The row view is captured before removal, because after RemoveCurrent the binding
                ' source's Current points elsewhere and the deleted row could not be restored.
                Dim DelRow As DataRowView = CType(GS_BS.Current, DataRowView)
                Try
                    ' RemoveCurrent marks the row deleted and Update sends the delete. If either
                    ' fails, RejectChanges brings the row back so the table still matches the
                    ' database.
                    GS_BS.RemoveCurrent()
                    SSAdapter.Update(GS_DS.Tables("Student_Subject"))
                Catch
                    ' If get an error.... do custom.
                    DelRow.Row.RejectChanges()
                    Dialogs.StandardMessage("The selected record could not be deleted.", 3, 0, False, DialogResult.OK)
                End Try
            End If
        Else
            Dialogs.StandardMessage("There are no required Subjects in the underlying table." _
            , 3, 0, False, DialogResult.OK)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Works in two phases keyed on the caption: "Edit" checks access and opens the controls, and
    ''' the following click (caption "Save") validates, fills derived columns and writes the row.
    ''' </summary>
    Private Sub Header_Button_Edit_Subject(ByVal sender As Object, ByVal e As EventArgs) Handles EditButton.Click

        '****************************************************
        Dim StudentSubjectNumber As Integer
        Dim OffYear As Integer
        Dim SYear As Integer
        Dim GS_OffAdapter As SqlClient.SqlDataAdapter
        '****************************************************
        If Me.EditButton.Text = "Edit" Then
            ' Same access pattern as delete: CanSort grants editing, and otherwise CanEdit plus a
            ' True result from Main.CheckInSession is required.
            If GS_MP.CanSort = False Then
                If GS_MP.CanEdit = False Then
                    Dialogs.StandardMessage("Sorry, you dont have access." _
                               , 0, 0, False, DialogResult.OK)
                    Exit Sub
                Else
                    If Main.CheckInSession(Me.GS_BS, Me.GS_DS, "Student_Subject") = False Then
                        Dialogs.StandardMessage("Sorry, you dont have access." _
                                       , 0, 0, False, DialogResult.OK)
                        Exit Sub
                    End If
                End If
            End If

            ' In the opening phase, a row that already has a score or term score cannot be edited.
            If Me.ScoreBox.Text <> String.Empty Or Me.TermScoreBox.Text <> String.Empty Then
                Dialogs.StandardMessage("Please dont insert values in the fields:" _
                 , 2, 0, False, DialogResult.OK)
                Exit Sub
            End If

            If Me.GS_BS.Count = 0 Then
                Dialogs.StandardMessage("There are no required Subjects in the underlying table." _
                                 , 3, 0, False, DialogResult.OK)


                Exit Sub
            Else
                ' Enters edit mode; the Exit Sub after this block stops the first click there, so
                ' saving happens only on the next click.
                Me.GS_BNDNAV.Enabled = False
                Me.EditButton.Text = "Save"
                Me.DeleteButton.Enabled = False
                Me.AddButton.Enabled = False
                Me.SubjectNameCombo.Enabled = True
                Me.SubjectIdBox.Enabled = True
                Me.DetailsPanel.Enabled = True
                Me.InactiveLink.Enabled = False
                Me.AutoInsertLink.Enabled = False
            End If
            Exit Sub
        End If

        ' Save phase. A True IsRequired from Main.GetPrerequisite means the student already passed
        ' this subject; its Text is shown in the message and nothing is saved.
        Dim GS_PREREQ As Main.OptionalText = Main.GetPrerequisite(Me.SubjectIdBox.Text, Me.StudentIdBox.Text)
        If GS_PREREQ.IsRequired = True Then
            Dialogs.StandardMessage("Student_ID already studied and passed this Course on " & GS_PREREQ.Text & "!", 3, 0, False, DialogResult.OK)
            Exit Sub
        End If

        '************************************************

        ' fetch Offering
        GS_OffAdapter = New SqlClient.SqlDataAdapter("Select * from Offering", SS_SQLConnection)
        ' Offering is cleared and refetched on every save so the year lookups below use current
        ' data; Grading_Scale is filled after it without clearing.
        GS_DS.Tables("Offering").Clear()
        GS_OffAdapter.Fill(GS_DS.Tables("Offering"))

        ' first get actual values from Grading_Scale
        Dim GSadapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter("Select * from Grading_Scale", SS_SQLConnection)

        ' load actual values from GSadapter into GS_DS. 
        GSadapter.Fill(GS_DS.Tables("Grading_Scale"))

        ' Latest academic session, and current session
        ' Only current session available for changes - done below
        Try
            ' Both years come from Offering lookups whose Label is converted to Integer; a failed
            ' lookup or conversion ends the save as "not yet offered".
            SYear = GS_DS.Find("Offering", "Session_Year", "Subject_Year", Student.CMB_Department.Text).Label
            OffYear = GS_DS.Find("Offering", "Session_Year", "Subject_Year", Me.SubjectYearBox.Text).Label
        Catch
            Dialogs.StandardMessage("Subject Not yet offered.", 3, 0, False, DialogResult.OK)
            Exit Sub
        End Try
        ' Example: if the department lookup gives 2006 and the subject-year lookup gives 2007, the
        ' save stops; equal years or a larger SYear continue.
        If (SYear < OffYear) Then
            Dialogs.StandardMessage("Passed Subjects can not be changed.", 3, 0, False, DialogResult.OK)
            Exit Sub
        End If


        ' One Try covers the scan, the derived columns and the database write. Any error shows a
        ' generic message and leaves the form in edit mode with its caption still "Save".
        Try
            Dim Y As Long
            ' Looks for an existing row with the same subject ID, the same session value and the
            ' active term from Grading_Scale row 7. If that row's Active is not "Active", or
            ' reading it throws, the save stops.
            For Y = 0 To GS_DS.Tables("Student_Subject").Rows.Count - 1

                '' Finding Row to change.
                If Me.GS_DS.Tables("Student_Subject").Rows(Y)("Subject_ID") = Me.SubjectIdBox.Text And Me.GS_DS.Tables("Student_Subject").Rows(Y)("Session_Year") = Student.CMB_Department.Text And Me.GS_DS.Tables("Grading_Scale").Rows(7)("Active_Term_ID") = Me.GS_DS.Tables("Student_Subject").Rows(Y)("Term_ID") Then
                    Try
                        If Me.GS_DS.Tables("Student_Subject").Rows(Y)("Active") <> "Active" Then
                            Dialogs.StandardMessage("This course has already been studied!", 3, 0, False, DialogResult.OK)
                            Exit Sub
                        End If
                    Catch
                        Dialogs.StandardMessage("This course has already been studied!", 3, 0, False, DialogResult.OK)
                        Exit Sub
                    End Try
                End If


            Next

            ' Figure out if subject is offered. if not enter the present year the course is being entered.
            StudentSubjectNumber = GetOffered_Year(Me.StudentIdBox.Text)
            ' A non-zero result is written as "20" followed by its digits, e.g. 12 becomes "2012";
            ' zero falls back to the department text from the Student form.
            If StudentSubjectNumber <> 0 Then
                Main.InsertIntoBind(Me.GS_BS.Current, "Session_Year", "20" & CStr(StudentSubjectNumber))
            Else
                Main.InsertIntoBind(Me.GS_BS.Current, "Session_Year", Student.CMB_Department.Text)
            End If
            ' AutoFill_Score receives the term name from Find_Subject_Name, or an empty string
            ' when the lookups fail.
            Main.InsertIntoBind(Me.GS_BS.Current, "AutoFill_Score", Me.Find_Subject_Name(Me.SubjectIdBox.Text))
            ' Term_ID comes from row 7 of GS_DS's Grading_Scale, the same row GetTerm reads from
            ' the database.
            Main.InsertIntoBind(Me.GS_BS.Current, "Term_ID", Me.GS_DS.Tables("Grading_Scale").Rows(7)("Active_Term_ID"))
            Main.InsertIntoBind(Me.GS_BS.Current, "Subject_Name", Me.SubjectNameCombo.Text)

            '*******************************************************
            Me.GS_BS.EndEdit()
            ' EndEdit must come first so the bound edits reach the DataRow before Update. The
            ' clear and refill afterwards replace local rows with what the database now holds.
            Me.SSAdapter.Update(Me.GS_DS.Tables("Student_Subject"))
            Me.GS_DS.Tables("Student_Subject").Clear()
            Me.SSAdapter.Fill(Me.GS_DS.Tables("Student_Subject"))
        Catch Err As Exception

            Dialogs.StandardMessage("The following Error prevented this Record from being saved." _
                               & Environment.NewLine & "Check INPUT." _
                               , 3, 0, False, DialogResult.OK)
            Exit Sub
        End Try

        ' Disabling
        Me.EditButton.Text = "Edit"
        ' Reached only after a successful save; this restores the browse state that Add and Edit
        ' switched off.
        Me.DeleteButton.Enabled = True
        Me.AddButton.Enabled = True
        Me.SubjectNameCombo.Enabled = False
        Me.SubjectIdBox.Enabled = False
        Me.DetailsPanel.Enabled = False
        Me.GS_BNDNAV.Enabled = True
        Me.InactiveLink.Enabled = True
        Me.AutoInsertLink.Enabled = True
    End Sub

    ''' <summary>
    ''' Reads the student's rows whose Active is 'Active' and returns the first row's
    ''' Offering_Department_ID when it is non-zero. No rows, a null value or a failed conversion all
    ''' return 0.
    ''' </summary>
    Public Function GetOffered_Year(ByVal StudentID As String) As Integer

        Dim Ads As New SqlClient.SqlDataAdapter("Select * from Student_Subject Where Student_ID = @Student_ID And Active = 'Active'", SS_SQLConnection)
        Ads.SelectCommand.Parameters.AddWithValue("@Student_ID", StudentID)
        Dim Ds As New BackupDataSet(Main.GetFilePath)

        ' Filled into a fresh dataset's XDGardId table, so GS_DS and its bindings are not touched.
        Ads.Fill(Ds.Tables("XDGardId"))

        Try
            If Ds.Tables("XDGardId").Rows(0)("Offering_Department_ID") <> 0 Then
                Return Ds.Tables("XDGardId").Rows(0)("Offering_Department_ID")
            Else
                Return 0
            End If
        Catch
            Return 0
        End Try

    End Function

    Private Sub Header_Button_Close_Form(ByVal sender As Object, ByVal e As EventArgs) Handles CloseButton.Click
        ' Closing raises FormClosing, so the unsaved-work, session and missing-subject checks run
        ' before the form goes away.
        Me.Close()
    End Sub


    '************************************************
    '************************************************
    '* FindSubjectInTable
    '*
    '* Functions: FindSubject(ByVal Subject_ID As String) As Boolean
    '************************************************
    '************************************************
    Private Sub lbl_Find_Subject_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FindSubjectLink.LinkClicked
        ' An empty ID is ignored without a message; otherwise a failed lookup reports "Subject Not
        ' Found".
        If Me.SubjectIdBox.Text = String.Empty Then
            Exit Sub
        End If
        Dim B As Boolean = Me.FindSubject(Me.SubjectIdBox.Text)
        If B = False Then
            Dialogs.StandardMessage("Subject Not Found", 3, 0, False, DialogResult.OK)
        End If
    End Sub

    ''' <summary>
    ''' The lookup's Ticks holds the matching Subject row index, or -1 when none matches. On a
    ''' match, the name, the Department_Name column (shown in the year box) and the compulsory
    ''' status are copied into the detail controls.
    ''' </summary>
    Public Function FindSubject(ByVal Subject_ID As String) As Boolean
        Dim SubjectNumber As Long
        SubjectNumber = Me.GS_DS.Find("Subject", "Subject_ID", "Subject_ID", Subject_ID).Ticks
        If SubjectNumber = -1 Then
            FindSubject = False
        Else
            FindSubject = True
            Me.SubjectNameCombo.Text = Me.GS_DS.Tables("Subject").Rows(SubjectNumber)("Subject_Name")
            Me.SubjectYearBox.Text = Me.GS_DS.Tables("Subject").Rows(SubjectNumber)("Department_Name")
            Me.CompulsoryStatusBox.Text = Me.GS_DS.Tables("Subject").Rows(SubjectNumber)("Compulsory_status")
        End If
    End Function

    ''' <summary>
    ''' Same lookup as the Find link. On failure focus returns to the ID box, so the user stays
    ''' there until a known ID or an empty box is left.
    ''' </summary>
    Private Sub txt_Subject_ID_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubjectIdBox.LostFocus
        If Me.SubjectIdBox.Text = String.Empty Then
            Exit Sub
        End If
        Dim B As Boolean = Me.FindSubject(Me.SubjectIdBox.Text)
        If B = False Then
            Dialogs.StandardMessage("Subject Not Found", 3, 0, False, DialogResult.OK)
            Me.SubjectIdBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Records the combo text as the list opens; TXT_TERMP is written only here.
    ''' </summary>
    Private Sub Cmb_Subject_Updating(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubjectNameCombo.DropDown
        TXT_TERMP = Me.SubjectNameCombo.Text
    End Sub


    '************************************************
    '************************************************
    '* FindSubjectInTable
    '*
    '* Functions: FindSubject2(ByVal Subject_Name As String) As Boolean
    '************************************************
    '************************************************
    Private Sub Cmb_Subject_Name_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles SubjectNameCombo.DropDownClosed
        ' Looks up the chosen name once the list closes and fills the ID, year and status boxes
        ' from the matching Subject row.
        Dim B As Boolean = Me.FindSubject2(Me.SubjectNameCombo.Text)
        If B = False Then
            Dialogs.StandardMessage("Subject Not Found", 3, 0, False, DialogResult.OK)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of FindSubject keyed on Subject_Name: a Ticks of -1 means not found; otherwise the
    ''' row index is used to fill the ID, year and status boxes.
    ''' </summary>
    Public Function FindSubject2(ByVal Subject_Name As String) As Boolean
        Dim SubjectNumber As Long
        SubjectNumber = Me.GS_DS.Find("Subject", "Subject_Name", "Subject_Name", Subject_Name).Ticks
        If SubjectNumber = -1 Then
            FindSubject2 = False
        Else
            FindSubject2 = True
            Me.SubjectIdBox.Text = Me.GS_DS.Tables("Subject").Rows(SubjectNumber)("Subject_ID")
            Me.SubjectYearBox.Text = Me.GS_DS.Tables("Subject").Rows(SubjectNumber)("Department_Name")
            Me.CompulsoryStatusBox.Text = Me.GS_DS.Tables("Subject").Rows(SubjectNumber)("Compulsory_status")
        End If
    End Function

    '************************************************
    '************************************************
    '* Auto insert Courses
    '*
    '* Subs: lbl_Auto_Insert_Subjects_LinkClicked(...)
    '************************************************
    '************************************************
    Private Sub lbl_Auto_Insert_Subjects_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles AutoInsertLink.LinkClicked

        '****************************************************
        Dim SubCount As Long
        Dim StuCount As Long
        Dim GS_PREREQ As Main.OptionalText
        Dim StudentSubjectNumber As Integer
        Dim GS_GSAdapter As SqlClient.SqlDataAdapter
        '****************************************************
        If GS_MP.CanZoom = False Then
            Dialogs.StandardMessage("Sorry, you dont have access." _
                           , 0, 0, False, DialogResult.OK)
            Exit Sub
        End If

        If Me.GetTerm() = String.Empty Then
            Dialogs.StandardMessage("No Active Term found." & Chr(13) & Chr(10) & "Active Term must be set." _
                , 3, 0, False, DialogResult.OK)
            Exit Sub
        End If

        Dim MYDR As New DialogResult
        MYDR = DialogResult.No
        Dialogs.StandardMessage("This will insert " & Environment.NewLine & "all the current Department's Subjects." _
            , 3, 0, True, MYDR)
        If MYDR = DialogResult.No Then
            Exit Sub
        End If

        SubCount = 0
        ' Uses the same subject filter as the closing check. Each matching subject that the
        ' student lacks and has not passed gets a new row saved at once, one Update per subject.
        ' Errors in the filter itself are swallowed by the outer Catch and that subject is
        ' skipped.
        Do While SubCount < Me.GS_DS.Tables("Subject").Rows.Count
            Try
                ' Moet uit die department wees
                If Me.GS_DS.Tables("Subject").Rows(SubCount)("Compulsory_status") = "Active" And Me.GS_DS.Tables("Subject").Rows(SubCount)("Term_ID") = GetTerm() And Me.GS_DS.Tables("Subject").Rows(SubCount)("Department_Name") = Student.CMB_Department.Text And Me.GS_DS.Tables("Subject").Rows(SubCount)("Offered_Term_ID") = Me.GS_DS.Find("Term", "Term_Name", "Term_ID", Student.CMB_Term.Text).Label Then
                    Try
                        ' Any existing Student_Subject row with the same Subject_ID jumps to
                        ' GTNext, so a subject is never inserted twice.
                        For StuCount = 0 To Me.GS_DS.Tables("Student_Subject").Rows.Count - 1
                            If Me.GS_DS.Tables("Subject").Rows(SubCount)("Subject_ID") = Me.GS_DS.Tables("Student_Subject").Rows(StuCount)("Subject_ID") Then
                                GoTo GTNext
                            End If
                        Next StuCount

                        ' Subjects for which Main.GetPrerequisite reports IsRequired True are
                        ' skipped without a message.
                        GS_PREREQ = Main.GetPrerequisite(Me.GS_DS.Tables("Subject").Rows(SubCount)("Subject_ID").ToString, Me.StudentIdBox.Text)
                        If GS_PREREQ.IsRequired = False Then
                            ' Grading_Scale is refilled before each insert so row 7 below can
                            ' supply the active Term_ID.
                            GS_GSAdapter = New SqlClient.SqlDataAdapter("Select * from Grading_Scale", SS_SQLConnection)
                            GS_GSAdapter.Fill(Me.GS_DS.Tables("Grading_Scale"))
                            Me.GS_BS.AddNew()
                            Main.InsertIntoBind(Me.GS_BS.Current, "Subject_ID", Me.GS_DS.Tables("Subject").Rows(SubCount)("Subject_ID").ToString)
                            Main.InsertIntoBind(Me.GS_BS.Current, "Subject_Name", Me.GS_DS.Tables("Subject").Rows(SubCount)("Subject_Name").ToString)
                            Main.InsertIntoBind(Me.GS_BS.Current, "Subject_Year", Me.GS_DS.Tables("Subject").Rows(SubCount)("Department_Name").ToString)
                            Main.InsertIntoBind(Me.GS_BS.Current, "Compulsory_status", Me.GS_DS.Tables("Subject").Rows(SubCount)("Compulsory_status").ToString)
                            Main.InsertIntoBind(Me.GS_BS.Current, "Student_ID", Student.txt_Student_ID.Text)

                            ' Figure out if subject is offered. if not enter the present year the course is being entered.
                            StudentSubjectNumber = GetOffered_Year(Student.txt_Student_ID.Text)
                            ' Same year rule as the Edit save: a non-zero result such as 12 is
                            ' stored as "2012", and zero stores the department text.
                            If StudentSubjectNumber <> 0 Then
                                Main.InsertIntoBind(Me.GS_BS.Current, "Session_Year", "20" & CStr(StudentSubjectNumber))
                            Else
                                Main.InsertIntoBind(Me.GS_BS.Current, "Session_Year", Student.CMB_Department.Text)
                            End If

                            Main.InsertIntoBind(Me.GS_BS.Current, "Term_ID", Me.GS_DS.Tables("Grading_Scale").Rows(7)("Active_Term_ID"))
                            Main.InsertIntoBind(Me.GS_BS.Current, "AutoFill_Score", Find_Subject_Name(Me.GS_DS.Tables("Subject").Rows(SubCount)("Subject_ID").ToString))
                            Me.GS_BS.EndEdit()
                            ' Each subject is written before the next is built. If a later subject
                            ' fails, the earlier ones stay in the database.
                            Me.SSAdapter.Update(Me.GS_DS.Tables("Student_Subject"))
                        End If
                    Catch Err As Exception
                        ' On a failure the pending row is cancelled and the handler exits,
                        ' skipping the refill below, so the table may hold rows already written
                        ' plus none pending.
                        Dialogs.StandardMessage("The Subjects could not be inserted.", 3, 0, False, DialogResult.OK)
                        Me.GS_BS.CancelEdit()
                        Exit Sub
                    End Try
                End If
            Catch
            End Try
GTNext:     SubCount = SubCount + 1
        Loop

        ' After the loop, the table is cleared and refilled so it shows exactly what the database
        ' now holds for the student.
        Me.GS_DS.Tables("Student_Subject").Clear()
        Me.SSAdapter.Fill(Me.GS_DS.Tables("Student_Subject"))
    End Sub

    '************************************************
    '************************************************
    '* Make inactive
    '*
    '* Subs: Lnk2_MakeInactive_MakeInactive_LinkClicked(...)
    '************************************************
    '************************************************
    Private Sub Lnk2_MakeInactive_MakeInactive_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles InactiveLink.LinkClicked
        ' Runs Main's make-inactive handler only when the status box is not "Active". Subject and
        ' Term are then refilled, without clearing, so their changes become visible here.
        If Me.CompulsoryStatusBox.Text <> "Active" Then
            Main.MakeInactiveToolStripMenuItem_Click(sender, e)
            Me.GS_SSAdapter.Fill(Me.GS_DS.Tables("Subject"))
            Me.GS_SStAdapter.Fill(Me.GS_DS.Tables("Term"))
        Else
            Dialogs.StandardMessage("This subject is already an active subject," & Environment.NewLine & "no inactivity required." _
                            , 3, 0, False, DialogResult.OK)
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Runs on every key release, so each partly typed name is looked up and shows "Subject Not
    ''' Found" until it matches a subject name exactly.
    ''' </summary>
    Private Sub Cmb_Subject_Name_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SubjectNameCombo.KeyUp
        Dim B As Boolean

        Me.SubjectNameCombo.Text = Me.SubjectNameCombo.Text
        B = Me.FindSubject2(Me.SubjectNameCombo.Text)
        If B = False Then
            Dialogs.StandardMessage("Subject Not Found", 3, 0, False, DialogResult.OK)
        End If
    End Sub

    ''' <summary>
    ''' Holds the combo text captured when the drop-down opens.
    ''' </summary>
    Private TXT_TERMP As String
End Class
