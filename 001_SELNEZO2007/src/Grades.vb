''' <summary>
''' A form for viewing and editing grade bands: each has a notation, an upper and lower limit and a
''' weight, bound through one binding source to the "Grades" table of a local dataset that the
''' adapter fills from the database. The edit button toggles between entering edit mode and saving.
''' Add also enters edit mode on a new row, so every save goes through the edit button's save path.
''' That path checks the limits, reads every stored grade to reject overlapping ranges, then writes
''' back with the adapter. Delete removes the current row and writes back at once, restoring the row
''' if the write fails.
''' </summary>
Public Class Grades
    Dim myConnection As New Data.SqlClient.SqlConnection(CType(Main.ConnectionSource, String))
    ''' <summary>
    ''' Declared WithEvents so that its RowUpdating event reaches DatabaseRow_Updating for every row
    ''' it sends.
    ''' </summary>
    Dim WithEvents Grades_Adapter As New Data.SqlClient.SqlDataAdapter(SQLcgra, myConnection)
    Dim Grades_DataSet As New BackupDataSet(CType(Main.GetFilePath, String))
    Dim Grades_BindingSource As New BindingSource(Grades_DataSet, "Grades")
    Dim Grades_Navigator As New BindingNavigator(Grades_BindingSource)
    Dim ThisUser As Main.UserPermissions

    Private Sub Me_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Main.MakeInactiveMenuItem.Enabled = False
    End Sub
    Private Sub Me_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub


    Private Sub Me_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When Main reports a fatal state, the form closes with no prompt.
        If Main.Fatal = True Then
            Exit Sub
        End If
        ' Answer starts as No, so the close is cancelled unless msg leaves another answer in it.
        Dim Answer As DialogResult = DialogResult.No
        ' The button shows EdCancelTxt only while a record is being edited, so the prompt appears
        ' only when unsaved edits could be lost.
        If EditButton.Text = EdCancelTxt Then
            msg(cmsgEndQn, 2, 0, True, Answer)
            If Answer = DialogResult.No Then e.Cancel = True
        End If
    End Sub
    Private Sub AbbrDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ThisUser = Main.GetPermissions
        With Grades_Navigator
            ' The navigator's own add and delete buttons are hidden, so rows can only be added or
            ' removed through this form's buttons and their permission checks.
            .AddNewItem.Visible = False
            .DeleteItem.Visible = False
            .Dock = DockStyle.Top
        End With
        Me.Controls.Add(Grades_Navigator)
        ' The adapter's commands are prepared here, before Fill below and before any later Update.
        Main.GetAdaptorCommands(Grades_Adapter)
        NotationBox.DataBindings.Add("Text", Grades_BindingSource, "Grade_Notation")
        UpperLimitBox.DataBindings.Add("Text", Grades_BindingSource, "Upper_Limit")
        LowerLimitBox.DataBindings.Add("Text", Grades_BindingSource, "Lower_Limit")
        WeightBox.DataBindings.Add("Text", Grades_BindingSource, "Grade_Weight")
        Grades_Adapter.Fill(Grades_DataSet.Tables("Grades"))
    End Sub
    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub
    Private Sub Btn_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditButton.Click
        Dim Floor, Ceiling As Integer
        ' "Edit" means no edit is open, so this branch falls through to the permission checks
        ' below. Any other text means an edit is open and is saved here.
        If EditButton.Text = "Edit" Then
        Else
            'Saving the record being edited.
            Ceiling = 0
            Floor = 0
            ' Limit text that won't convert to Integer shows a message and the save stops.
            Try
                Ceiling = CType(UpperLimitBox.Text, Integer)
                Floor = CType(LowerLimitBox.Text, Integer)
            Catch
                msg("Err: Enter a numeric value for both limits.", 3, 0, False, DialogResult.OK)
                Exit Sub
            End Try
            ' The checks run in this order: an inverted range, then an empty range, then negative
            ' values. For example, 40 to 40 is rejected by the second check.
            If Ceiling < Floor Then
                msg("Err: Grade declared is Out of Bounds. " & vbCrLf & "Trace - Grades_Bindingsource Navigation", 3, 0, False, DialogResult.OK)
                Exit Sub
            End If
            If Ceiling = Floor Then
                msg("A grade must have a range. Set another value.", 3, 0, False, DialogResult.OK)
                Exit Sub
            End If
            If Ceiling < 0 Or Floor < 0 Then
                msg("Err: Value cannot be set to less than zero.", 3, 0, False, DialogResult.OK)
                Exit Sub
            Else
                'Reads every grade to check that the range entered does not overlap another grade
                Dim myConnection As New Data.SqlClient.SqlConnection(CType(Main.ConnectionSource, String))
                Dim CommandObject As New Data.SqlClient.SqlCommand(SQLcsgr, myConnection)
                Dim ReaderObject As Data.SqlClient.SqlDataReader
                Dim I As Integer
                Dim MaxRank() As Integer
                Dim MinRank() As Integer
                Dim Notation() As String
                Try
                    ReDim MaxRank(-1)
                    ReDim MinRank(-1)
                    ReDim Notation(-1)
                    myConnection.Open()
                    ReaderObject = CommandObject.ExecuteReader

                    ReDim Preserve MaxRank(I), MinRank(I), Notation(I)
                    While ReaderObject.Read
                        MaxRank(I) = CType(ReaderObject.Item("Upper_Limit"), Integer)
                        MinRank(I) = CType(ReaderObject.Item("Lower_Limit"), Integer)
                        Notation(I) = CType(ReaderObject.Item("Grade_Notation"), String)
                        I += 1
                        ReDim Preserve MaxRank(I), MinRank(I), Notation(I)
                    End While
                    ReDim Preserve MaxRank(I - 1), MinRank(I - 1), Notation(I - 1)
                    ' An edited row keeps its saved notation in its Original version. A row added
                    ' since the last fill has none, so the notation in the box is used instead.
                    Dim CurrentRow As DataRow = CType(Grades_BindingSource.Current, DataRowView).Row
                    Dim SavedNotation As String = NotationBox.Text
                    If CurrentRow.HasVersion(DataRowVersion.Original) Then SavedNotation = CurrentRow("Grade_Notation", DataRowVersion.Original).ToString
                    Try
                        For x As Integer = 0 To I - 1
                            ' The four tests together flag any stored range that touches the
                            ' entered one, endpoints included. Against a stored 50 to 69, an entry
                            ' of 60 to 80 passes the first test and 69 to 80 also clashes, while
                            ' 70 to 80 fails all four tests and is accepted.
                            If (CType(UpperLimitBox.Text, Double) >= MaxRank(x) And CType(LowerLimitBox.Text, Double) <= MaxRank(x)) Or
                                (CType(UpperLimitBox.Text, Double) <= MaxRank(x) And CType(LowerLimitBox.Text, Double) >= MinRank(x)) Or
                                (CType(LowerLimitBox.Text, Double) >= MinRank(x) And CType(UpperLimitBox.Text, Double) <= MaxRank(x)) Or
                                (CType(LowerLimitBox.Text, Double) <= MinRank(x) And CType(UpperLimitBox.Text, Double) >= MinRank(x)) Then
                                ' A stored row with the grade's saved notation (the box, for a new
                                ' grade) is not a clash, so an edited grade is not tested against its
                                ' own saved range.
                                If (Notation(x) <> SavedNotation) Then
                                    msg(cmsggficli, 3, 0, False, DialogResult.OK)
                                    myConnection.Close()
                                    Exit Sub
                                End If
                            End If
                        Next
                    Catch
                    End Try
                Catch
                    msg(cmsggfegs, 3, 0, False, DialogResult.OK)
                    myConnection.Close()
                    Exit Sub
                End Try
                myConnection.Close()

                Try
                    ' EndEdit pushes the bound box values into the row before Update sends it.
                    ' Otherwise the adapter would see the row as it was before editing.
                    Grades_BindingSource.EndEdit()
                    Grades_Adapter.Update(Grades_DataSet.Tables("Grades"))
                    'Form design alteration
                    EditButton.Text = "Edit"
                    AddButton.Enabled = True
                    DeleteButton.Enabled = True
                    'Navigation enabled
                    Grades_Navigator.Enabled = True
                    'Deactivates the editing facility
                    NotationBox.Enabled = False
                    UpperLimitBox.Enabled = False
                    LowerLimitBox.Enabled = False
                    WeightBox.Enabled = False
                Catch
                    ' When Update fails, the form stays in edit mode so the values can be
                    ' corrected and saved again.
                    msg(cmsggfsr, 3, 0, False, DialogResult.OK)
                End Try

                Exit Sub

            End If
        End If

        'Resources
        If ThisUser.CanSort = False Then
            If ThisUser.CanEdit = True Then
                If Not Main.CheckInSession(Grades_BindingSource, Grades_DataSet, "Grades") Then
                    msg(cmsgfi, 0, 0, False, DialogResult.OK)
                    Exit Sub
                End If
            Else
                msg(cmsgfi, 0, 0, False, DialogResult.OK)
                Exit Sub
            End If
        End If
        'Checks if there are values in the Grade Envelope
        If Grades_BindingSource.Count < 1 Then
            msg(cmsggenc, 3, 0, False, DialogResult.OK)
            Exit Sub
        End If
        'Commences updating process
        'Form design alteration
        EditButton.Text = EdCancelTxt
        AddButton.Enabled = False
        DeleteButton.Enabled = False
        'Navigation disabled
        Grades_Navigator.Enabled = False
        'Activates the editing facility
        NotationBox.Enabled = True
        UpperLimitBox.Enabled = True
        LowerLimitBox.Enabled = True
        WeightBox.Enabled = True
    End Sub
    Private Sub Btn_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButton.Click
        'Resources
        If ThisUser.CanZoom = False Then
            msg(cmsgfi, 0, 0, False, DialogResult.OK)
            Exit Sub
        End If

        Try
            ' If AddNew throws, the form is left in browsing mode with nothing changed.
            Grades_BindingSource.AddNew()
        Catch ex As Exception
            Exit Sub
        End Try

        EditButton.Text = EdCancelTxt
        AddButton.Enabled = False
        DeleteButton.Enabled = False
        'Navigation disabled
        Grades_Navigator.Enabled = False
        'Activates the editing facility
        NotationBox.Enabled = True
        UpperLimitBox.Enabled = True
        LowerLimitBox.Enabled = True
        WeightBox.Enabled = True
    End Sub
    Private Sub Btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        Dim Answer As DialogResult
        'Resources
        If ThisUser.CanGroup = False Then
            If ThisUser.CanRefresh = True Then
                If Not Main.CheckInSession(Grades_BindingSource, Grades_DataSet, "Grades") Then
                    msg(cmsgfi, 0, 0, False, DialogResult.OK)
                    Exit Sub
                End If
            Else
                msg(cmsgfi, 0, 0, False, DialogResult.OK)
                Exit Sub
            End If
        End If
        If Grades_BindingSource.Count <> 0 Then
            Answer = DialogResult.No
            msg(cmsgcdr, 3, 0, True, Answer)
            If Answer = DialogResult.No Then Exit Sub
            ' The row view is captured before RemoveCurrent, because afterwards Current points at
            ' a different row.
            Dim DelRow As DataRowView = CType(Grades_BindingSource.Current, DataRowView)
            Try
                Grades_BindingSource.RemoveCurrent()
                Grades_Adapter.Update(Grades_DataSet.Tables("Grades"))
            Catch ex As Exception
                ' RejectChanges undoes the row's pending deletion, so the local table matches the
                ' database again after the failed write.
                DelRow.Row.RejectChanges()
                msg(cmsgdcfe, 3, 0, False, DialogResult.OK)
            End Try

        Else
            msg(cmsgenc, 3, 0, False, DialogResult.OK)
            Exit Sub
        End If
    End Sub

    Private Sub DatabaseRow_Updating(ByVal sender As Object, ByVal e As System.Data.SqlClient.SqlRowUpdatingEventArgs) Handles Grades_Adapter.RowUpdating
        ' Each row the adapter writes passes through Main.TimeStamp before its command runs, for
        ' inserts, updates and deletes alike.
        Main.TimeStamp(e.Row.ToString, e.Row, e)
    End Sub

    Private Sub field_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles WeightBox.Validating, UpperLimitBox.Validating, LowerLimitBox.Validating
        ' The weight and both limit boxes share one validator, which is given v_GradeDescriptor
        ' and can cancel leaving the box.
        Main.ValidateField(sender, e, v_GradeDescriptor)
    End Sub


    Private Sub Txt_LLimit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowerLimitBox.TextChanged
    End Sub
End Class
