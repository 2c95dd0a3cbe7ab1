Imports System.Data.SqlClient
''' <summary>
''' Form that lists log rows from the database through SqlAdp, DS and BS, or, when Mode equals
''' xxstring.str004, from an XML file the user picks; every handler below reads and changes the same
''' DS through BS.
''' </summary>
Public Class LogViewer
    ''' <summary>
    ''' Must be set by the caller before the form loads, because Me_Load and ResultGrid_CellEnter
    ''' compare it with xxstring.str004 to choose between database mode and file mode.
    ''' </summary>
    Public Mode As String
    Private SqlConn As New SqlConnection(My.Forms.Main.ConnectionSource)
    Private SqlAdp As New SqlDataAdapter(xxstring.str033, SqlConn)
    ''' <summary>
    ''' These fields are built when the form is constructed, so Main's connection string and schema
    ''' path are read at that moment, not at load time.
    ''' </summary>
    Private DS As New SchemaLoadedDataSet(My.Forms.Main.GetFilePath)
    ''' <summary>
    ''' BS is bound to the table named xxstring.str021 in DS, so the grid and the row removal in
    ''' BtnClear_Click both act on that table.
    ''' </summary>
    Private BS As New BindingSource(DS, xxstring.str021)
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Me_CLosed turns this menu item back on, so it stays off for as long as this window
        ' exists.
        With My.Forms.Main
            .MakeInactiveMenuItem.Enabled = False
        End With
    End Sub
    Private Sub Me_CLosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        With My.Forms.Main
            .MakeInactiveMenuItem.Enabled = True
            Me.Dispose()
        End With
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        My.Forms.Main.MakeInactiveMenuItem.Enabled = False
        ' Database mode: fill the grid from the server and return before the file-picking code
        ' runs.
        If Mode <> xxstring.str004 Then
            ' Clearing is allowed only when the current user name equals xxstring.str008.
            If My.Forms.Main.GetCurrentUserName = xxstring.str008 Then
                BtnClear.Enabled = True
            Else
                BtnClear.Enabled = False
            End If

            Try
                ' Fill opens SqlConn itself and closes it again, so no explicit Open or Close is
                ' needed.
                SqlAdp.Fill(DS.Tables(xxstring.str021))
                ResultGrid.DataSource = BS
                With ResultGrid
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                    ' With edits allowed only from code, the grid is read-only to the user.
                    .EditMode = DataGridViewEditMode.EditProgrammatically
                End With
            Catch ex As Exception
                MessageDialogs.Main_MsgBox(ex.Message, 3, 0, False, Windows.Forms.DialogResult.OK)
            End Try
            Exit Sub
        End If

        ' File mode has no server data, so refresh, clear and goto are turned off.
        BtnClear.Enabled = False
        BtnRefresh.Enabled = False
        BtnGoto.Enabled = False

        Dim OpenDialog As New OpenFileDialog
        Dim logfiledirect As String = String.Empty
        Dim mResulr As DialogResult = Windows.Forms.DialogResult.Cancel
        With OpenDialog
            .Filter = xxstring.str005
            .Title = xxstring.str006
        End With
        mResulr = OpenDialog.ShowDialog
        ' On cancel the grid is never bound and stays empty.
        If mResulr = Windows.Forms.DialogResult.Cancel Then Exit Sub
        logfiledirect = OpenDialog.FileName

        Try
            ' InferSchema builds any missing structure from the file's data, so a file written by
            ' WriteXml in BtnClear_Click, which carries no inline schema, can be read back.
            DS.ReadXml(logfiledirect, XmlReadMode.InferSchema)

        Catch ex As Exception
            MessageDialogs.Main_MsgBox(xxstring.str007, 3, 0, False, Windows.Forms.DialogResult.OK)
            Exit Sub
        End Try
        ResultGrid.DataSource = BS
        With ResultGrid
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .EditMode = DataGridViewEditMode.EditProgrammatically
        End With
    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
        ' The tables are cleared first, so the reload starts from an empty table and does not
        ' merge into or add to the rows already shown.
        DS.Clear()
        SqlAdp.Fill(DS.Tables(xxstring.str021))
    End Sub

    Private Sub ResultGrid_AllowUserToResizeColumnsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResultGrid.AllowUserToResizeColumnsChanged

    End Sub

    ''' <summary>
    ''' Opens a modal window showing the full value of the current cell, which may be too long to
    ''' read in the grid.
    ''' </summary>
    Private Sub ResultGrid_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ResultGrid.CellContentDoubleClick
        Dim InfoForm As New Form
        Dim InfoText As New TextBox
        With InfoText
            .Dock = DockStyle.Fill
            .Multiline = True
            .Text = ResultGrid.CurrentCell.Value
            .Enabled = False
        End With
        With InfoForm
            .Controls.Add(InfoText)
            .MinimizeBox = False
            .MaximizeBox = False
            .Text = xxstring.str026
            .FormBorderStyle = FormBorderStyle.FixedSingle
        End With
        InfoForm.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        InfoForm.Dispose()
    End Sub

    ''' <summary>
    ''' Order matters: confirm, write a backup of DS, delete the rows and push the deletes to the
    ''' server, reload, then record the clearing as a new row. A failed backup returns before
    ''' anything is deleted.
    ''' </summary>
    Private Sub BtnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        Dim count As Long = 0
        ' The builder generates commands from SqlAdp's select text; without it, Update could not
        ' send the pending deletes.
        Dim sqlcmdBuilder As New SqlCommandBuilder(SqlAdp)
        Dim MsgResult As DialogResult
        MessageDialogs.Main_MsgBox(xxstring.str009, 3, 0, True, MsgResult)
        If MsgResult = Windows.Forms.DialogResult.No Then Exit Sub
        Dim SFDialg As New SaveFileDialog
        Dim MsgDialg As DialogResult = Windows.Forms.DialogResult.Cancel
        Dim backupfile As String = String.Empty
        With SFDialg
            .Title = xxstring.str010
            .Filter = xxstring.str011
        End With
        MsgDialg = SFDialg.ShowDialog
        If MsgDialg = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Try
            backupfile = SFDialg.FileName
            DS.WriteXml(backupfile)

        Catch ex As Exception
            MessageDialogs.Main_MsgBox(xxstring.str012, 3, 0, False, Windows.Forms.DialogResult.OK)
            Exit Sub
        End Try

        Try
            ' The count is taken once before the loop, because BS.Count drops with each
            ' RemoveCurrent.
            count = BS.Count
            BS.MoveFirst()
            For i As Long = 0 To count - 1
                ' RemoveCurrent marks the underlying row as Deleted rather than dropping it, so
                ' the Update below sends a DELETE for it.
                BS.RemoveCurrent()
                BS.MoveNext()

            Next
            SqlAdp.UpdateCommand = sqlcmdBuilder.GetUpdateCommand
            SqlAdp.Update(DS.Tables(xxstring.str021))
            DS.Clear()
            ' Reloading after Update shows what is actually left on the server.
            SqlAdp.Fill(DS.Tables(xxstring.str021))
        Catch ex As Exception
            MessageDialogs.Main_MsgBox(xxstring.str013, 3, 0, False, Windows.Forms.DialogResult.OK)
            Exit Sub
        End Try
        ' A separate connection, adapter and dataset, using select text xxstring.str014, write the
        ' record of this clearing.
        Dim SqlConnCleanLog As New SqlConnection(My.Forms.Main.ConnectionSource)
        Dim SqlAdpCleanLog As New SqlDataAdapter(xxstring.str014, SqlConnCleanLog)
        Dim DSCleanLog As New SchemaLoadedDataSet(My.Forms.Main.GetFilePath)
        ' NewRow only creates a detached row with the table's columns; it does not join the table
        ' until Rows.Add.
        Dim Clean_log As DataRow = DSCleanLog.Tables(xxstring.str021).NewRow
        Dim SqlCmdBCleanLog As New SqlCommandBuilder(SqlAdpCleanLog)

        Try
            SqlAdpCleanLog.Fill(DSCleanLog.Tables(xxstring.str021))
            Clean_log(xxstring.str015) = xxstring.str021
            Clean_log(xxstring.str016) = xxstring.str023

            Clean_log(xxstring.str024) = My.Forms.Main.GetCurrentUserName
            ' The & operator turns Now into text, which is appended to the xxstring.str025 prefix.
            Clean_log(xxstring.str018) = xxstring.str025 & Now
            SqlAdpCleanLog.UpdateCommand = SqlCmdBCleanLog.GetUpdateCommand
            DSCleanLog.Tables(xxstring.str017).Rows.Add(Clean_log)
            SqlAdpCleanLog.Update(DSCleanLog.Tables(xxstring.str021))
        Catch ex As Exception
            MessageDialogs.Main_MsgBox(xxstring.str013, 3, 0, False, Windows.Forms.DialogResult.OK)
            Exit Sub
        End Try
    End Sub

    Private Sub ResultGrid_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ResultGrid.CellContentClick

    End Sub

    ''' <summary>
    ''' Takes text from the current row's xxstring.str018 cell, queries the table named in its
    ''' xxstring.str015 cell with it, and shows any result rows in a popup grid.
    ''' </summary>
    Private Sub BtnGoto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnGoto.Click
        Dim Found As Boolean
        Dim CharPos As Long
        Dim QuoteCount As Integer
        Dim MsgLength As Long = Len(ResultGrid.CurrentRow.Cells(xxstring.str018).Value)
        CharPos = 1
        QuoteCount = 0
        Dim bindtype As String
        Dim sqlstr As String
        Dim StartPos As Long
        Found = False
        StartPos = 0
        Dim CurrentChar As String
        ' StartPos keeps the position of the latest xxstring.str034 character. The first
        ' xxstring.str035 raises QuoteCount, the next one sets Found, and the first
        ' xxstring.str034 after that ends the loop. Example: str034 at 5, str035 at 8 and 12,
        ' str034 at 15 gives StartPos 5 and CharPos 15. The last character is never examined.
        Do While CharPos < MsgLength
            CurrentChar = Mid(ResultGrid.CurrentRow.Cells(xxstring.str018).Value, CharPos, 1)
            If CurrentChar = xxstring.str034 And Found Then Exit Do
            If CurrentChar = xxstring.str035 And QuoteCount > 0 Then
                Found = True
            ElseIf CurrentChar = xxstring.str035 Then
                QuoteCount = QuoteCount + 1
            ElseIf CurrentChar = xxstring.str034 Then
                StartPos = CharPos
            End If
            CharPos = CharPos + 1
        Loop
        ' With the example above, this takes 15 - 5 - 1 = 9 characters starting at 6, which is the
        ' text strictly between the two xxstring.str034 characters.
        sqlstr = Mid(ResultGrid.CurrentRow.Cells(xxstring.str018).Value, StartPos + 1, CharPos - StartPos - 1)
        Dim SqlConnPageMapDB As New SqlConnection(My.Forms.Main.ConnectionSource)
        Dim SqlAdpPageMapDB As New SqlDataAdapter(xxstring.str027 & ResultGrid.CurrentRow.Cells(xxstring.str015).Value & xxstring.str028 & sqlstr & xxstring.str034, SqlConnPageMapDB)
        ' For rows whose type equals xxstring.str030, the query uses a different prefix and takes
        ' its name from column 1.
        If ResultGrid.CurrentRow.Cells(xxstring.str015).Value = xxstring.str030 Then
            SqlAdpPageMapDB.SelectCommand.CommandText = xxstring.str036 & ResultGrid.CurrentRow.Cells(1).Value & xxstring.str028 & sqlstr & xxstring.str034
        End If
        Dim DSPageMapDB As New SchemaLoadedDataSet(My.Forms.Main.GetFilePath)
        ' The data member is the table named in the row's xxstring.str015 cell, so the
        ' schema-loaded dataset must already define that table.
        Dim BSPageMapDB As New BindingSource(DSPageMapDB, CStr(ResultGrid.CurrentRow.Cells(xxstring.str015).Value))
        Try
            SqlAdpPageMapDB.Fill(DSPageMapDB.Tables(ResultGrid.CurrentRow.Cells(xxstring.str015).Value))

        Catch ex As Exception
            MessageDialogs.Main_MsgBox(ex.Message, 3, 0, False, Windows.Forms.DialogResult.OK)
            Exit Sub
        End Try
        bindtype = ResultGrid.CurrentRow.Cells(xxstring.str015).Value
        ' If no rows match, only a message is shown and no popup opens.
        If DSPageMapDB.Tables(bindtype).Rows.Count = 0 Then
            MessageDialogs.Main_MsgBox(xxstring.str029, 3, 0, False, Windows.Forms.DialogResult.OK)
            Exit Sub
        End If
        Dim dgv As New DataGridView
        Dim frm As New Form
        With dgv
            .DataSource = BSPageMapDB
            .Dock = DockStyle.Fill
            .EditMode = DataGridViewEditMode.EditProgrammatically
        End With
        ' Handling DataError stops the grid's default error dialog for values it cannot display.
        AddHandler dgv.DataError, AddressOf OnError
        frm.Controls.Add(dgv)
        frm.MaximizeBox = False
        Dim count2 As Long = 0
        ' Position is moved along with the loop, so BSPageMapDB.Current is the same row as
        ' currentline when it is passed to InsertIntoBind.
        For Each currentline As DataRowView In BSPageMapDB
            If ResultGrid.CurrentRow.Cells(1).Value = xxstring.str030 Then
                My.Forms.Main.InsertIntoBind(BSPageMapDB.Current, xxstring.str031, xxstring.str032)
            End If
            count2 = count2 + 1
            BSPageMapDB.Position = count2
        Next
        frm.ShowDialog()
        frm.Dispose()
    End Sub
    Sub OnError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs)
    End Sub

    ''' <summary>
    ''' Goto is enabled only in database mode and only for rows whose column 2 equals
    ''' xxstring.str022.
    ''' </summary>
    Private Sub ResultGrid_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ResultGrid.CellEnter
        If ResultGrid.CurrentRow.Cells(2).Value = xxstring.str022 And Not Mode = xxstring.str004 Then
            BtnGoto.Enabled = True
        Else
            BtnGoto.Enabled = False
        End If
    End Sub

End Class
