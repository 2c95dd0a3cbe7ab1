Imports System.Data.SqlClient

Public Class Term_Manager

    ' Connection declaration
    Private Cns As New SqlConnection(CType(My.Forms.Main.ConnectionSource, String))

    ' Data set declaration
    Private MyDSet As New SchemaLoadedDataSet(CType(My.Forms.Main.GetFilePath, String))

    ' Data Adapter declaration
    Private WithEvents MyAdapter As New SqlDataAdapter("SELECT * FROM Semesters", Cns)

    ' Binding source declaration.
    Private BS_Semesters As New BindingSource(MyDSet, "Semesters")

    ' Declare BindingNavigator
    Private BindingNavigator_Semesters As New BindingNavigator(BS_Semesters)

    ' User Permissions
    Private m_User_Permissions As Main.UserPermissions

    ' Assigning required pocedure to a handler
    Private Sub Term_Manager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The table must hold at least nine rows after this fill, because the label logic below
        ' reads Rows(8) and the indexer throws otherwise.
        Dim AdaptSem As New SqlClient.SqlDataAdapter("SELECT * FROM Semesters", Me.Cns)
        AdaptSem.Fill(MyDSet.Tables("Semesters"))

        ' Setting Current ID Code on form load

        If MyDSet.Tables("Semesters").Rows(8).Item("UniNum") <> "Zero" And MyDSet.Tables("Semesters").Rows(8).Item("UniNum") <> String.Empty Then
            Me.Lbl_Semester.Text = (MyDSet.Tables("Semesters").Rows(8).Item("UniNum") & " Semester Details")
        Else
            Me.Lbl_Semester.Text = "Semester Details"
        End If


        ' Creates binding navigator
        With Me.BindingNavigator_Semesters
            ' Dissabling add and delete buttons
            .DeleteItem.Visible = False
            ' Adding and removing rows goes only through the form's own buttons, which run the
            ' permission and demo checks.
            .AddNewItem.Visible = False

            .Dock = DockStyle.Top
        End With
        Me.Controls.Add(Me.BindingNavigator_Semesters)


        ' Fills the data adapter
        Me.MyAdapter.Fill(Me.MyDSet.Tables("Semesters"))

        ' Use Sql command builder to set up sql commands
        Dim cmd As New SqlCommandBuilder(MyAdapter)
        With Me.MyAdapter
            ' The command builder derives these from the SELECT, so the Semesters table needs a
            ' primary key or unique column for the update and delete commands to be built.
            .DeleteCommand = cmd.GetDeleteCommand
            .InsertCommand = cmd.GetInsertCommand
            .UpdateCommand = cmd.GetUpdateCommand
        End With

        ' Bind Objects
        Me.Txt_Semester.DataBindings.Add("Text", BS_Semesters, "TermName")
        Me.Txt_Heirachy.DataBindings.Add("Text", BS_Semesters, "HeirachyVal")

        ' Permissions are read once at load, so rights changed while the form is open are not seen
        ' until it is reopened.
        m_User_Permissions = My.Forms.Main.GetPermissions
    End Sub

    ' Handle updating of database through adapter
    Private Sub TimeStampDB(ByVal sender As Object, ByVal e As SqlClient.SqlRowUpdatingEventArgs) Handles MyAdapter.RowUpdating
        ' RowUpdating fires once per changed row just before its command is sent, so every insert,
        ' update and delete in an Update call is timestamped.
        My.Forms.Main.TimeStamp(e.Row.ToString, e.Row, e)
    End Sub

    Private Sub Term_Manager_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        My.Forms.Main.MakeInactiveMenuItem.Enabled = False
    End Sub

    Private Sub Term_Manager_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Term_Manager_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' When Main reports a fatal state the save prompt is skipped so nothing can block the
        ' close.
        If My.Forms.Main.Fatal = True Then Exit Sub

        ' User switches from edit mode to browse mode
        If Me.Btn_Edit.Text = "E&nd" Then

            Dim result As DialogResult
            MessageDialogs.CustomMsgBox("Would you like to save your changes?" & Environment.NewLine & "No changes will be lost.", 3, 0, True, result)

            ' No cancels the close and keeps the form in edit mode; Yes saves before closing.
            If result = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If

            ' Yes commits the edit and saves it; if the save fails the form stays open in edit mode.
            If result = Windows.Forms.DialogResult.Yes Then
                Btn_Edit_Click(Me.Btn_Edit, EventArgs.Empty)
                If Me.Btn_Edit.Text = "E&nd" Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If

        End If

    End Sub

    ' Handles the End/Edit Button
    Private Sub Btn_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Edit.Click

        ' The button caption is the mode flag: "&Edit" means browsing, "E&nd" means editing or
        ' adding. FormClosing tests the same caption, so both must change together.
        If Me.Btn_Edit.Text <> "&Edit" Then

            ' EndEdit commits the pending edit or new row to the table before Update; on failure
            ' the form stays in edit mode.
            Try

                ' End edit/new record on binding source.
                Me.BS_Semesters.EndEdit()

            Catch ex As Exception
                MessageDialogs.CustomMsgBox("Error Commiting Changes", 3, 0, False, Windows.Forms.DialogResult.OK)
                Exit Sub
            End Try

            ' UPDATE DATA SET

            Try
                Me.MyAdapter.Update(MyDSet.Tables("Semesters"))

                ' Refresh the data set (necessary to pick up new records).
                MyDSet.Tables("Semesters").Clear()
                ' Clearing and refilling brings in values the server set on the saved rows.
                Me.MyAdapter.Fill(MyDSet.Tables("Semesters"))

            Catch ex As Exception
                MessageDialogs.CustomMsgBox("Error updating database" & Environment.NewLine & "Please check table entries and constraints", 3, 0, False, Windows.Forms.DialogResult.OK)
                ' Leaving here keeps edit mode on so the entries can be corrected and saved again.
                Exit Sub
            End Try


            ' Updates browse status from current rights
            My.Forms.Main.SetSessionButtons()


            Me.Btn_Edit.Text = "&Edit"

            Me.Btn_Delete.Enabled = True
            Me.Btn_Add.Enabled = True

            Me.Txt_Semester.Enabled = False
            Me.Txt_Heirachy.Enabled = False

            Me.BindingNavigator_Semesters.Enabled = True

        Else

            ' Checking user has permission to edit
            If m_User_Permissions.CanSort = False Then

                If m_User_Permissions.CanEdit = True Then
                    ' Check user is currently in-session
                    If My.Forms.Main.CheckInSession(Me.BS_Semesters, Me.MyDSet, "Semesters") = False Then
                        MessageDialogs.CustomMsgBox("Please contact the database administrator", 0, 0, False, DialogResult.OK)
                        Exit Sub
                    End If
                Else
                    MessageDialogs.CustomMsgBox("Please contact the database administrator", 0, 0, False, DialogResult.OK)
                    Exit Sub
                End If

            End If

            ' Check current semester is not set to demo

            ' If current year is demo, disallow edits.
            Dim DemoTestAdapter As New SqlClient.SqlDataAdapter(("SELECT * FROM Semesters"), Me.Cns)
            ' The table is refilled before Rows(7) is read for the demo comparison.
            DemoTestAdapter.Fill(MyDSet.Tables("Semesters"))
            ' Both the edit and delete paths block on this match.
            If Me.Txt_Semester.Text = MyDSet.Tables("Semesters").Rows(7).Item("UniNum") Then
                MessageDialogs.CustomMsgBox("Current Semster is set to Demo, please choose another current semester before editing or deleting the demo semester", 3, 0, False, DialogResult.OK)
                Exit Sub
            End If

            ' Running query

            If MyDSet.Tables("Semesters").Rows.Count > 0 Then
                Me.Btn_Edit.Text = "E&nd"

                Me.Btn_Add.Enabled = False
                Me.Btn_Delete.Enabled = False

                Me.Txt_Semester.Enabled = True
                Me.Txt_Heirachy.Enabled = True

                Me.BindingNavigator_Semesters.Enabled = False
            Else
                MessageDialogs.CustomMsgBox("No record to edit!", 3, 0, False, DialogResult.OK)
                Exit Sub
            End If

        End If

    End Sub

    ' Handles the Add New Button
    Private Sub Btn_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Add.Click

        ' Checking user has permission to add new semesters
        If m_User_Permissions.CanZoom = False Then
            MessageDialogs.CustomMsgBox("Please contact the database administrator", 0, 0, False, DialogResult.OK)
            Exit Sub
        End If

        ' The new row exists only in the data set until End is clicked and Update runs.
        Me.BS_Semesters.AddNew()

        Me.Txt_Semester.Enabled = True
        Me.Txt_Heirachy.Enabled = True

        Me.Btn_Edit.Text = "E&nd"

        Me.Btn_Add.Enabled = False
        Me.Btn_Delete.Enabled = False

    End Sub


    ' Handles DELETE Button
    Private Sub Btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Delete.Click

        ' Checking user has permission to delete from database
        If m_User_Permissions.CanGroup = False Then
            ' CanGroup skips the remaining checks; without it, CanRefresh and an active session
            ' are both required.
            If m_User_Permissions.CanRefresh = True Then
                If My.Forms.Main.CheckInSession(Me.BS_Semesters, Me.MyDSet, "Semesters") = False Then
                    MessageDialogs.CustomMsgBox("Please contact the database administrator", 0, 0, False, DialogResult.OK)
                    Exit Sub
                End If
            Else
                MessageDialogs.CustomMsgBox("Please contact the database administrator", 0, 0, False, DialogResult.OK)
                Exit Sub
            End If
        End If

        ' Check for a record to delete
        If Me.BS_Semesters.Count = 0 Then
            MessageDialogs.CustomMsgBox("No record to delete!", 3, 0, False, DialogResult.OK)
            Exit Sub
        End If

        ' Check current semester is not set to demo

        ' If current year is demo, disallow edits.
        Dim DemoTestAdapter As New SqlClient.SqlDataAdapter(("SELECT * FROM Semesters"), Me.Cns)
        DemoTestAdapter.Fill(MyDSet.Tables("Semesters"))
        If Me.Txt_Semester.Text = MyDSet.Tables("Semesters").Rows(7).Item("UniNum") Then
            MessageDialogs.CustomMsgBox("Current Semster is set to Demo, please choose another current semester before editing or deleting the demo semester", 3, 0, False, DialogResult.OK)
            Exit Sub
        End If


        ' Confirm record deletion.
        Dim res As DialogResult

        MessageDialogs.CustomMsgBox("Are you sure?", 3, 0, True, res)
        If res = Windows.Forms.DialogResult.No Then Exit Sub

        ' Perform record deletion.
        Dim DelRow As DataRowView = CType(Me.BS_Semesters.Current, DataRowView)
        Try
            ' The delete is sent at once, with no End step, and is timestamped through
            ' RowUpdating.
            Me.BS_Semesters.RemoveCurrent()
            Me.MyAdapter.Update(MyDSet.Tables("Semesters"))

        Catch ex As Exception
            DelRow.Row.RejectChanges()
            MessageDialogs.CustomMsgBox("Unable to Delete Record, SQL Error", 3, 0, False, DialogResult.OK)
            Exit Sub
        End Try

    End Sub

    ' Handles the Close Button
    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Txt_Heirachy_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txt_Heirachy.Validating

        ' Negative numbers are rejected, so "-1" keeps focus in the box.
        If IsNumeric(Me.Txt_Heirachy.Text) AndAlso Me.Txt_Heirachy.Text < 0 Then
            e.Cancel = True
        End If

        Try
            ' The implicit conversion throws for empty, non-numeric or out-of-range text such as
            ' "abc" or "3000000000", which cancels validation; "2.5" converts to 2 and passes.
            Dim Eval As Integer = Me.Txt_Heirachy.Text
        Catch ex As Exception
            e.Cancel = True
        End Try

    End Sub

    Private Sub Txt_Heirachy_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Heirachy.TextChanged

    End Sub
End Class
