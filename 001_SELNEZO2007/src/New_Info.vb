Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.Win32

Public Class New_Info

    Private Sub New_Info_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Main.MakeInactiveMenuItem.Enabled = False
    End Sub

    'Description: Form Closed event procedure that re-enables the menu item on the main form and releases this form.
    Private Sub New_Info_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Main.MakeInactiveMenuItem.Enabled = True
        Me.Dispose()
    End Sub

    'Description: Form Load event procedure that builds and populates this form.
    Private Sub New_Info_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Clean up after activated event(s)
        Main.MakeInactiveMenuItem.Enabled = False

        Dim UserPermissions As Main.UserPermissions  'Declare Permission Object
        Dim EditPermissions As Main.UserPermissions  'Declare another Permission Object


        'Run the main form load if and only if a dataset is in a known working and good state
        If Main.ConnectionSource <> String.Empty Then

            'Declare the Objects in the connection string object
            Dim Connection As New SqlClient.SqlConnection(CStr(Main.ConnectionSource))
            Dim Adapter As New SqlClient.SqlDataAdapter("SELECT * FROM tbl_selnezo", Connection)
            Dim Adapter2 As New SqlClient.SqlDataAdapter("SELECT * FROM tbl_authorizer", Connection)

            'Load the Dataset file with the current dataset
            Dim [Set] As New BackupDataSet(CStr(Main.GetFilePath))

            'Tell the enduser what the main project is doing and find the current semester as recorded in the user's registry settings
            Main.SetStatusMessage("Preparing components...")

            'open the subkey
            Dim subkey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(StringLookup.GetString(707918471))
            ' CreateSubKey opens the key or creates it if absent. GetValue then returns Nothing
            ' for a missing value instead of failing.
            Dim key = subkey.CreateSubKey(StringLookup.GetString(707918499))

            'Main project needs to determine the current semester and store it as a string
            Dim CurrentSemester As String = key.GetValue(StringLookup.GetString(707918526))
            key.Close()
            subkey.Close()

            'Import the datasets into memory
            Me.Cmb_Role.DataSource = [Set].Tables(StringLookup.GetString(707898832))
            ' The combo box is bound before Fill, so rows added to the table appear in it.
            Me.Cmb_Role.DisplayMember = StringLookup.GetString(707895595)
            ' Fill opens the closed connection and closes it again afterwards.
            Adapter.Fill([Set].Tables(StringLookup.GetString(707898832)))
            Adapter2.Fill([Set].Tables(StringLookup.GetString(707895356)))

            'Start Clean
            Me.Txt_Name.Text = String.Empty
            Me.Txt_Address.Text = String.Empty
            Me.Cmb_Role.Text = String.Empty
            Me.Txt_Fax.Text = String.Empty
            Me.Txt_Phone.Text = String.Empty
            Me.Txt_Email.Text = String.Empty
            Me.Txt_Term.Text = String.Empty
            Me.Cmb_Semester.Text = String.Empty
            Me.Cmb_Backup.Text = String.Empty
            Me.Txt_Path.Text = String.Empty

            'Populate the Backup ComboBox with its values
            With Me.Cmb_Backup.Items
                ' The combo box is a drop-down list, so assigning Text only selects an existing
                ' item. A stored backup value shows only if it equals one of these entries; the
                ' empty entry lets an empty value display.
                .Add(String.Empty)
                .Add(StringLookup.GetString(707917406))
                .Add(StringLookup.GetString(707862702))
            End With

            'Populate the Semester information for this SELNEZO.
            Adapter2.Fill([Set].Tables(StringLookup.GetString(707895356)))
            ' The empty first entry lets an unset semester display; every other entry comes from
            ' an authorizer row.
            Me.Cmb_Semester.Items.Add(String.Empty)

            'Fill the Semester Box with the authorizer list
            Dim Iterator As DataRow

            For Each Iterator In [Set].Tables(StringLookup.GetString(707895356)).Rows
                Me.Cmb_Semester.Items.Add(Iterator.Item(StringLookup.GetString(707889547)))
            Next


            'Determine if the form is in EDIT MODE so that we have to fill some forms
            If Main.GetFormMode = StringLookup.GetString(707893228) Then

                'Variable that stores the query for the SELNEZO Table
                Dim SelnezoString As String = StringLookup.GetString(707918421)

                Dim Adapter3 As New SqlClient.SqlDataAdapter(SelnezoString, Connection)

                Adapter3.Fill([Set].Tables(StringLookup.GetString(707898510)))

                ' Index order is the row order of the record table: 0 name, 1 role, 2 address, 3
                ' phone, 4 email, 5 fax, 6 backup, 7 semester, 8 term, 9 path. OK_Button_Click
                ' uses the same mapping to save, so change both together.
                Dim TextHolder(9) As Windows.Forms.Control

                TextHolder(0) = Me.Txt_Name
                TextHolder(1) = Me.Cmb_Role
                TextHolder(2) = Me.Txt_Address
                TextHolder(5) = Me.Txt_Fax
                TextHolder(3) = Me.Txt_Phone
                TextHolder(4) = Me.Txt_Email
                TextHolder(6) = Me.Cmb_Backup
                TextHolder(7) = Me.Cmb_Semester
                TextHolder(8) = Me.Txt_Term
                TextHolder(9) = Me.Txt_Path

                Dim counter As Integer

                ' The record table keeps one field per row, so row N's value column fills
                ' TextHolder(N). If a value is DBNull, CStr raises a type mismatch (Err 13) and
                ' that control is cleared. Any other failure, such as fewer than ten rows, leaves
                ' the control empty from the reset above.
                For counter = 0 To 9
                    Try
                        TextHolder(counter).Text = CStr([Set].Tables(StringLookup.GetString(707898510)).Rows(counter).Item(StringLookup.GetString(707898527)))
                    Catch ex As System.Exception
                        If Err.Number = 13 Then
                            TextHolder(counter).Text = String.Empty
                        End If
                    End Try
                Next

                If Not TextHolder(8).Text = StringLookup.GetString(707898539) And Not TextHolder(8).Text = String.Empty Then
                    Lbl_Semester.Text = TextHolder(8).Text
                Else : Lbl_Semester.Text = StringLookup.GetString(707863125)
                End If

                'Populate the Classes
                Me.Txt_Name = CType(TextHolder(0), Windows.Forms.TextBox)
                Me.Txt_Address = CType(TextHolder(2), Windows.Forms.TextBox)
                Me.Cmb_Role = CType(TextHolder(1), Windows.Forms.ComboBox)
                Me.Txt_Fax = CType(TextHolder(5), Windows.Forms.TextBox)
                Me.Txt_Phone = CType(TextHolder(3), Windows.Forms.TextBox)
                Me.Txt_Email = CType(TextHolder(4), Windows.Forms.TextBox)
                Me.Cmb_Semester = CType(TextHolder(7), Windows.Forms.ComboBox)
                Me.Cmb_Backup = CType(TextHolder(6), Windows.Forms.ComboBox)
                Me.Txt_Term = CType(TextHolder(8), Windows.Forms.TextBox)
                Me.Txt_Path = CType(TextHolder(9), Windows.Forms.TextBox)

            End If

            'Enable the path controls only for the matching backup selection
            If Me.Cmb_Backup.Text = StringLookup.GetString(707917406) Then

                Me.Txt_Path.Enabled = True
                Me.Btn_Change_Path.Enabled = True

            Else
                Me.Txt_Path.Enabled = False
                Me.Btn_Change_Path.Enabled = False

            End If

            'Checking to see if the current user has permission to edit SELNEZO information
            EditPermissions = Main.GetPermissions

            ' These settings are overwritten by the permission block after the End If.
            If EditPermissions.UserName = StringLookup.GetString(707898001) Then
                Me.Txt_Name.Enabled = True
                Me.Txt_Address.Enabled = True
                Me.Txt_Phone.Enabled = True
                Me.Txt_Fax.Enabled = True
                Me.Txt_Email.Enabled = True
                Me.Cmb_Role.Enabled = True
                Me.Cmb_Backup.Enabled = True
                Me.Cmb_Semester.Enabled = True
                Me.Txt_Term.Enabled = True
            Else
                Me.Txt_Name.Enabled = False
                Me.Txt_Address.Enabled = False
                Me.Txt_Phone.Enabled = False
                Me.Txt_Fax.Enabled = False
                Me.Txt_Email.Enabled = False
                Me.Cmb_Role.Enabled = False
                Me.Cmb_Backup.Enabled = False
                Me.Cmb_Semester.Enabled = False
                Me.Txt_Term.Enabled = False
            End If

            'Tell the enduser task is complete
            Main.ClearStatusMessage()

        End If


        'Checking to see if the current user has permission to add or edit SELNEZO information
        UserPermissions = Main.GetPermissions

        ' This check runs whether or not a connection source exists and comes last, so it alone
        ' decides the final enabled state. It upper-cases the name before comparing. The path
        ' controls are not touched here; only the backup selection enables them.
        If UCase(UserPermissions.UserName) = StringLookup.GetString(707898001) Then

            'The user is a administrator and should have full access to any form of change
            'Handle the SELNEZO form components
            Me.Txt_Name.Enabled = True
            Me.Txt_Address.Enabled = True
            Me.Txt_Fax.Enabled = True
            Me.Cmb_Role.Enabled = True
            Me.Txt_Email.Enabled = True
            Me.Txt_Phone.Enabled = True
            Me.Cmb_Backup.Enabled = True
            Me.Cmb_Semester.Enabled = True
            Me.Txt_Term.Enabled = True

        Else

            'User Does not have enough permission so tell them and don't let them change the data
            Dim title As String = StringLookup.GetString(707862713)
            Dim messagestyle As Integer = MsgBoxStyle.YesNoCancel
            Dim xpos As Integer = 0
            Dim help As Boolean = False
            Dim Response As DialogResult = System.Windows.Forms.DialogResult.OK

            ' Non-administrators still get the form, only with every editable field disabled
            ' below.
            Dialogs.CommonDialogBox(title, messagestyle, xpos, help, Response)

            'Handle the interface in this form
            Me.Txt_Name.Enabled = False
            Me.Txt_Address.Enabled = False
            Me.Txt_Fax.Enabled = False
            Me.Cmb_Role.Enabled = False
            Me.Txt_Email.Enabled = False
            Me.Txt_Phone.Enabled = False
            Me.Cmb_Backup.Enabled = False
            Me.Cmb_Semester.Enabled = False
            Me.Txt_Term.Enabled = False

        End If

    End Sub

    'Description: This handles the OK task which simply saves the current data back into the database
    ' and updates the main form accordingly.
    Private Sub OK_Button_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles OK_Button.Click

        Dim cnt As Integer   'Declare loop counter
        ' DBFilePath also feeds the main window title, which drops its last four characters. For
        ' example, "C:\Data\selnezo.mdf" becomes "C:\Data\selnezo". Paths shorter than four characters
        ' make Strings.Left raise ArgumentException.
        Dim DBFilePath As String = CStr(Main.GetDBFilePath)
        Dim Connection As New SqlClient.SqlConnection(StringLookup.GetString(707918572) & DBFilePath & StringLookup.GetString(707918367))

        'Open the Database
        Connection.Open()
        Try

        Dim SelnezoString As String = StringLookup.GetString(707918421)
        Dim Adapter As New SqlClient.SqlDataAdapter(SelnezoString, Connection)
        Dim XMLSet As New BackupDataSet(CStr(Main.GetFilePath))
        Dim CMD As New SqlClient.SqlCommand    'Declare SQLCommand
        Dim CMDB As New SqlClient.SqlCommandBuilder

        ' The command builder derives insert, delete and update statements from the SELECT. That
        ' SELECT must return a key or unique column, or GetUpdateCommand raises
        ' InvalidOperationException.
        CMDB.DataAdapter = Adapter
        With Adapter
            .InsertCommand = CMDB.GetInsertCommand()
            .DeleteCommand = CMDB.GetDeleteCommand()
            .UpdateCommand = CMDB.GetUpdateCommand()
            .UpdateCommand.Connection = Connection
        End With

        Adapter.Fill(XMLSet.Tables(StringLookup.GetString(707898510)))

        ' Must match the index-to-row mapping used in New_Info_Load, or fields are saved into the
        ' wrong rows.
        Dim TextHolder(9) As Windows.Forms.Control

        TextHolder(0) = Me.Txt_Name
        TextHolder(1) = Me.Cmb_Role
        TextHolder(2) = Me.Txt_Address
        TextHolder(5) = Me.Txt_Fax
        TextHolder(3) = Me.Txt_Phone
        TextHolder(4) = Me.Txt_Email
        TextHolder(7) = Me.Cmb_Semester
        TextHolder(6) = Me.Cmb_Backup
        TextHolder(8) = Me.Txt_Term
        TextHolder(9) = Me.Txt_Path

        ' Requires at least ten rows in the record table. Unlike the load loop, nothing catches
        ' IndexOutOfRangeException here.
        For cnt = 0 To 9
            XMLSet.Tables(StringLookup.GetString(707898510)).Rows(cnt).Item(StringLookup.GetString(707898527)) = TextHolder(cnt).Text
        Next

        'Record who last updated the record and when
        AddHandler Adapter.RowUpdating, New SqlClient.SqlRowUpdatingEventHandler(AddressOf Me.Adapter_RowUpdating)
        Adapter.Update(XMLSet.Tables(StringLookup.GetString(707898510)))

        'Strip off the file extension from the path
        Main.Text = CStr(StringLookup.GetString(707918222) & XMLSet.Tables(StringLookup.GetString(707898510)).Rows(0).Item(StringLookup.GetString(707898527)) & StringLookup.GetString(707918257) & Strings.Left(DBFilePath, Len(DBFilePath) - 4) & StringLookup.GetString(707887580))

        'Find the highest InTurn value so that the report menus match the current SELNEZO

        Dim InTurn As Integer = 0 'Declare InTurn Object

        'Reset Object Connection to use the Central Location with the database

        Dim LastConnection As New SqlClient.SqlConnection(CStr(Main.ConnectionSource))
        Dim LastAdapter As SqlClient.SqlDataAdapter

        LastAdapter = New SqlClient.SqlDataAdapter("SELECT * FROM tbl_authorizer", LastConnection)
        ' Fill opens LastConnection itself and closes it again, since it starts closed.
        LastAdapter.Fill(XMLSet.Tables(StringLookup.GetString(707895356)))

        Dim temp As DataRow
        Dim CurrentTurn As Integer

        ' Keeps the largest turn value. For turns 1, 3 and 2 it gives 3. It stays 0 when there are
        ' no rows, and CInt fails on a DBNull turn.
        For Each temp In XMLSet.Tables(StringLookup.GetString(707917641)).Rows
            CurrentTurn = CInt(temp.Item(StringLookup.GetString(707895641)))
            If CurrentTurn > InTurn Then
                InTurn = CurrentTurn
            End If
        Next

        ' Row 7 holds the semester selection. If it equals the Boss of the authorizer with the
        ' highest turn, only the Close and End Session item is enabled. Any other non-empty value
        ' enables only Synchronize Record Numbers.
        If XMLSet.Tables(StringLookup.GetString(707898510)).Rows(7).Item(StringLookup.GetString(707898527)) <> String.Empty Then
            If XMLSet.Tables(StringLookup.GetString(707898510)).Rows(7).Item(StringLookup.GetString(707898527)) = _
                XMLSet.GetAuthorizerData(StringLookup.GetString(707895356), StringLookup.GetString(707895641), StringLookup.GetString(707889547), _
                                         CStr(InTurn)).Label Then
                Main.CloseAndEndSessionMenuItem.Enabled = True
                Main.SynchronizeRecordNumbersMenuItem.Enabled = False
            Else
                Main.CloseAndEndSessionMenuItem.Enabled = False
                Main.SynchronizeRecordNumbersMenuItem.Enabled = True
            End If
        Else 'The SELNEZO has not been routed properly; neither report menu is available

            Main.CloseAndEndSessionMenuItem.Enabled = False
            Main.SynchronizeRecordNumbersMenuItem.Enabled = False

        End If

        XMLSet.Dispose()

        Finally
            Connection.Close()
        End Try

        ' Close raises FormClosed, which re-enables the main form's menu item that Activated
        ' disabled.
        Me.Close()
        Me.Dispose()

    End Sub

    'Passes each updated row to the main form so that it can be time stamped.
    Private Sub Adapter_RowUpdating(ByVal sender As Object, ByVal e As SqlClient.SqlRowUpdatingEventArgs)
        ' Runs once per changed row before that row's command executes, so changes made through e
        ' apply to that row.
        Main.TimeStamp(e.Row.ToString(), e.Row, e)
    End Sub

    'Cancel_Button_Click is a common end Procedure.
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Dim title As String = StringLookup.GetString(707862571)
        Dim messagestyle As Integer = MsgBoxStyle.YesNoCancel
        Dim xpos As Integer = 0
        Dim help As Boolean = False
        Dim Response As DialogResult = System.Windows.Forms.DialogResult.OK

        ' The form closes whatever the reply, and nothing is saved on this path.
        Dialogs.CommonDialogBox(title, messagestyle, xpos, help, Response)

        Me.Close()
        Me.Dispose()

    End Sub

    'Empty Text Box Change
    Private Sub Text_Empty(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles Txt_Email.TextChanged, Txt_Term.TextChanged
    End Sub

    Private Sub Authorizer_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Backup.SelectedIndexChanged
        If Me.Cmb_Backup.Text = StringLookup.GetString(707917406) Then
            Me.Txt_Path.Enabled = True
            Me.Btn_Change_Path.Enabled = True
        Else
            Me.Txt_Path.Enabled = False
            Me.Btn_Change_Path.Enabled = False
        End If
    End Sub

    'Description: This method lets the user choose the central folder in which the database information is stored.
    Private Sub Btn_Browse_Path(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Change_Path.Click

        Dim dialog As New FolderBrowserDialog
        Dim Response As DialogResult

        dialog.Description = "Browse Central Files and choose folder"

        Response = dialog.ShowDialog()

        If Response = System.Windows.Forms.DialogResult.OK Then
            ' A cancelled browse leaves the current path unchanged.
            Me.Txt_Path.Text = dialog.SelectedPath
        End If

    End Sub

End Class
