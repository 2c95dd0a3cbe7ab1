''' <summary>
''' Lets the user choose one of six database tables, loads it into a shared dataset through one
''' reusable adapter, and shows it in a grid so the Deactive flag of selected rows can be flipped
''' and saved. Changes in the combo boxes rewrite the adapter's select text and refill the dataset,
''' and grid selection events set the button caption and CurrentDeactiveValue, which the button
''' handler then writes. The Subject and Student Class choices are filtered by a current year read
''' from Status_Table, and Student Class is also filtered by the student picked in Cmb_Students,
''' which is filled from Accounts_Table at load. While the form is open it disables a main menu item
''' and closes the other MDI children whenever it gains focus.
''' </summary>
Public Class Activate_Items

    ''' <summary>
    ''' Every load into this dataset is preceded by Clear, so it holds rows for only one chosen
    ''' table at a time.
    ''' </summary>
    Dim g_DataSet As New SchemaLoadedDataSet(My.Main2.Main.GetFilePath)
    ''' <summary>
    ''' Starts with an empty DataMember, which is set to ItemSelect after each fill so the grid
    ''' binds to the table just loaded.
    ''' </summary>
    Private BSource As New BindingSource(g_DataSet, String.Empty)
    ''' <summary>
    ''' Holds the database table name mapped from Cmb_Table; it stays Nothing until a table is
    ''' chosen, and Btn_Enable_Click relies on it to pick the table to save.
    ''' </summary>
    Dim ItemSelect As String
    Dim Con As New SqlClient.SqlConnection(My.Main2.Main.ConnectionSource)
    ''' <summary>
    ''' The initial select text is replaced on every table choice; WithEvents lets
    ''' ActiveAdapter_RowUpdating run for each row written back.
    ''' </summary>
    Dim WithEvents ActiveAdapter As New SqlClient.SqlDataAdapter( _
                "Select * From  Activate_Items_Table", Con)
    ''' <summary>
    ''' Kept as the string "True" or "False" and always set to the opposite of the selected row's
    ''' current Deactive value, so a click on Btn_Enable toggles the state.
    ''' </summary>
    Dim CurrentDeactiveValue As String = "False"
    ''' <summary>
    ''' Set during a GotFocus pass so the warning about open child windows is shown once per pass.
    ''' </summary>
    Private Error_Report_Displayed As Boolean = False
    ''' <summary>
    ''' True only while GotFocus is closing the other MDI children, then reset to False.
    ''' </summary>
    Public ClosingForms As Boolean = False
    ''' <summary>
    ''' Reads Status_Table, whose second row supplies the current year used to filter subjects and
    ''' student classes.
    ''' </summary>
    Dim Status_Adapter As New SqlClient.SqlDataAdapter(("select * from Status_Table"), Con)

#Region "Form Event Handlers"

    Private Sub Activate_Items_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Activate_Items_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        My.Main2.Main.MakeInactiveMenuItem.Enabled = False

    End Sub

    Private Sub Activate_Items_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        My.Main2.Main.MakeInactiveMenuItem.Enabled = True
        Me.Dispose()
    End Sub

    Private Sub Activate_Items_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        My.Main2.Main.MakeInactiveMenuItem.Enabled = False
        ' ClosingForms is raised before the other children are closed and lowered once they are
        ' all closed.
        ClosingForms = True
        Dim frm As Form
        ' A count above one means at least one MDI child besides this form is open.
        If My.Main2.Main.MdiChildren.Length > 1 And Error_Report_Displayed = False Then
            Error_Report_Displayed = True
            MessageDialogs.ShowMessageBox("Please close off any child windows that are open in the background", 3, 0, False, DialogResult.OK)
        End If
        ' Every child whose Name differs from this form is closed, so this form is left as the
        ' only MDI child.
        For Each frm In My.Main2.Main.MdiChildren
            If frm.Name <> "Activate_Items" Then
                frm.Close()
            End If
        Next
        ClosingForms = False
        Error_Report_Displayed = False
    End Sub

    Private Sub Activate_Items_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        DataGridView1.ShowRowErrors = False
        With Cmb_Table.Items
            .Add("Equipment")
            .Add("Staff")
            .Add("Students")
            .Add("Class")
            .Add("Subjects")
            .Add("Student Class")
        End With
        My.Main2.Main.MakeInactiveMenuItem.Enabled = False
        ' The builder derives its commands from the adapter's select text at this point;
        ' Btn_Enable_Click builds a fresh builder before each save so commands follow the table
        ' loaded by then.
        Dim Active_Command_Builder As New SqlClient.SqlCommandBuilder(ActiveAdapter)
        ActiveAdapter.UpdateCommand = Active_Command_Builder.GetUpdateCommand
        'uses a sub to get a list of students from the accounts table
        Fill_Student_Combo()
    End Sub

    Private Sub Activate_Items_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged
    End Sub

#End Region

#Region "Datagrid"

    Private Sub ActiveAdapter_RowUpdating(ByVal sender As Object, ByVal e As System.Data.SqlClient.SqlRowUpdatingEventArgs) Handles ActiveAdapter.RowUpdating
        ' Hands every row the adapter is about to write to Main.TimeStamp along with the event
        ' arguments.
        My.Main2.Main.TimeStamp(e.Row.ToString, e.Row, e)
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub DataGridView1_CellErrorTextNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellErrorTextNeededEventArgs) Handles DataGridView1.CellErrorTextNeeded

    End Sub

    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError

    End Sub

    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged
        Try


            ' Deactive values are compared as strings; with no selected row or no Deactive column
            ' the access throws and the Catch falls back to the Deactivate caption.
            If DataGridView1.SelectedRows(0).Cells("Deactive").Value = "True" Then
                Btn_Enable.Text = "ACTIVATE"
                CurrentDeactiveValue = "False"
            Else
                Btn_Enable.Text = "Deactivate"
                CurrentDeactiveValue = "True"
            End If

        Catch
            Btn_Enable.Text = "Deactivate"
            CurrentDeactiveValue = "True"
        End Try

    End Sub

#End Region

#Region "Buttons"

    ''' <summary>
    ''' The Do loop normally runs a single pass ending at Exit Do; only the sharing-conflict retry
    ''' uses Continue Do to run it a second time.
    ''' </summary>
    Private Sub Btn_Enable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Enable.Click

        Dim SharingProblem As Boolean = False
        Do
            Dim CurrentPermissions As Main.UserPermissions = Nothing
            Dim AdminPermissions As Main.UserPermissions = My.Main2.Main.GetPermissions
            CurrentPermissions = AdminPermissions

            ' Users with CanSort go straight on; anyone else needs CanEdit and a True result from
            ' CheckInSession, or the handler stops with a privileges message.
            If CurrentPermissions.CanSort = False Then
                If CurrentPermissions.CanEdit = True Then
                    If My.Main2.Main.CheckInSession(BSource, g_DataSet, ItemSelect) = False Then
                        MessageDialogs.ShowMessageBox("Action" & " Please Contact" & " Sys Admin" & " Insufficent Privileges", 0, 0, False, DialogResult.OK)
                        Return
                    End If
                Else
                    MessageDialogs.ShowMessageBox("Action" & " Please Contact" & " Sys Admin" & " Insufficent Privileges", 0, 0, False, DialogResult.OK)
                    Return
                End If
            End If
            Try
                ' Staff rows are blocked when their Student_ID is the placeholder text, or when it
                ' matches the signed-in user name ignoring case, so "jsmith" against "JSMITH" is
                ' refused.
                If ItemSelect = "Staff_Table" Then
                    If DataGridView1.SelectedRows(0).Cells("Student_ID").Value = "No ID Attached" Then
                        MessageDialogs.ShowMessageBox("No ID Attached", 0, 0, False, DialogResult.OK)
                        Exit Do
                    Else
                        Dim Holder As String
                        Holder = DataGridView1.SelectedRows(0).Cells("Student_ID").Value
                        If Holder.ToUpper = CurrentPermissions.UserName.ToUpper Then
                            MessageDialogs.ShowMessageBox("You are not able to make changes to your own ID", 0, 0, False, DialogResult.OK)
                            Exit Do
                        End If
                    End If
                End If

                Dim bnk_con As New SqlClient.SqlConnection(My.Main2.Main.ConnectionSource)
                Dim c_dset As New SchemaLoadedDataSet(My.Main2.Main.GetFilePath)
                ' Class_Table rows are loaded into c_dset's Subject_Table, which CheckConflict
                ' consults below for Student Class rows.
                Dim student_a As New SqlClient.SqlDataAdapter("select * from Class_Table", bnk_con)
                student_a.Fill(c_dset.Tables("Subject_Table"))


                ' A new builder bound to ActiveAdapter matches the select text set by the most
                ' recent table load before GetAdaptorCommands is called.
                Dim deact_builder As New SqlClient.SqlCommandBuilder(ActiveAdapter)
                My.Main2.Main.GetAdaptorCommands(ActiveAdapter)

                Try
                    ' Deactivating a student class first reads every row with the same Year and
                    ' Class, taking the year from the IDCol cell; any row whose Deactive is still
                    ' "False" stops the change.
                    If ItemSelect = "Student_Class_Table" And Btn_Enable.Text = "Deactivate" Then
                        Dim SearchCommand As New SqlClient.SqlCommand("Select * FROM Student_Class_Table WHERE Year = @Year AND Class = @Class", bnk_con)
                        SearchCommand.Parameters.AddWithValue("@Year", Convert.ToString(Me.DataGridView1.CurrentRow.Cells("IDCol").Value))
                        SearchCommand.Parameters.AddWithValue("@Class", Convert.ToString(Me.DataGridView1.CurrentRow.Cells("Class_Col").Value))
                        Dim SearchData As SqlClient.SqlDataReader
                        bnk_con.Open()
                        SearchData = SearchCommand.ExecuteReader
                        If SearchData.HasRows = True Then
                            While SearchData.Read
                                If SearchData("Deactive") = "False" Then
                                    MessageDialogs.ShowMessageBox("Some Students are still Active in this class." & vbCrLf & "They Must be Inactivated Before the Class can be Deactivated", 3, 0, False, DialogResult.OK)
                                    bnk_con.Close()
                                    Return
                                End If
                            End While
                        ElseIf Me.DataGridView1.SelectedRows.Count > 1 Then
                            MessageDialogs.ShowMessageBox("Currently more than one item has been selected. Please select only one item, and only one allocated class.", 3, 0, False, DialogResult.OK)
                            bnk_con.Close()
                            Exit Do

                        End If
                    End If
                    bnk_con.Close()
                Catch
                    bnk_con.Close()
                End Try


                ' With several rows selected each one gets CurrentDeactiveValue, except Student
                ' Class rows for which CheckConflict returns Ticks above -1. This path has no
                ' retry, so a failed Update falls to the outer Catch.
                If Me.DataGridView1.SelectedRows.Count > 1 Then
                    For Each row As DataGridViewRow In DataGridView1.SelectedRows
                        If Cmb_Table.Text = "Student Class" Then
                            Dim ConflictResult As Main.LookupResult = c_dset.CheckConflict("Subject_Table", "IDCol", "IDCol", CStr(row.Cells("IDCol").Value))
                            If ConflictResult.Ticks > -1 Then
                                Continue For
                            End If
                        End If
                        row.Cells("Deactive").Value = CurrentDeactiveValue

                    Next
                    BSource.EndEdit()
                    ActiveAdapter.Update(g_DataSet.Tables(ItemSelect))

                Else
                    ' With no row selected nothing is changed.
                    If DataGridView1.SelectedRows.Count < 1 Then
                        Exit Do
                    Else
                        If Cmb_Table.Text = "Student Class" Then
                            Dim ConflictResult As Main.LookupResult = c_dset.CheckConflict("Subject_Table", "IDCol", "IDCol", CStr(DataGridView1.SelectedRows(0).Cells("IDCol").Value))
                            ' A conflict on the single selected Student Class row ends the click
                            ' without a message or a change.
                            If ConflictResult.Ticks > -1 Then
                                Exit Do
                            End If

                        End If

                        DataGridView1.SelectedRows(0).Cells("Deactive").Value = CurrentDeactiveValue

                    End If
                    ' EndEdit pushes the pending grid edit into its DataRow; without it Update
                    ' would not see the new Deactive value.
                    BSource.EndEdit()
                    Try
                        ActiveAdapter.Update(g_DataSet.Tables(ItemSelect))
                    Catch
                        ' On the first failure the table is reloaded from the database and the
                        ' whole pass runs again, permission checks included. SharingProblem stops
                        ' a second retry, and a second failure is reported and the edit undone.
                        If SharingProblem = False Then
                            My.Main2.Main.SetStatusMessage("Please Wait ....Sharing Conflict... Retrying...")
                            ActiveAdapter.Fill(g_DataSet.Tables(ItemSelect))
                            My.Main2.Main.ClearStatusMessage()
                            SharingProblem = True
                            Continue Do
                        Else
                            g_DataSet.Tables(ItemSelect).RejectChanges()
                            MessageDialogs.ShowMessageBox("The change could not be saved. Please try again.", 3, 0, False, DialogResult.OK)
                            Exit Do
                        End If
                    End Try
                    ' The caption is refreshed from the value just saved: a row now "True" shows
                    ' ACTIVATE and sets the next value to "False".
                    If DataGridView1.SelectedRows(0).Cells("Deactive").Value = "True" Then
                        Btn_Enable.Text = "ACTIVATE"
                        CurrentDeactiveValue = "False"
                    Else
                        Btn_Enable.Text = "Deactivate"
                        CurrentDeactiveValue = "True"
                    End If
                End If
            Catch
                ' Catches any failure in the pass, such as a missing cell or a failed multi-row
                ' Update, and reports it without retrying.
                MessageDialogs.ShowMessageBox("The change could not be saved. Please try again.", 3, 0, False, DialogResult.OK)
            End Try


            ' Ends the loop after one full pass; only Continue Do inside the Update Catch skips
            ' this.
            Exit Do
        Loop


    End Sub

#End Region

#Region "Combo"

    Private Sub Combo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmb_Table.MouseUp, Cmb_Students.MouseUp

    End Sub

    ''' <summary>
    ''' Maps each display name to its table name and enables Cmb_Students only for Student Class;
    ''' text that matches no entry leaves ItemSelect as it was.
    ''' </summary>
    Private Sub Cmb_Table_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Table.SelectedValueChanged
        Cmb_Students.Enabled = False

        If Cmb_Table.Text = "Equipment" Then
            ItemSelect = "Equipment_Table"
        ElseIf Cmb_Table.Text = "Staff" Then
            ItemSelect = "Staff_Table"
        ElseIf Cmb_Table.Text = "Students" Then
            ItemSelect = "Accounts_Table"
        ElseIf Cmb_Table.Text = "Class" Then
            ItemSelect = "Class_Table"
        ElseIf Cmb_Table.Text = "Subjects" Then
            ItemSelect = "Subject_Table"

        ElseIf Cmb_Table.Text = "Student Class" Then
            ItemSelect = "Student_Class_Table"

            Cmb_Students.Enabled = True

        End If


        ' The status message is cleared at the end of the handler, after the load or its error
        ' message.
        My.Main2.Main.SetStatusMessage(modConstants.Load_Data)
        Try
            ' Staff is loaded in full and the IDCol column is removed from the grid after binding.
            If ItemSelect = "Staff_Table" Then
                g_DataSet.Clear()
                ActiveAdapter.SelectCommand.Connection = Con
                ActiveAdapter.SelectCommand.CommandText = "Select * From " & ItemSelect
                ActiveAdapter.Fill(g_DataSet.Tables(ItemSelect))
                BSource.DataMember = ItemSelect
                DataGridView1.DataSource = BSource
                DataGridView1.Columns.Remove("IDCol")

            ElseIf ItemSelect = "Subject_Table" Then
                Status_Adapter.Fill(g_DataSet.Tables("Status_Table"))
                Dim Current_Status As String
                Try
                    ' The current year comes from the second row (index 1) of Status_Table; with
                    ' fewer rows or a null value the Catch leaves it empty, and empty or "New"
                    ' stops the load.
                    Current_Status = g_DataSet.Tables("Status_Table").Rows(1).Item("Current_Year")
                Catch
                    Current_Status = String.Empty
                End Try
                If Current_Status = String.Empty Or Current_Status = "New" Then
                    MessageDialogs.ShowMessageBox("Subject Years have not been set yet." & Environment.NewLine & "Please use 'Assign New Subject Year' in the 'File' Menu.", 3, 0, False, DialogResult.OK)
                    Return
                Else
                    g_DataSet.Clear()
                    ActiveAdapter.SelectCommand.Connection = Con
                    ActiveAdapter.SelectCommand.CommandText = "Select * From " & ItemSelect & " Where (Year = @Year)"
                    ' Parameters are cleared because the same SelectCommand is reused, and
                    ' parameters from an earlier load would otherwise stay attached.
                    ActiveAdapter.SelectCommand.Parameters.Clear()
                    ActiveAdapter.SelectCommand.Parameters.AddWithValue("@Year", Current_Status)
                    ActiveAdapter.Fill(g_DataSet.Tables(ItemSelect))
                    BSource.DataMember = ItemSelect
                    DataGridView1.DataSource = BSource
                End If


            ElseIf ItemSelect = "Student_Class_Table" Then
                Status_Adapter.Fill(g_DataSet.Tables("Status_Table"))
                Dim Current_Status As String
                Try
                    Current_Status = g_DataSet.Tables("Status_Table").Rows(1).Item("Current_Year")
                Catch
                    Current_Status = String.Empty
                End Try
                If Current_Status = String.Empty Or Current_Status = "New" Then
                    MessageDialogs.ShowMessageBox("Subject Years have not been set yet." & Environment.NewLine & "Please use 'Assign New Subject Year' in the 'File' Menu.", 3, 0, False, DialogResult.OK)
                    Return
                Else
                    g_DataSet.Clear()
                    ActiveAdapter.SelectCommand.Connection = Con
                    ' Rows are limited to the current year and the student shown in Cmb_Students,
                    ' and the Student_ID column is removed since every row shares that value.
                    ActiveAdapter.SelectCommand.CommandText = "Select * From " & ItemSelect & " Where (Year = @Year and Student_ID = @Student_ID)"
                    ActiveAdapter.SelectCommand.Parameters.Clear()
                    ActiveAdapter.SelectCommand.Parameters.AddWithValue("@Year", Current_Status)
                    ActiveAdapter.SelectCommand.Parameters.AddWithValue("@Student_ID", Cmb_Students.Text)
                    ActiveAdapter.Fill(g_DataSet.Tables(ItemSelect))
                    BSource.DataMember = ItemSelect
                    DataGridView1.DataSource = BSource
                    DataGridView1.Columns.Remove("Student_ID")

                End If

            Else
                ' Equipment, Accounts and Class tables are loaded in full with no filter.
                g_DataSet.Clear()
                ActiveAdapter.SelectCommand.Connection = Con
                ActiveAdapter.SelectCommand.CommandText = "Select * From " & ItemSelect
                ActiveAdapter.Fill(g_DataSet.Tables(ItemSelect))
                BSource.DataMember = ItemSelect
                DataGridView1.DataSource = BSource

            End If
        Catch
            MessageDialogs.ShowMessageBox("The selected table could not be loaded. Please try again.", 3, 0, False, DialogResult.OK)
        End Try

        My.Main2.Main.ClearStatusMessage()
    End Sub

    ''' <summary>
    ''' Reads the grid selection to set the button. Several rows with the same Deactive value and no
    ''' new row keep it enabled, for example three "True" rows give ACTIVATE with next value
    ''' "False"; a mixed selection disables it. Index follows the loop position to test IsNewRow,
    ''' and any error is ignored.
    ''' </summary>
    Private Sub Cmb_Table_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Table.SelectedIndexChanged
        Dim Row As New DataGridViewRow
        Dim Index As Long
        Index = 0
        Try
            Btn_Enable.Enabled = True
            If DataGridView1.SelectedRows.Count > 1 Then
                CurrentDeactiveValue = DataGridView1.SelectedRows(0).Cells("Deactive").Value.ToString
                For Each Row In DataGridView1.SelectedRows
                    If Not (Row.Cells("Deactive").Value.ToString = CurrentDeactiveValue) Or DataGridView1.SelectedRows(CInt(Index)).IsNewRow Then
                        Btn_Enable.Enabled = False
                        Exit For
                    End If
                    Index += 1
                Next
                If CurrentDeactiveValue = "True" Then
                    Btn_Enable.Text = "ACTIVATE"
                    CurrentDeactiveValue = "False"
                Else
                    Btn_Enable.Text = "Deactivate"
                    CurrentDeactiveValue = "True"
                End If
            ElseIf DataGridView1.SelectedRows.Count < 1 Then
                Return
            ElseIf DataGridView1.SelectedRows(0).IsNewRow Then
                Btn_Enable.Enabled = False
            ElseIf DataGridView1.SelectedRows(0).Cells("Deactive").Value.ToString = "True" Then
                Btn_Enable.Text = "ACTIVATE"
                CurrentDeactiveValue = "False"
            Else
                Btn_Enable.Text = "Deactivate"
                CurrentDeactiveValue = "True"
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Public so it can be called from elsewhere; Fill opens and closes the closed connection
    ''' itself, and the combo displays each account's IDCol value.
    ''' </summary>
    Public Sub Fill_Student_Combo()
        Dim bnk_con As New SqlClient.SqlConnection(My.Main2.Main.ConnectionSource)
        Dim student_a As New SqlClient.SqlDataAdapter("select * from Accounts_Table", bnk_con)
        Dim members_table As New DataTable("Members")
        members_table.Rows.Clear()
        student_a.Fill(members_table)
        Cmb_Students.DataSource = members_table
        Cmb_Students.DisplayMember = "IDCol"

    End Sub


    ''' <summary>
    ''' Reloads the Student Class rows when another student is picked, but only while Cmb_Table
    ''' shows Student Class; it repeats that branch of Cmb_Table_SelectedValueChanged and ignores
    ''' load errors without a message.
    ''' </summary>
    Private Sub Cmb_Students_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Students.SelectedValueChanged
        If Cmb_Table.Text = "Student Class" Then
            ItemSelect = "Student_Class_Table"

            My.Main2.Main.SetStatusMessage(modConstants.Load_Data)
            Try
                Status_Adapter.Fill(g_DataSet.Tables("Status_Table"))
                Dim Current_Status As String
                Try
                    Current_Status = g_DataSet.Tables("Status_Table").Rows(1).Item("Current_Year")
                Catch
                    Current_Status = String.Empty
                End Try
                If Current_Status = String.Empty Or Current_Status = "New" Then
                    MessageDialogs.ShowMessageBox("Subject Years have not been set yet." & Environment.NewLine & "Please use 'Assign New Subject Year' in the 'File' Menu.", 3, 0, False, DialogResult.OK)
                    Return
                Else
                    g_DataSet.Clear()
                    ActiveAdapter.SelectCommand.Connection = Con
                    ActiveAdapter.SelectCommand.CommandText = "Select * From " & ItemSelect & " Where (Year = @Year and Student_ID = @Student_ID)"
                    ActiveAdapter.SelectCommand.Parameters.Clear()
                    ActiveAdapter.SelectCommand.Parameters.AddWithValue("@Year", Current_Status)
                    ActiveAdapter.SelectCommand.Parameters.AddWithValue("@Student_ID", Cmb_Students.Text)
                    ActiveAdapter.Fill(g_DataSet.Tables(ItemSelect))
                    BSource.DataMember = ItemSelect
                    DataGridView1.DataSource = BSource
                    DataGridView1.Columns.Remove("Student_ID")

                End If
            Catch
            End Try

            My.Main2.Main.ClearStatusMessage()
        End If
    End Sub

#End Region

End Class
