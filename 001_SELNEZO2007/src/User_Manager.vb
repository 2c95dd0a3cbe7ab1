Imports System.Data.SqlClient

''' <summary>
''' Form for viewing and editing rows of tblUSERS and their permission columns. It runs either in
''' browse mode, where the user-name combo lists the loaded rows, or in add mode, where Load starts
''' a new row at once. It shares its adapter, dataset and binding source with the main form whenever
''' it is activated.
''' </summary>
Public Class User_Manager
    ''' <summary>
    ''' Set to True only inside CmbUserName_DropDownClosed, around the position change, and cleared
    ''' again at the end of that handler.
    ''' </summary>
    Private Freedom As Boolean = False
    Public Property Mode As Boolean
        Get
            Return AddUser
        End Get
        Set(ByVal value As Boolean)
            AddUser = value
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the Mode property. A caller sets it to True before the form loads to open
    ''' in add mode. Load copies it into AddMode and resets it to False.
    ''' </summary>
    Private AddUser As Boolean = False
    ''' <summary>
    ''' Connection string and dataset schema source both come from the main form. The adapter's
    ''' default query loads every user, and Load narrows it for anyone other than Administrator.
    ''' </summary>
    Private sqlConn As New SqlConnection(My.Forms.Main.ConnectionSource)
    Private SELNEZO_LTS As New SchemaLoadedDataSet(My.Forms.Main.GetFilePath)
    Private WithEvents MyAdapter As New SqlDataAdapter("SELECT * FROM tblUSERS", sqlConn)

    ''' <summary>
    ''' Every data-bound control on the form binds through this source, so its Current row is the
    ''' user being shown or edited.
    ''' </summary>
    Private BindSrc As New BindingSource(SELNEZO_LTS, "tblUSERS")
    Private BindView As New DataView(SELNEZO_LTS.Tables("tblUSERS"))
    ''' <summary>
    ''' True when the form was opened to add a user. While it is set, FormClosing refuses to close
    ''' with an empty table or unsaved changes, and a successful save closes the form.
    ''' </summary>
    Private AddMode As Boolean
    ''' <summary>
    ''' Shared cast target for the loops over TableLayoutPanel1. It is reassigned for each child
    ''' control.
    ''' </summary>
    Private WithEvents MyControl As ComboBox
    ''' <summary>
    ''' Closing state shared by FormClosing and BtnClose_Click. Yes lets the next close pass without
    ''' asking, No keeps the form open, and None is the initial state.
    ''' </summary>
    Private NotSaved As DialogResult

    ''' <summary>
    ''' Fires once per row during MyAdapter.Update. Load also attaches CheckForDuplicates to the
    ''' same event.
    ''' </summary>
    Private Sub MyAdapter_RowUpdating(ByVal sender As Object, ByVal e As SqlRowUpdatingEventArgs) Handles MyAdapter.RowUpdating
        My.Forms.Main.TimeStamp(e.Row.ToString, e.Row, e)
    End Sub

    ''' <summary>
    ''' Checks a row being inserted or updated against the other non-deleted rows of its table by
    ''' UserName. The comparison ignores case unless the table is case sensitive, so "budi" matches
    ''' "Budi" by default. Only rows loaded into the DataTable are compared, which for a
    ''' non-Administrator is just their own row. On a match, the user is told and the row's changes
    ''' are rejected.
    ''' </summary>
    Public Sub CheckForDuplicates(ByVal sender As Object, ByVal args As SqlRowUpdatingEventArgs)

        Dim CheckAdapter As SqlDataAdapter = CType(sender, SqlDataAdapter)
        ' Stays -1 unless a match is found. The loop keeps the index of the last match, and only
        ' whether it is >= 0 matters.
        Dim FoundRowIndex As Integer = -1

        If args.Row.RowState = DataRowState.Added Or args.Row.RowState = DataRowState.Modified Then
            For Each OtherRow As DataRow In args.Row.Table.Rows
                If OtherRow IsNot args.Row AndAlso OtherRow.RowState <> DataRowState.Deleted AndAlso String.Compare(Convert.ToString(OtherRow("UserName")), Convert.ToString(args.Row("UserName")), Not args.Row.Table.CaseSensitive) = 0 Then
                    FoundRowIndex = args.Row.Table.Rows.IndexOf(OtherRow)
                End If
            Next
            If FoundRowIndex >= 0 Then

                MessageDialogs.ShowMessage("Nomor ID ini sudah ada.", 3, 0, False, DialogResult.OK)
                args.Row.RejectChanges()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hands this form's adapter, dataset and binding source to the main form each time this window
    ''' becomes active, so the main form's commands work on whichever child is in front.
    ''' </summary>
    Private Sub User_Manager_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        My.Forms.Main.MakeInactiveMenuItem.Enabled = True
        My.Forms.Main.GetChildAdapter = MyAdapter
        My.Forms.Main.GetChildDataSet = SELNEZO_LTS
        My.Forms.Main.GetChildBind = BindSrc
    End Sub

    Private Sub User_Manager_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Closing passes straight through when the main form reports Fatal.
    ''' </summary>
    Private Sub User_Manager_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If My.Forms.Main.Fatal = True Then Exit Sub

        ' VB's And binds tighter than Or, so this reads (AddMode And no rows) Or (AddMode And
        ' HasChanges). Setting Cancel here does not stop the NotSaved check below from running.
        If AddMode And SELNEZO_LTS.Tables("tblUSERS").Rows.Count < 1 Or AddMode And SELNEZO_LTS.HasChanges Then
            MessageDialogs.ShowMessage("Data belum disimpan", 3, 0, False, DialogResult.OK)
            e.Cancel = True
        End If

        ' Yes means BtnClose_Click already approved this close, and None with nothing pending
        ' needs no question. Both reset NotSaved to No. Any other case asks through
        ' BtnClose_Click. If that leaves No, the close is cancelled. If it approved, its own
        ' Me.Close re-enters this handler with NotSaved = Yes.
        If NotSaved = DialogResult.Yes Or (NotSaved = DialogResult.None And Not HasPendingChanges()) Then
            NotSaved = DialogResult.No
        Else
            BtnClose_Click(Me, e)
            If NotSaved = DialogResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Function HasPendingChanges() As Boolean
        ' HasChanges only sees values already pushed into the DataTable. The current row view is
        ' therefore also checked for an open edit or an uncommitted new row.
        Dim CurrentView As DataRowView = TryCast(BindSrc.Current, DataRowView)
        Return SELNEZO_LTS.HasChanges(DataRowState.Added Or DataRowState.Modified) OrElse _
            (CurrentView IsNot Nothing AndAlso (CurrentView.IsEdit OrElse CurrentView.IsNew))
    End Function

    ''' <summary>
    ''' Order matters here. The select command is set first, then the mode, then Fill, then the
    ''' bindings, then the new row in add mode, and finally the permission combo lists.
    ''' </summary>
    Private Sub User_Manager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        AddHandler MyAdapter.RowUpdating, AddressOf CheckForDuplicates
        Dim cmd As New SqlCommand("SELECT * FROM tblUSERS", sqlConn)
        ' A signed-in user other than Administrator only loads their own row, selected through a
        ' parameterised WHERE on UserName.
        If My.Forms.Main.GetCurrentUserName <> String.Empty And My.Forms.Main.GetCurrentUserName <> "Administrator" Then
            Dim myparam As New SqlParameter("@StudNumber", SqlDbType.NVarChar)
            myparam.Value = My.Forms.Main.GetCurrentUserName
            MyAdapter.SelectCommand.CommandText() = "SELECT * FROM tblUSERS WHERE (UserName = @StudNumber)"
            MyAdapter.SelectCommand.Parameters.Add(myparam)
        End If
        ' Mode is cleared after being copied into AddMode, so the flag applies to this load only.
        If Mode = True Then

            AddMode = Mode
            Mode = False
            BtnSave.Enabled = True
            BtnDeleteUser.Enabled = False
            BtnAddUser.Enabled = False
            CmbUserName.Enabled = False

            Me.Text = "Privileges of Using Software -> Add New User"
        Else

            Me.Text = "Privileges of Using SoftwareSELNEZO2007"
            If My.Forms.Main.GetCurrentUserName = "Administrator" Then
                BtnAddUser.Enabled = True
            Else
                BtnAddUser.Enabled = False

            End If
            CmbUserName.DropDownStyle = ComboBoxStyle.DropDownList
        End If
        Try
            ' Error 5 is what the Err object reports for an ArgumentException. In that case the
            ' message is shown and the form closes. Any other failure is rethrown.
            MyAdapter.Fill(SELNEZO_LTS.Tables("tblUSERS"))
        Catch ex As Exception
            If Err.Number = 5 Then
                MessageDialogs.ShowMessage(ex.Message, 3, 0, False, DialogResult.OK)
                Me.Close()
                Exit Sub
            End If
            Throw
        End Try
        Try
            CmbUserName.Text = My.Forms.Main.GetCurrentUserName
            ' Only add mode binds the user-name combo's Text here. Browse mode gives it a
            ' DataSource below instead. BtnSave_Click and BtnAddUser_Click add the Text binding
            ' when a name has to be typed.
            If AddMode = True Then
                CmbUserName.DataBindings.Add("Text", BindSrc, "UserName")
            End If


            ' Each permission combo binds its Text to the column of the same name in tblUSERS.
            TxtPassword.DataBindings.Add("Text", BindSrc, "Password")
            TxtFullName.DataBindings.Add("Text", BindSrc, "FullName")
            CmbCanPrint.DataBindings.Add("Text", BindSrc, "CanPrint")
            CmbSensitiveReport.DataBindings.Add("Text", BindSrc, "SensitiveReport")
            CmbAdministrator.DataBindings.Add("Text", BindSrc, "Administrator")
            CmbCanExport.DataBindings.Add("Text", BindSrc, "CanExport")
            CmbCanImport.DataBindings.Add("Text", BindSrc, "CanImport")
            CmbCanRestore.DataBindings.Add("Text", BindSrc, "CanRestore")
            CmbCanBackup.DataBindings.Add("Text", BindSrc, "CanBackup")
            CmbCanDelete.DataBindings.Add("Text", BindSrc, "CanDelete")
            CmbCanModify.DataBindings.Add("Text", BindSrc, "CanModify")
            CmbCanAdd.DataBindings.Add("Text", BindSrc, "CanAdd")
            CmbCanDeleteInSession.DataBindings.Add("Text", BindSrc, "CanDeleteInSession")
            CmbCanModifyInSession.DataBindings.Add("Text", BindSrc, "CanModifyInSession")

        Catch ex As Exception
            If Err.Number = 9 Then Exit Try
        End Try

        If AddMode = True Then
            ' AddNew gives the bindings a blank row to show and fill in add mode.
            BindSrc.AddNew()
            BtnDeleteUser.Enabled = False
        End If
        CmbUserName.Text = My.Forms.Main.GetCurrentUserName
        If AddMode = False Then
            CmbUserName.DataSource = BindSrc
            CmbUserName.DisplayMember = "UserName".ToString
        End If

        ' Children that are not ComboBoxes fail the cast, which the Err object reports as 13, and
        ' are skipped. Each ComboBox gets three choices: empty, "full aces" and "Only View". The
        ' choices are added on every Load. When the name shown is Administrator, every combo is
        ' set to "full aces"; in both cases each combo ends up disabled.
        For Each ctrl As Control In TableLayoutPanel1.Controls

            Try
                MyControl = CType(ctrl, ComboBox)
                MyControl.Items.Add(String.Empty)
                MyControl.Items.Add("full aces")
                MyControl.Items.Add("Only View")

                If CmbUserName.Text = "Administrator" Then
                    MyControl.Text = "full aces"
                    MyControl.Enabled = False
                    Continue For
                End If
                MyControl.Enabled = False
            Catch ex As Exception
                If Err.Number = 13 Then

                    Continue For
                End If
            End Try
        Next
        ' TxtPassword1 is the confirmation box. Seeding it with the stored password lets a save
        ' pass the match check unless the password is changed.
        TxtPassword1.Text = TxtPassword.Text
    End Sub

    ''' <summary>
    ''' Rebinds the user-name text, checks the password confirmation, pushes every control's value
    ''' into BindSrc, builds the update command and sends the table to the database. It then puts
    ''' the user-name combo back into list mode.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Dim BuildAdapter As New SqlCommandBuilder(MyAdapter)
        Dim TxtEnabled As Boolean = True

        '--> Complete the binding of the text boxes that
        ' were temporarily removed to allow input.
        Try

            ' The binding may already exist from BtnAddUser_Click or Load. Adding it twice raises
            ' an ArgumentException, reported as error 5, which is ignored.
            CmbUserName.DataBindings.Add("Text", BindSrc, "UserName")
        Catch ex As Exception
            If Err.Number = 5 Then
            Else

                MessageDialogs.ShowMessage("Error Code #10011", 3, 0, False, DialogResult.OK)
                My.Forms.Main.CreateDump()
            End If
        End Try

        If TxtPassword.Text <> TxtPassword1.Text Then
            MessageDialogs.ShowMessage("Kata Sandi tidak cocok", 3, 0, False, DialogResult.OK)
            Exit Sub
        Else
            ' Moving focus through each control lets its binding write the edited value back to
            ' BindSrc. Disabled controls cannot take focus, so each one is enabled briefly and
            ' then restored.
            For Each ctrl As Control In Me.Controls
                TxtEnabled = ctrl.Enabled
                ctrl.Enabled = True
                ctrl.Focus()
                ctrl.Enabled = TxtEnabled

            Next

            For Each ctrl As Control In TableLayoutPanel1.Controls
                Try

                    Dim input As New ComboBox

                    input = CType(ctrl, ComboBox)
                    TxtEnabled = input.Enabled

                    input.Enabled = True
                    Dim tmpint As String = input.Text
                    input.Focus()

                    ' Blanking the text and putting it back makes the combo report a changed Text
                    ' to its binding, even when the value itself is the same.
                    input.Text = String.Empty
                    input.Text = tmpint

                    input.Enabled = TxtEnabled
                Catch ex As Exception
                    If Err.Number = 13 Then
                        Continue For
                    Else
                        MessageDialogs.ShowMessage("Error Code #10012", 0, 0, False, DialogResult.OK)
                        My.Forms.Main.CreateDump()
                        Exit Sub
                    End If

                End Try
            Next
        End If

        Try
            ' EndEdit commits the current row before the command builder derives the UpdateCommand
            ' from the adapter's SELECT.
            BindSrc.EndEdit()
            MyAdapter.UpdateCommand = BuildAdapter.GetUpdateCommand



        Catch ex As Exception
            If Err.Number = 5 Then
                MessageDialogs.ShowMessage("Terjadi masalah pada saat memperbaharui Database ini." & _
                                Environment.NewLine & "Data Telah dikembalikan ke data aslinya," & _
                                "dan data pada form ini tidak tersimpan.", 3, 0, False, DialogResult.OK)
                ' Error 5 leaves the form open with the user name cut to its first 10 characters
                ' and the password to 20. A 12-character name keeps only its first 10.
                CmbUserName.Text = Strings.Left(CmbUserName.Text, 10)
                TxtPassword.Text = Strings.Left(TxtPassword.Text, 20)
                Exit Sub
            Else

                MessageDialogs.ShowMessage("Error Code #10020.", 1, 0, False, DialogResult.OK)
                My.Forms.Main.CreateDump()
                Me.Close()
                Me.Dispose()
                Exit Sub
            End If
        End Try

        Dim LastPosition = BindSrc


        Try
            ' Sends every pending insert, update and delete, raising RowUpdating for each row. On
            ' failure the rows keep their changes and the form stays as it is.
            MyAdapter.Update(SELNEZO_LTS.Tables("tblUSERS"))

        Catch ex As Exception
            MessageDialogs.ShowMessage("Terjadi masalah pada saat memperbaharui Database ini." & _
                            Environment.NewLine & ex.Message, 3, 0, False, DialogResult.OK)
            Exit Sub
        End Try
        If My.Forms.Main.GetCurrentUserName = "Administrator" Then
            BtnAddUser.Enabled = True
        End If

        Dim bind As New ControlBindingsCollection(CmbUserName)
        Try

            ' Returns the user-name combo to list mode by dropping its Text binding and showing
            ' BindSrc's names as a drop-down list.
            CmbUserName.DataBindings.Remove(CmbUserName.DataBindings.Item("Text"))
            CmbUserName.DataSource = BindSrc
            CmbUserName.DisplayMember = "UserName"

            CmbUserName.DropDownStyle = ComboBoxStyle.DropDownList

        Catch ex As Exception
            MessageDialogs.ShowMessage("Error Code #10021", 3, 0, False, DialogResult.OK)
            My.Forms.Main.CreateDump()
        End Try

        ' In add mode, HasChanges is false after a save, so this close passes FormClosing.
        If AddMode = True Then Me.Close()
    End Sub
    ''' <summary>
    ''' Starts a new user in browse mode. The empty ArrayList detaches the combo's list so a new
    ''' name can be typed. The new row is then bound to the combo's Text, and the permission combos
    ''' are cleared and enabled. A binding that already exists raises error 5, which is ignored.
    ''' </summary>
    Private Sub BtnAddUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddUser.Click
        Dim blank As New ArrayList(0)
        CmbUserName.DataSource = blank
        BtnAddUser.Enabled = False
        BtnDeleteUser.Enabled = False
        CmbUserName.Enabled = True

        Try

            BindSrc.AddNew()

            CmbUserName.DropDownStyle = ComboBoxStyle.DropDown
            CmbUserName.DataBindings.Add("Text", BindSrc, "UserName")
        Catch ex As Exception
            If Err.Number = 5 Then
            Else
                MessageDialogs.ShowMessage("Error Code #10022", 3, 0, False, DialogResult.OK)
                My.Forms.Main.CreateDump()
            End If
        End Try
        For Each ctrl As Control In TableLayoutPanel1.Controls

            Try
                MyControl = CType(ctrl, ComboBox)
                MyControl.Enabled = True
                MyControl.Text = String.Empty
            Catch ex As Exception
                If Err.Number = 13 Then
                    Continue For
                End If
            End Try
        Next
        TxtPassword1.Text = String.Empty

        ' A new user always starts with Administrator set to "Only View", and that combo stays
        ' locked.
        CmbAdministrator.Text = "Only View"
        CmbAdministrator.Enabled = False
    End Sub
    ''' <summary>
    ''' Commits the current edit, then counts only added and modified rows as unsaved, so deletions
    ''' never trigger the question. The reply is read from NotSaved. Yes saves and closes only if no
    ''' changes remain afterwards; otherwise NotSaved becomes No. Any other reply returns with
    ''' NotSaved holding that reply. FormClosing cancels the close when that reply is No.
    ''' </summary>
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Dim Answer As DialogResult
        Try
            BindSrc.EndEdit()
            If SELNEZO_LTS.HasChanges(DataRowState.Added Or DataRowState.Modified) Then
                MessageDialogs.ShowMessage("Anda belum menyimpan data ini!" & Environment.NewLine & "Apakah anda akan menyimpan data ini ?", 1, 0, True, NotSaved)
                If NotSaved = DialogResult.Yes Then
                    BtnSave_Click(sender, e)
                    If SELNEZO_LTS.HasChanges(DataRowState.Added Or DataRowState.Modified) Then
                        NotSaved = DialogResult.No
                        Exit Sub
                    End If
                    Me.Close()
                    Exit Sub
                Else
                    Exit Sub
                End If
            Else
                ' With nothing to save, Yes is stored before Close so that FormClosing lets the
                ' close through.
                NotSaved = DialogResult.Yes
                Me.Close()
                '--> If no changes are outstanding, there is no problem.

            End If

        Catch ex As Exception
            ' After a failure, answering No keeps the form open. Any other answer marks the close
            ' as approved and closes.
            MessageDialogs.ShowMessage("There was an unretrievable problem during Row settlement" & Environment.NewLine & "And data was lost. Would you like to keep that column ?", 1, 0, True, Answer)
            If Answer = DialogResult.No Then Exit Sub
            NotSaved = DialogResult.Yes
            Me.Close()


        End Try

    End Sub
    '----------------------------------------------
    Private Sub CmbUserName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUserName.KeyUp
        ' Finds the typed name among BindSrc's rows by UserName and moves to it; an unknown name
        ' jumps to the first row and stops. While Administrator is adding a user, the Add button
        ' is disabled and the lookup is skipped. Administrator may edit the permissions of any row
        ' except Administrator itself, and other users see all of them disabled. Deleting is
        ' offered only to Administrator, and never for the Administrator row.
        Dim newposition As Integer
        If CmbUserName.Text <> String.Empty Then
            If My.Forms.Main.GetCurrentUserName = "Administrator" And BtnAddUser.Enabled = False Then Exit Sub
            newposition = BindSrc.Find("UserName", CmbUserName.Text)

            If newposition < 0 Then
                BindSrc.CurrencyManager.Position = 0
                Exit Sub
            Else
                BindSrc.CurrencyManager.Position = newposition
            End If
        End If


        For Each ctrl As Control In TableLayoutPanel1.Controls
            Try
                MyControl = CType(ctrl, ComboBox)
                If My.Forms.Main.GetCurrentUserName = "Administrator" Then
                    If CmbUserName.Text = "Administrator" Then
                        MyControl.Enabled = False
                    Else
                        MyControl.Enabled = True
                    End If
                Else
                    MyControl.Enabled = False
                End If
            Catch ex As Exception

                If Err.Number = 13 Then
                    Continue For
                End If
            End Try

        Next
        TxtPassword1.Text = TxtPassword.Text
        CmbAdministrator.Enabled = False

        If CmbUserName.Text = "Administrator" Then
            BtnDeleteUser.Enabled = False
        ElseIf My.Forms.Main.GetCurrentUserName = "Administrator" Then
            BtnDeleteUser.Enabled = True
        Else
            BtnDeleteUser.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same lookup and enabling rules as the KeyUp handler, applied when the drop-down closes. The
    ''' difference is that Delete is offered only while the Add button is enabled, that is, outside
    ''' adding a user.
    ''' </summary>
    Private Sub CmbUserName_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUserName.DropDownClosed
        Dim newposition As Integer
        If CmbUserName.Text <> String.Empty Then
            If My.Forms.Main.GetCurrentUserName = "Administrator" And BtnAddUser.Enabled = False Then Exit Sub

            newposition = BindSrc.Find("UserName", CmbUserName.Text)

            If newposition < 0 Then
                BindSrc.CurrencyManager.Position = 0
                Exit Sub
            End If
            If Freedom = False Then
                Freedom = True
                BindSrc.CurrencyManager.Position = newposition
            End If
        End If


        For Each ctrl As Control In TableLayoutPanel1.Controls
            Try
                MyControl = CType(ctrl, ComboBox)
                If My.Forms.Main.GetCurrentUserName = "Administrator" Then
                    If CmbUserName.Text = "Administrator" Then
                        MyControl.Enabled = False
                    Else
                        MyControl.Enabled = True
                    End If
                Else
                    MyControl.Enabled = False
                End If
            Catch ex As Exception

                If Err.Number = 13 Then
                    Continue For
                End If
            End Try

        Next
        TxtPassword1.Text = TxtPassword.Text
        CmbAdministrator.Enabled = False
        Freedom = False
        If CmbUserName.Text = "Administrator" Then
            BtnDeleteUser.Enabled = False
        ElseIf My.Forms.Main.GetCurrentUserName = "Administrator" And BtnAddUser.Enabled = True Then
            BtnDeleteUser.Enabled = True
        Else
            BtnDeleteUser.Enabled = False
        End If
    End Sub

    Private Sub BtnDeleteUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteUser.Click

        ' The main form's permissions for the signed-in user are cast to Main.UserPermissions so
        ' their UserName can be compared.
        Dim checkuser As New Main.UserPermissions

        Dim dstr As Object = My.Forms.Main.GetPermissions

        checkuser = CType(dstr, Main.UserPermissions)

        ' Upper-casing both sides means "budi" and "BUDI" count as the same account, so users
        ' cannot delete their own row.
        If CmbUserName.Text.ToUpper <> checkuser.UserName.ToUpper Then
            Dim Result As DialogResult = DialogResult.None
            MessageDialogs.ShowMessage("Anda yakin akan menghapus data ini ?", 3, 0, True, Result)
            If Result = DialogResult.No Then
                Exit Sub
            End If
            ' The row view is captured before RemoveCurrent, because Current moves to another row
            ' once this one is removed.
            Dim DelRow As DataRowView = TryCast(BindSrc.Current, DataRowView)
            Try

                ' RemoveCurrent marks the row deleted. Update then sends the deletion, using the
                ' delete command that SqlCommandBuilder produces for an adapter with none set.
                BindSrc.RemoveCurrent()
                Dim cmdbuild As New SqlCommandBuilder(MyAdapter)
                MyAdapter.UpdateCommand = cmdbuild.GetUpdateCommand
                MyAdapter.Update(SELNEZO_LTS.Tables("tblUSERS"))
                TxtPassword1.Text = TxtPassword.Text
            Catch ex As Exception
                ' If any step fails, RejectChanges restores the removed row before the error is
                ' reported.
                If DelRow IsNot Nothing Then DelRow.Row.RejectChanges()
                MessageDialogs.ShowMessage("Error Code #10030", 3, 0, False, DialogResult.OK)
                My.Forms.Main.CreateDump()

            End Try
        Else
            MessageDialogs.ShowMessage("Anda tidak dapat menghapus ID ini.", 3, 0, False, DialogResult.OK)
            Exit Sub
        End If
    End Sub

End Class
