' A form for maintaining the rows of one database table through two bound text boxes and a
' navigator. Levels_Adapter fills the table named by _106 at load, and the table is written back
' whenever a row is deleted or an edit is saved. Before any delete or edit, two parameterised
' queries run with the current Txt_Level text, and the action stops if either query returns rows.
' Btn_Edit's caption holds the form's mode: _140 means browsing and _154 means an add or edit is
' open. Rights and the adapter's commands are set in Load, so the button handlers rely on Load
' having run first.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Windows.Forms

Public Class School_Levels

    Private Levels_Connection As New SqlConnection(CStr(My.Forms.Main.ConnectionSource))
    ''' <summary>
    ''' Declared WithEvents so that Levels_Adapter_RowUpdating runs for each row during Update.
    ''' </summary>
    Private WithEvents Levels_Adapter As New SqlDataAdapter(My.Resources._149, Levels_Connection)
    ''' <summary>
    ''' The binding source, Fill and both Update calls all work on this dataset's table named by
    ''' _106.
    ''' </summary>
    Private Levels_DS As New SchemaLoadedDataSet(CStr(My.Forms.Main.GetFilePath))
    Private Levels_BS As New BindingSource(Levels_DS, My.Resources._106)
    ''' <summary>
    ''' Filled from Main in Load and read by every button handler.
    ''' </summary>
    Private Rights As Main.UserPermissions

    Private Sub School_Levels_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Each time this form becomes active, this menu item on Main is switched off.
        My.Forms.Main.MakeInactiveMenuItem.Enabled = False
    End Sub

    Private Sub School_Levels_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub School_Levels_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' When Main reports Fatal, the form closes without asking.
        If My.Forms.Main.Fatal Then Exit Sub
        Dim Choice As DialogResult = DialogResult.No
        ' A _154 caption means an add or edit has not been saved. The user is asked to confirm,
        ' and a No answer cancels the close.
        If Btn_Edit.Text = My.Resources._154 Then
            MessageDialogs.SHOW_FORM(My.Resources._44, 3, 0, True, Choice)
            If Choice = DialogResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub School_Levels_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The bindings are set up before Fill, so the controls show the first row as soon as the
        ' table loads.
        Levels_Navigator.BindingSource = Levels_BS
        Txt_Level.DataBindings.Add(My.Resources._151, Levels_BS, My.Resources._9)
        Txt_Year.DataBindings.Add(My.Resources._151, Levels_BS, My.Resources._90)
        Levels_Adapter.Fill(Levels_DS.Tables(My.Resources._106))
        Rights = My.Forms.Main.GetPermissions
        ' Main receives the adapter only after Fill. The later Update calls use whatever commands
        ' the adapter holds after this call.
        My.Forms.Main.GetAdaptorCommands(Levels_Adapter)
    End Sub

    Private Sub Btn_Add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Add.Click
        'Check Access Rights
        If Not Rights.CanZoom Then
            MessageDialogs.SHOW_FORM(My.Resources._37, 0, 0, False, DialogResult.OK)
            Exit Sub
        Else
            'OK to Add
            Levels_BS.AddNew()
            Txt_Level.Enabled = True
            Txt_Year.Enabled = True
            Btn_Add.Enabled = False
            Btn_Delete.Enabled = False
            Btn_Edit.Text = My.Resources._154
        End If
    End Sub


    Private Sub Btn_Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Delete.Click
        'Check Access Rights
        If Not Rights.CanGroup Then
            If Rights.CanRefresh Then
                If Not My.Forms.Main.CheckInSession(Levels_BS, Levels_DS, My.Resources._106) Then
                    MessageDialogs.SHOW_FORM(My.Resources._37, 0, 0, False, DialogResult.OK)
                    Exit Sub
                End If
            Else
                MessageDialogs.SHOW_FORM(My.Resources._37, 0, 0, False, DialogResult.OK)
                Exit Sub
            End If
        End If

        Dim Choice = DialogResult.No
        Dim Levels_Connects As New SqlConnection(CStr(My.Forms.Main.ConnectionSource))
        Dim Levels_Command1 As New SqlCommand(My.Resources._72, Levels_Connects)
        Dim Levels_Param1 As New SqlParameter(My.Resources._102, SqlDbType.NVarChar)
        Try
            ' The parameter is the Txt_Level text. Query _72 runs first, and any returned row
            ' stops the delete with _88. The same command then runs as _118 with the same
            ' parameter, and rows there stop it with _60. The delete goes ahead only when both
            ' queries come back empty.
            Levels_Param1.Value = Txt_Level.Text
            Levels_Command1.Parameters.Add(Levels_Param1)
            Levels_Connects.Open()
            Dim Levels_Reader = Levels_Command1.ExecuteReader
            If Levels_Reader.HasRows Then
                MessageDialogs.SHOW_FORM(My.Resources._88, 0, 0, False, DialogResult.OK)
                Levels_Connects.Close()
                Exit Sub
            Else
                ' An open SqlDataReader holds its connection, so the connection and reader are
                ' closed before the command is reused for the second query.
                Levels_Connects.Close()
                Levels_Reader.Close()
                Levels_Command1.CommandText = My.Resources._118
                Levels_Connects.Open()
                Levels_Reader = Levels_Command1.ExecuteReader
                If Levels_Reader.HasRows Then
                    MessageDialogs.SHOW_FORM(My.Resources._60, 0, 0, False, DialogResult.OK)
                    Levels_Connects.Close()
                    Exit Sub
                Else
                    Levels_Connects.Close()
                End If
            End If
        Catch
            ' A failure in either check query shows _14 and abandons the delete.
            Levels_Connects.Close()
            MessageDialogs.SHOW_FORM(My.Resources._14, 3, 0, False, DialogResult.OK)
            Exit Sub
        End Try
        ' A zero Count means there is no current row, so _16 is shown instead.
        If Levels_BS.Count <> 0 Then
            MessageDialogs.SHOW_FORM(My.Resources._10, 3, 0, True, Choice)
            If Choice = DialogResult.No Then
                Exit Sub
            Else
                ' The row is captured before RemoveCurrent. If Update then throws, RejectChanges
                ' can restore the deleted row in the table.
                Dim Levels_Row As System.Data.DataRow = CType(Levels_BS.Current, System.Data.DataRowView).Row
                Try
                    Levels_BS.RemoveCurrent()
                    Levels_Adapter.Update(Levels_DS.Tables(My.Resources._106))
                Catch Ex As Exception
                    Levels_Row.RejectChanges()
                    MessageDialogs.SHOW_FORM(My.Resources._14, 3, 0, False, DialogResult.OK)
                End Try
            End If
        Else
            MessageDialogs.SHOW_FORM(My.Resources._16, 3, 0, False, DialogResult.OK)
            Exit Sub
        End If
    End Sub

    Private Sub Btn_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Edit.Click
        ' A _140 caption starts an edit. Any other caption means an add or edit is open, and the
        ' click saves it.
        If Btn_Edit.Text = My.Resources._140 Then
            'Check Access Rights
            If Not Rights.CanSort Then
                If Rights.CanEdit Then
                    If Not My.Forms.Main.CheckInSession(Levels_BS, Levels_DS, My.Resources._106) Then
                        MessageDialogs.SHOW_FORM(My.Resources._37, 0, 0, False, DialogResult.OK)
                        Exit Sub
                    End If
                Else
                    MessageDialogs.SHOW_FORM(My.Resources._37, 0, 0, False, DialogResult.OK)
                    Exit Sub
                End If
            End If

            Dim Levels_Connects As New SqlConnection(CStr(My.Forms.Main.ConnectionSource))
            Dim Levels_Command1 As New SqlCommand(My.Resources._72, Levels_Connects)
            Dim Levels_Param1 As New SqlParameter(My.Resources._102, SqlDbType.NVarChar)
            ' These are the same two blocking queries as in delete, but with messages taken from
            ' StringTable.
            Try
                Levels_Param1.Value = Txt_Level.Text
                Levels_Command1.Parameters.Add(Levels_Param1)
                Levels_Connects.Open()
                Dim Levels_Reader = Levels_Command1.ExecuteReader
                If Levels_Reader.HasRows Then
                    MessageDialogs.SHOW_FORM(StringTable.GetString(707830104), 0, 0, False, DialogResult.OK)
                    Levels_Connects.Close()
                    Exit Sub
                Else
                    Levels_Connects.Close()
                    Levels_Reader.Close()
                    Levels_Command1.CommandText = My.Resources._118
                    Levels_Connects.Open()
                    Levels_Reader = Levels_Command1.ExecuteReader
                    If Levels_Reader.HasRows Then
                        MessageDialogs.SHOW_FORM(StringTable.GetString(707829918), 0, 0, False, DialogResult.OK)
                        Levels_Connects.Close()
                        Exit Sub
                    Else
                        Levels_Connects.Close()
                    End If
                End If
            Catch
                Levels_Connects.Close()
                MessageDialogs.SHOW_FORM(My.Resources._14, 3, 0, False, DialogResult.OK)
                Exit Sub
            End Try
            If Levels_BS.Count <> 0 Then
                Txt_Level.Enabled = True
                Txt_Year.Enabled = True
                Btn_Edit.Text = My.Resources._154
                Btn_Add.Enabled = False
                Btn_Delete.Enabled = False
                ' The navigator is locked so the current row cannot change while its fields are
                ' being edited.
                Levels_Navigator.Enabled = False
            Else
                MessageDialogs.SHOW_FORM(My.Resources._16, 3, 0, False, DialogResult.OK)
                Exit Sub
            End If
        Else

            Try
                ' EndEdit pushes the bound text into the row before Update writes it. If the write
                ' fails, the method exits with the caption still _154, so the form stays in edit
                ' mode for a retry.
                Levels_BS.EndEdit()
                Levels_Adapter.Update(Levels_DS.Tables(My.Resources._106))
            Catch Ex As Exception
                MessageDialogs.SHOW_FORM(StringTable.GetString(707830183) & Environment.NewLine & My.Resources._66, 3, 0, False, DialogResult.OK)
                Exit Sub
            End Try

            ' After a successful save, the form goes back to browse mode and the navigator is
            ' unlocked.
            Txt_Level.Enabled = False
            Txt_Year.Enabled = False
            Btn_Edit.Text = My.Resources._140
            Btn_Add.Enabled = True
            Btn_Delete.Enabled = True
            Levels_Navigator.Enabled = True
        End If
    End Sub


    Private Sub Levels_Adapter_RowUpdating(ByVal sender As Object, ByVal e As System.Data.SqlClient.SqlRowUpdatingEventArgs) Handles Levels_Adapter.RowUpdating
        ' Before each row is sent to the database, Main.TimeStamp receives the row and the event
        ' arguments.
        My.Forms.Main.TimeStamp(e.Row.ToString, e.Row, e)
    End Sub


    Private Sub Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txt_Year.Validating
        ' Main.ValidateField checks the year box against rule _119. It receives e, which it can
        ' use to cancel the focus change.
        My.Forms.Main.ValidateField(sender, e, My.Resources._119)
    End Sub

End Class
