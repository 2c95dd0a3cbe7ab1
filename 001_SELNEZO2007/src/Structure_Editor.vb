''' <summary>
''' A Windows form for viewing and editing rows of the Structure table through bound text boxes. One
''' data adapter and one binding source feed a schema-loaded data set, and a binding navigator moves
''' between rows. Load fills the table and builds the insert, update and delete commands, which Save
''' and Delete push back through the same adapter. Edit and Delete first check the user's
''' permissions and session lock, then look up the Role table to stop changes to a structure entry
''' that is still referenced. While an edit is open, the other buttons and the navigator are
''' disabled until Save succeeds.
''' </summary>
Public Class Structure_Editor
    Inherits System.Windows.Forms.Form

    Dim SQLConn As New SqlClient.SqlConnection(Main.ConnectionSource)
    Dim DS As New SchemaLoadedDataSet(Main.GetFilePath)
    ''' <summary>
    ''' Declared WithEvents so that RowUpdating can be handled for every row this adapter writes
    ''' back.
    ''' </summary>
    Private WithEvents MyAdapter As New SqlClient.SqlDataAdapter("SELECT * From Structure", SQLConn)
    Dim BS As New BindingSource(DS, "Structure")
    ''' <summary>
    ''' The navigator shares BS, so moving through rows with it also moves the bound text boxes.
    ''' </summary>
    Dim BN As BindingNavigator = New BindingNavigator(BS)
    Dim Permissions As Main.UserPermissions

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs before each changed row is sent to the server, and hands the row and the event args to
    ''' Main.TimeStamp.
    ''' </summary>
    Private Sub MyAdapter_RowUpdating(ByVal sender As Object, ByVal e As System.Data.SqlClient.SqlRowUpdatingEventArgs) Handles MyAdapter.RowUpdating
        Main.TimeStamp(e.Row.ToString, e.Row, e)
    End Sub

    ''' <summary>
    ''' Publishes this form's adapter, data set and binding source to Main each time the form is
    ''' activated, so that shared menu actions work on whichever editor is in front.
    ''' </summary>
    Private Sub Structure_Editor_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Main.MakeInactiveMenuItem.Enabled = True
        Main.GetChildAdapter = MyAdapter
        Main.GetChildDataSet = DS
        Main.GetChildBind = BS
    End Sub
    Private Sub Structure_Editor_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub
    Private Sub Structure_Editor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When Main reports a fatal state, the form closes without cancelling the pending edit.
        If Main.Fatal = True Then Exit Sub
        BS.CancelEdit()
    End Sub

    Private Sub Structure_Editor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With BN
            ' The navigator's add and delete buttons are hidden, so new rows and deletions can
            ' only come through Btn_Add and Btn_Delete, which check permissions.
            .DeleteItem.Visible = False
            .AddNewItem.Visible = False
            .Dock = DockStyle.Top
        End With
        Me.Controls.Add(BN)
        ' Fill must run first, because the command builder below derives the insert, update and
        ' delete commands from the adapter's SELECT * command.
        MyAdapter.Fill(DS.Tables("Structure"))

        Dim builder As New SqlClient.SqlCommandBuilder(MyAdapter)

        With MyAdapter
            .DeleteCommand = builder.GetDeleteCommand
            .InsertCommand = builder.GetInsertCommand
            .UpdateCommand = builder.GetUpdateCommand
        End With

        ' The bindings are added after the fill, so the text boxes show the first row straight
        ' away.
        Txt_name.DataBindings.Add("text", BS, "Name")
        Txt_Heirachy.DataBindings.Add("text", BS, "Heirachy")
        Txt_ID.DataBindings.Add("text", BS, "ID")

        Permissions = Main.GetPermissions

    End Sub

    Private Sub Btn_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Edit.Click
        Dim Current_Role As String = String.Empty
        Dim SQL_Structure As SqlClient.SqlDataAdapter
        Dim rowinx As Long = -1

        ' When CanSort is false, CanEdit must be true and Main.CheckInSession must succeed.
        ' Otherwise the edit is refused.
        If Not Permissions.CanSort Then
            If Permissions.CanEdit Then
                If Not (Main.CheckInSession(BS, DS, "Structure")) Then
                    RtnMessage(Ex_Lock_ErrMsg, 0, 0, False)
                    Exit Sub
                End If
            Else
                RtnMessage(Ex_Lock_ErrMsg, 0, 0, False)
                Exit Sub
            End If
        End If

        Current_Role = Check_Current_Role()
        ' The user cannot edit the entry whose name matches their own current role.
        If Txt_name.Text = Current_Role Then
            RtnMessage(Ex_Role_WarnMsg, 3, 0, False) : Exit Sub
        End If

        SQL_Structure = New SqlClient.SqlDataAdapter("SELECT * From Role", SQLConn)
        SQL_Structure.Fill(DS.Tables("Role"))

        ' A non-negative result from SearchRow means the hierarchy value was found in Role, so the
        ' edit is blocked.
        rowinx = DS.SearchRow("Role", "Name", "Heirachy", Txt_Heirachy.Text).Ticks
        SQL_Structure.Dispose()

        If rowinx >= 0 Then
            RtnMessage(Ex_Structure_WarnMsg, 3, 0, False) : Exit Sub
        End If

        Txt_name.Enabled = True : Txt_Heirachy.Enabled = True : Txt_ID.Enabled = True : Btn_Save.Enabled = True
        Btn_Add.Enabled = False : Btn_Delete.Enabled = False : Btn_Edit.Enabled = False
        BN.Enabled = False

    End Sub

    Function Check_Current_Role() As String
        Dim Current_User As String = String.Empty
        Dim myCommand As New SqlClient.SqlCommand("Select [First_Role].[Name] FROM [First_Role] INNER JOIN [dbo].[Current_User] ON [First_Role].[ID] = [dbo].[Current_User].[Role]", SQLConn)
        Try
            ' The role is read from the login form's text box. Any exception returns an empty
            ' string and writes a dump.
            Current_User = Login.Txt_Role.Text
        Catch ex As Exception
            RtnMessage(Ex_GenErr_ErrMsg, 3, 0, False)
            Check_Current_Role = String.Empty
            Main.CreateDump()
            Exit Function
        End Try
        Return Current_User
    End Function

    Private Sub Btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Save.Click
        Try
            ' Moving focus between the text boxes makes pending typed values commit to the binding
            ' before EndEdit.
            Txt_name.Focus() : Txt_Heirachy.Focus()
            BS.EndEdit()
            MyAdapter.Update(DS.Tables("Structure"))
            ' The data set is cleared and refilled so that the form shows the values the server
            ' now holds.
            DS.Clear()
            MyAdapter.Fill(DS.Tables("Structure"))
            Txt_name.Enabled = False : Txt_Heirachy.Enabled = False : Txt_ID.Enabled = False : Btn_Save.Enabled = False
            Btn_Add.Enabled = True : Btn_Delete.Enabled = True : Btn_Edit.Enabled = True
            BN.Enabled = True

        Catch ex As Exception
            ' On failure the editing controls stay enabled, so the user can correct the input and
            ' save again.
            RtnMessage(Ex_Structure_WarnMsg & System.Environment.NewLine & Ex_ValChk_WarnMsg, 3, 0, False)
        End Try
    End Sub

    Private Sub Btn_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Add.Click
        ' Adding needs CanZoom. BS.AddNew then creates a blank row that only reaches the database
        ' when Save runs.
        If Not Permissions.CanZoom Then
            RtnMessage(Ex_Lock_ErrMsg, 0, 0, False)
            Exit Sub
        End If
        BS.AddNew()
        Txt_name.Enabled = True : Txt_Heirachy.Enabled = True : Txt_ID.Enabled = True : Btn_Save.Enabled = True
        Btn_Add.Enabled = False : Btn_Edit.Enabled = False : Btn_Delete.Enabled = False
        BN.Enabled = False

    End Sub

    Private Sub Btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Delete.Click
        Dim Current_Role As String
        Dim SQL_Structure As SqlClient.SqlDataAdapter
        Dim rowinx As Long = -1
        Dim DeleteAnswer As DialogResult
        Current_Role = String.Empty
        ' Uses the same pattern as Edit, with CanGroup in place of CanSort and CanRefresh in place
        ' of CanEdit.
        If Not Permissions.CanGroup Then
            If Permissions.CanRefresh Then
                If Not (Main.CheckInSession(BS, DS, "Structure")) Then
                    RtnMessage(Ex_Lock_ErrMsg, 0, 0, False)
                    Exit Sub
                End If
            Else
                RtnMessage(Ex_Lock_ErrMsg, 0, 0, False)
                Exit Sub
            End If
        End If
        Current_Role = Check_Current_Role()

        If Txt_name.Text = Current_Role Then
            RtnMessage(Ex_Role_WarnMsg, 3, 0, False) : Exit Sub
        End If

        SQL_Structure = New SqlClient.SqlDataAdapter("SELECT * From Role", SQLConn)
        SQL_Structure.Fill(DS.Tables("Role"))
        rowinx = DS.SearchRow("Role", "Name", "Name", Txt_Heirachy.Text).Ticks
        SQL_Structure.Dispose()

        If rowinx >= 0 Then
            RtnMessage(Ex_Structure_WarnMsg, 3, 0, False) : Exit Sub
        End If

        ' Stops here when there is no current row to delete.
        If BS.Count < 1 Then RtnMessage(Ex_NoRec_ErrMsg, 3, 0, False) : Exit Sub

        DeleteAnswer = DialogResult.No
        ' DeleteAnswer starts as No, so nothing is removed unless RtnMessage sets it to another value.
        RtnMessage(Del_QueMsg, 1, 0, True, DeleteAnswer)
        If DeleteAnswer = DialogResult.No Then Exit Sub
        ' The row is captured before removal, so that a failed update can restore it.
        Dim DelRow As DataRowView = CType(BS.Current, DataRowView)
        Try
            BS.RemoveCurrent()
            BS.EndEdit()
            MyAdapter.Update(DS.Tables("Structure"))
        Catch exp As Exception
            ' RejectChanges undoes the deletion mark, so the row is restored locally when the
            ' server update fails.
            DelRow.Row.RejectChanges()
            RtnMessage(Ex_GenSQL_ErrMsg, 3, 0, False) : Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Only Txt_Heirachy is validated, using the check string from Get_ValChk_Str.
    ''' </summary>
    Private Sub Structure_Editor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txt_Heirachy.Validating
        Main.ValidateField(sender, e, Get_ValChk_Str)
    End Sub

End Class
