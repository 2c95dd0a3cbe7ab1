''' <summary>
''' Lets a user edit one student's subject scores and writes back a pass or fail grade. Typing an ID
''' into StudentIdTextBox reloads that student's Student_Subject rows into dscore, and Score_Bind
''' feeds them to the subject combo and the score boxes. EditButton switches between browse and edit
''' mode by its own caption. On Update it blends each row's Score and Mark by the subject weight,
''' sets Final_Grade, saves through Score_Adapter2, recalculates with GradeStudent and saves again.
''' In_Session is raised whenever code moves or writes the bound rows, so the combo's change handler
''' does not reposition the binding in reply. A search popup lists ranked students for a subject and
''' copies the chosen Student_ID back into the ID box.
''' </summary>
Public Class Score_Input
    ''' <summary>
    ''' One connection shared by the student lookup adapter, the score adapter and the subject
    ''' adapter created on Update.
    ''' </summary>
    Dim Local_Connection As New SqlClient.SqlConnection(Main.ConnectionSource)
    Dim Local_Adapter1 As New SqlClient.SqlDataAdapter("SELECT Student_ID, Student_FName, Student_LName FROM Student", Local_Connection)
    ''' <summary>
    ''' Declared WithEvents so RowUpdating can pass every row being saved to Main.TimeStamp; its
    ''' SELECT is later swapped for the per-student view query.
    ''' </summary>
    Private WithEvents Score_Adapter2 As New SqlClient.SqlDataAdapter("SELECT * FROM Student_Subject ORDER BY Subject_Name ASC", Local_Connection)
    ''' <summary>
    ''' Holds Student_Table, Student_Subject and Subject, which the handlers below read and write by
    ''' table name.
    ''' </summary>
    Dim dscore As New BackupDataSet(Main.GetFilePath)
    ''' <summary>
    ''' Drives the subject combo and whichever column ScoreTextBox is bound to, so its Position is
    ''' the row being edited.
    ''' </summary>
    Public WithEvents Score_Bind As New BindingSource(dscore, "Student_Subject")
    Dim Permissions As Main.UserPermissions
    Dim Command_Builder As New SqlClient.SqlCommandBuilder(Score_Adapter2)
    ''' <summary>
    ''' Grid and form for the rank search popup, kept as fields and reused on every search.
    ''' </summary>
    Private WithEvents Temp_List As New DataGridView
    Dim Display_Form As New Form
    ''' <summary>
    ''' Set while code changes the binding position or row values, so
    ''' SubjectNameComboBox_SelectedIndexChanged ignores the selection changes it causes.
    ''' </summary>
    Dim In_Session As Boolean = False

    Sub New()
        InitializeComponent()
    End Sub

    Private Sub Score_Input_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Main.MakeInactiveMenuItem.Enabled = False
    End Sub

    Private Sub Score_Input_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The instance is disposed as soon as it closes, so a new one is needed to show the form
        ' again.
        Me.Dispose()
    End Sub
    Private Sub Score_Input_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The confirmation is skipped when Main reports a fatal state, so the form can always
        ' close then.
        If Main.Fatal Then Exit Sub
        Dim MsgResult As Windows.Forms.DialogResult = DialogResult.No
        ' The "&Update" caption is the only edit-mode flag. MsgResult starts as No, so closing is
        ' cancelled unless the dialog hands back a different answer.
        If EditButton.Text = "&Update" Then
            Dialogs.InvokeMsgBox("Do you want to discard changes?" + Environment.NewLine _
                      + "Current edit will not be saved.", 3, 0, True, MsgResult)
            If MsgResult = Windows.Forms.DialogResult.No Then e.Cancel = True
        End If
    End Sub

    Private Sub Score_Input_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        With Score_Adapter2
            ' Insert, delete and update commands are generated here from the adapter's original
            ' Student_Subject query, before TextChanged switches its SELECT to the view.
            .InsertCommand = Command_Builder.GetInsertCommand
            .DeleteCommand = Command_Builder.GetDeleteCommand
            .UpdateCommand = Command_Builder.GetUpdateCommand
        End With
        Permissions = Main.GetPermissions
        ScoreTypeComboBox.Items.Clear()
        With ScoreTypeComboBox
            ' The empty first item lets the user pick no score type, which disables the score
            ' entry boxes.
            .Items.Add(String.Empty)
            .Items.Add("Mark")
            .Items.Add("Rank")
        End With
        With SubjectNameComboBox
            .DataSource = Score_Bind
            .DisplayMember = "Subject_Name"
        End With
        Try
            ' A failed load is swallowed, leaving Student_Table with no rows for the ID lookups to
            ' match.
            Local_Adapter1.Fill(dscore.Tables("Student_Table"))
        Catch
        End Try
    End Sub
    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Public Sub GradeStudent(ByVal Student_ID As Object)
        ' Grades every row loaded in Student_Subject, which after an ID lookup holds just that
        ' student's subjects.
        Main.InitialiseProgressBar(dscore.Tables("Student_Subject").Rows.Count, 0, 1)
        Main.SetStatusMessage("Grading Student")
        For Each Current_Row As DataRow In dscore.Tables("Student_Subject").Rows
            Try
                ' Writing the row can change the bound combo's selection, so the flag stops that
                ' handler from moving the binding.
                In_Session = True
                Current_Row("Total_Mark") = Main.Calc_Mark(Current_Row("Student_ID"), Current_Row("Subject_ID"), _
                Current_Row("Student_ID"), Current_Row("Score_Type"), Current_Row("Score"))
                Current_Row("Final_Grade") = Main.Calc_Grade(Current_Row("Total_Mark")).Code
                Main.UpdateProgressBar(0)
                In_Session = False
            Catch
                In_Session = False
                Main.ClearStatusMessage()
                Main.ResetProgressBar()
            End Try
        Next
        Main.ClearStatusMessage()
        Main.ResetProgressBar()
    End Sub

    Private Sub StudentIdTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudentIdTextBox.TextChanged
        Dim Student_RowPosition As Long = -1
        ' Runs on every keystroke; the code treats -1 as no matching student, which disables
        ' editing.
        Student_RowPosition = dscore.Find("Student_Table", "Student_ID", "Student_ID", StudentIdTextBox.Text).Ticks
        If Student_RowPosition <> -1 Then
            With Score_Adapter2.SelectCommand
                .CommandText = "SELECT * FROM View_Student_Subject WHERE Student_ID = @Student_ID ORDER BY Subject_Name ASC"
                .Parameters.Clear()
                .Parameters.AddWithValue("@Student_ID", StudentIdTextBox.Text)
            End With
            ' Clearing first stops rows from the previous student from mixing with the new fill.
            dscore.Tables("Student_Subject").Clear()
            Score_Adapter2.Fill(dscore.Tables("Student_Subject"))
            Dim LName As String = String.Empty
            Dim FName As String = String.Empty
            FName = dscore.Find("Student_Table", "Student_ID", "Student_FName", StudentIdTextBox.Text).Label
            LName = dscore.Find("Student_Table", "Student_ID", "Student_LName", StudentIdTextBox.Text).Label
            StudentFirstNameTextBox.Text = FName
            StudentLastNameTextBox.Text = LName
            Dim strStatus As String = dscore.Find("Student_Table", "Student_ID", "Student_Status", StudentIdTextBox.Text).Label

            Try
                ' Students marked Deleted or Completed never get the button enabled here; any
                ' other status enables it.
                Select Case strStatus
                    Case "Deleted", "Completed"
                    Case Else
                        EditButton.Enabled = True
                End Select

            Catch
                EditButton.Enabled = False
            End Try
        Else
            EditButton.Enabled = False
        End If
    End Sub
    Private Sub EditButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditButton.Click
        If EditButton.Text = "&Edit" Then
            ' Users without the CanSort permission may edit only when they hold CanEdit and
            ' CheckInSession accepts the loaded rows.
            If Permissions.CanSort = False Then
                If Permissions.CanEdit Then
                    If Main.CheckInSession(Score_Bind, dscore, "Student_Subject") = False Then
                        Dialogs.InvokeMsgBox("You are allowed to edit only your session", 0, 0, False)
                        Exit Sub
                    End If
                Else
                    Dialogs.InvokeMsgBox("You are allowed to edit only your session", 0, 0, False)
                    Exit Sub
                End If
            End If
            ' Nothing is 0 for a count, so this only asks whether the binding has any rows.
            If Score_Bind.Count <> Nothing Then
                EditButton.Text = "&Update"
                SubjectNameComboBox.Enabled = True
                ScoreTypeComboBox.Enabled = True
                StudentIdTextBox.Enabled = False
                SearchLinkLabel.Enabled = False
            Else
                Dialogs.InvokeMsgBox("No more rows to be edited", 3, 0, False)
                Exit Sub
            End If
        Else
            Dim Score_Adapter3 As New SqlClient.SqlDataAdapter("SELECT * FROM Subject", Local_Connection)
            Dim score_index As Long = -1
            Dim Value As Single = 0
            Dim Pass_Mark As Integer = 0
            Dim Blended_Mark As Integer = 0
            Dim Old_Value As Integer = 0
            Dim New_Value As Integer = 0
            Dim Score_Error As Boolean
            ' Commits the pending edit in the bound controls so the loop below reads the values
            ' just typed.
            Score_Bind.EndEdit()
            Score_Adapter3.Fill(dscore.Tables("Subject"))
            Dim Row_Position As Integer = 0
            Try
                ' The walk starts from the first row; setting Position fails on an empty list,
                ' which is ignored.
                Score_Bind.Position = 0
            Catch : End Try
            Score_Error = False
            ' Each pass reads the row at Score_Bind.Position and then moves the position on by
            ' one, so every bound row is visited once.
            While Row_Position < Score_Bind.CurrencyManager.Count

                ' The subject whose ID is the row's Subject_ID supplies the weight (Weight) and the
                ' pass line (Pass_Mark).
                score_index = dscore.Find("Subject", "ID", "ID", dscore.Tables("Student_Subject").Rows(Score_Bind.Position).Item("Subject_ID")).Ticks

                Value = dscore.Tables("Subject").Rows(score_index).Item("Weight")
                With CType(Score_Bind.Current, DataRowView)
                    Try
                        ' A score that will not convert counts as 0 and sets Score_Error, so no
                        ' Pass or Fail is written for that row.
                        Old_Value = .Item("Score").ToString
                    Catch
                        Old_Value = 0
                        Score_Error = True
                    End Try
                    Try
                        ' An unreadable Mark counts as 0 but, unlike Score, does not block the
                        ' grade.
                        New_Value = .Item("Mark").ToString
                    Catch
                        New_Value = 0
                    End Try
                End With
                Pass_Mark = dscore.Tables("Subject").Rows(score_index).Item("Pass_Mark")
                Try
                    ' Only a score of zero or more gets a grade here; a comparison that throws is
                    ' caught and the row is left unchanged.
                    If CType(Score_Bind.Current, DataRowView).Item("Score") = 0 Or CType(Score_Bind.Current, DataRowView).Item("Score") > 0 Then
                        ' Weighted blend: Score keeps (100 - Weight)% and Mark adds
                        ' Weight%. Example: Score 60, Mark 80, Weight 25 gives 45 + 20
                        ' = 65, rounded to a whole number.
                        Blended_Mark = (CInt(Old_Value) * (100 - Value) / 100) + (CInt(New_Value) * (Value / 100))
                        If Score_Error = False Then
                            ' Reaching the pass mark exactly is a pass. Example: blend 65 against
                            ' Pass_Mark 65 writes "Pass", 64 writes "Fail".
                            If Blended_Mark = Pass_Mark Or Blended_Mark > Pass_Mark Then
                                Main.InsertIntoBind(CType(Score_Bind.Current, DataRowView), "Final_Grade", "Pass")
                            Else
                                Main.InsertIntoBind(CType(Score_Bind.Current, DataRowView), "Final_Grade", "Fail")
                            End If
                        Else
                            ' Resetting the error flag keeps one bad score from suppressing the
                            ' grade of the rows that follow.
                            Score_Error = False
                        End If
                    End If
                Catch
                End Try
                Row_Position = Row_Position + 1
                In_Session = True
                Score_Bind.Position = Row_Position
                In_Session = False
            End While
            ' The blended grades are saved first. GradeStudent then replaces Total_Mark and
            ' Final_Grade on each row it grades, and the second Update saves that result.
            Score_Adapter2.Update(dscore.Tables("Student_Subject"))
            GradeStudent(StudentIdTextBox.Text)
            Score_Adapter2.Update(dscore.Tables("Student_Subject"))
            EditButton.Text = "&Edit"
            SubjectNameComboBox.Enabled = False
            ScoreTypeComboBox.Enabled = False
            StudentIdTextBox.Enabled = True
            ' Leaving edit mode also locks the score boxes that the score type combo enabled.
            ScoreTextBox.Enabled = False
            BaseTextBox.Enabled = False
            SearchLinkLabel.Enabled = True
        End If
    End Sub

    Private Sub ScoreTypeComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScoreTypeComboBox.SelectedIndexChanged
        If ScoreTypeComboBox.Text <> String.Empty Then
            ScoreTextBox.Enabled = True
            BaseTextBox.Enabled = True
            ' Under "Mark" the box edits the Score column; under "Rank" it edits the Mark column
            ' and the test score link is offered.
            If ScoreTypeComboBox.Text = "Mark" Then
                ScoreTextBox.DataBindings.Clear()
                ScoreTextBox.DataBindings.Add("Text", Me.Score_Bind, "Score")
                TestScoreLinkLabel.Enabled = False
            Else
                ScoreTextBox.DataBindings.Clear()
                ScoreTextBox.DataBindings.Add("Text", Me.Score_Bind, "Mark")
                TestScoreLinkLabel.Enabled = True
            End If
        Else
            ScoreTextBox.Enabled = False
            BaseTextBox.Enabled = False
            TestScoreLinkLabel.Enabled = False
        End If
    End Sub
    Private Sub ScoreTypeComboBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScoreTypeComboBox.TextChanged
    End Sub
    Private Sub Score_Adapter2_RowUpdating(ByVal sender As Object, ByVal e As SqlClient.SqlRowUpdatingEventArgs) Handles Score_Adapter2.RowUpdating
        ' Every row Score_Adapter2 saves passes through here first, both on the first Update and
        ' on the second one after regrading.
        Main.TimeStamp(e.Row.ToString, e.Row, e)
    End Sub
    Private Sub SubjectNameComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubjectNameComboBox.SelectedIndexChanged
        ' Follows a user's subject choice by moving the binding to the row Find returns, but not
        ' while code is moving the rows itself.
        If In_Session = False Then Score_Bind.CurrencyManager.Position = dscore.Find("Student_Subject", "Subject_Name", "Subject_ID", SubjectNameComboBox.Text).Ticks
    End Sub
    Private Sub SubjectNameComboBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubjectNameComboBox.TextChanged
    End Sub
    Private Sub ScoreTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ScoreTextBox.Validating, BaseTextBox.Validating
        Dim Mark_Perct As Integer = 0
        Try
            ' These conversions only check that any filled box holds a whole number; a failure
            ' cancels validation and keeps focus in the box.
            If BaseTextBox.Text <> String.Empty And ScoreTextBox.Text <> String.Empty Then
                Mark_Perct = CInt(BaseTextBox.Text)
                Mark_Perct = CInt(ScoreTextBox.Text)
            ElseIf BaseTextBox.Text <> String.Empty And ScoreTextBox.Text = String.Empty Then
                Mark_Perct = CInt(BaseTextBox.Text)
            ElseIf BaseTextBox.Text = String.Empty And ScoreTextBox.Text <> String.Empty Then
                Mark_Perct = CInt(ScoreTextBox.Text)
            End If
        Catch ex As Exception
            e.Cancel = True
            Exit Sub
        End Try
        Dim NewMark As Integer = 0
        ' A base other than 100 (or 0) is rescaled to a percentage. Example: score 45 on base 50
        ' gives 45 / 50 * 100 = 90, written to the column the box is bound to.
        If BaseTextBox.Text <> String.Empty AndAlso BaseTextBox.Text <> 100 And ScoreTextBox.Text <> String.Empty AndAlso BaseTextBox.Text <> 0 Then
            NewMark = (CDbl(ScoreTextBox.Text) / CDbl(BaseTextBox.Text)) * 100
            If ScoreTypeComboBox.Text = "Mark" Then
                Main.InsertIntoBind(CType(Score_Bind.Current, DataRowView), "Score", NewMark)
            ElseIf ScoreTypeComboBox.Text = "Rank" Then
                Main.InsertIntoBind(CType(Score_Bind.Current, DataRowView), "Mark", NewMark)
            End If
            Dialogs.InvokeMsgBox("This base score is unavailable" & vbCrLf & "The score is converted to percentage", 3, 0, False)
            ' The boxes are reset to the converted values, so the next validation sees base 100
            ' and skips the conversion.
            ScoreTextBox.Text = NewMark
            BaseTextBox.Text = "100"
        End If
    End Sub
    Private Sub SearchLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SearchLinkLabel.LinkClicked
        Dim Local_Connection As New SqlClient.SqlConnection(Main.ConnectionSource)
        ' The search text is taken from the ID box and matched against subject names, not student
        ' IDs.
        Dim Local_Adapter As New SqlClient.SqlDataAdapter("SELECT * FROM View_Subject_Rank WHERE Subject_Name = @Search_Text ORDER BY Rank ASC", Local_Connection)
        Local_Adapter.SelectCommand.Parameters.AddWithValue("@Search_Text", StudentIdTextBox.Text)
        Dim Local_DS As New BackupDataSet(Main.GetFilePath)
        ' Rows from the rank view are loaded into Local_DS's Student_Table and shown through this
        ' binding.
        Dim Local_BS As New BindingSource(Local_DS, "Student_Table")
        Try
            Local_Adapter.Fill(Local_DS.Tables("Student_Table"))
            With Display_Form
                .Text = "Student Rank Table"
                .Height = 450
                .Width = 760
                .MaximizeBox = False
                .MinimizeBox = False
            End With
            With Temp_List
                .Dock = DockStyle.Fill
                .EditMode = DataGridViewEditMode.EditProgrammatically
                .ScrollBars = Windows.Forms.ScrollBars.Both
            End With
            Temp_List.DataSource = Local_BS
            With Display_Form.Controls
                .Add(Temp_List)
            End With
            ' The popup is modal; a row chosen in the grid fills the ID box, which reloads that
            ' student through StudentIdTextBox_TextChanged.
            Display_Form.ShowDialog()
        Catch ex As Exception
            Local_Connection.Close()
        End Try
    End Sub
    Public Sub Temp_List_Click(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Temp_List.CellClick
        Try
            ' A single click fills the ID box but leaves the popup open; a failure to read the
            ' cell is ignored.
            Me.StudentIdTextBox.Text = Temp_List.CurrentRow.Cells("Student_ID").Value
        Catch
        End Try
    End Sub
    Private Sub Temp_List_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Temp_List.CellDoubleClick
        Try
            Me.StudentIdTextBox.Text = Temp_List.CurrentRow.Cells("Student_ID").Value
            ' A double click also closes the popup, returning control to
            ' SearchLinkLabel_LinkClicked.
            Display_Form.Close()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Handling the event with no code stops the grid from showing its default data-error dialog.
    ''' </summary>
    Private Sub Temp_List_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles Temp_List.DataError

    End Sub
    Private Sub ScoreTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScoreTextBox.TextChanged
    End Sub
    Private Sub TestScoreLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles TestScoreLinkLabel.LinkClicked
        ' Opens Test_Score modally; the link is enabled only when the score type is "Rank".
        Test_Score.ShowDialog()
    End Sub
End Class
