' Shows the rows of Def_GPA_Classification (notation, upper bound, lower bound) one at a time and
' lets the user add, edit and delete them. Load fills the dataset table "GPA_Class" through the
' adapter, binds the three text boxes to it through a BindingSource, and lets a BindingNavigator
' move between rows. EditButton's caption is the shared mode flag: "&Edit" means browsing and
' "&Save" means editing, and FormClosing reads it too. Saving checks the limits, reads every
' stored row on a separate connection to reject overlapping ranges, then commits through the
' adapter. Deletes are written to the database at once and restored locally if the write fails.
Imports System.ComponentModel

Public Class GPA_Class


    ''' <summary>
    ''' Used only by the adapter, whose Fill and Update open and close it as needed.
    ''' </summary>
    Private Con_GPA_Class As New SqlClient.SqlConnection(CStr(Main.ConnectionSource))
    ''' <summary>
    ''' Declared WithEvents so RowUpdating reaches the handler below. Only a select command is given
    ''' here, and Load passes the adapter to Main.GetAdaptorCommands before any Update.
    ''' </summary>
    Private WithEvents GPA_Class_Adapter As New SqlClient.SqlDataAdapter("SELECT * FROM Def_GPA_Classification", Con_GPA_Class)
    Private GPA_Class_DS As New BackupDataSet(CStr(Main.GetFilePath))
    ''' <summary>
    ''' The text boxes follow this source's Current row, which the navigator moves.
    ''' </summary>
    Private GPA_Class_BS As New BindingSource(GPA_Class_DS, "GPA_Class")
    Private GPA_Class_BN As New BindingNavigator(GPA_Class_BS)

    ''' <summary>
    ''' Filled on Load; its flags decide whether Edit, Add and Delete may proceed.
    ''' </summary>
    Private userPermission As Main.UserPermissions

    Private Sub GPA_Class_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Main.MakeInactiveMenuItem.Enabled = False
    End Sub

    Private Sub GPA_Class_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub GPA_Class_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Starts as No, so if the dialog leaves it unchanged the form closes without saving.
        Dim response As DialogResult = DialogResult.No
        ' When Main.Fatal is set, the form closes with no save prompt.
        If Main.Fatal Then Exit Sub

        If EditButton.Text = "&Save" Then
            Dialogs.msgbox("Save new changes?", 2, 0, True, response)
            If response = DialogResult.Yes Then
                ' Runs the normal save path. Any failed check there returns with the caption still
                ' "&Save", which the next test uses to cancel the close.
                EditButton_Click(EditButton, EventArgs.Empty)
                If EditButton.Text = "&Save" Then     'Stop the closing process if the save did not go through
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
    End Sub

    Private Sub GPA_Class_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        userPermission = Main.GetPermissions
        With GPA_Class_BN
            ' The navigator's own add and delete buttons are hidden so that rows are only added or
            ' removed through the buttons that check permissions.
            .AddNewItem.Visible = False : .DeleteItem.Visible = False : .Dock = Windows.Forms.DockStyle.Top
        End With
        Me.Controls.Add(GPA_Class_BN)

        ' Must run before any Update, since the adapter is built here with only a select command.
        Main.GetAdaptorCommands(GPA_Class_Adapter)

        NotationTextBox.DataBindings.Add("Text", GPA_Class_BS, "Notation")
        UpperLimitTextBox.DataBindings.Add("Text", GPA_Class_BS, "LimitUpperBound")
        LowerLimitTextBox.DataBindings.Add("Text", GPA_Class_BS, "LimitLowerBound")

        ' The bound column names must exist in what "SELECT *" returns, because the bindings above
        ' are made before the fill.
        GPA_Class_Adapter.Fill(GPA_Class_DS.Tables("GPA_Class"))

    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub EditButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditButton.Click
        ' i starts at 0 and ends as the number of stored rows read.
        Dim i As Integer, upperLimit As Single, lowerLimit As Single, dr As SqlClient.SqlDataReader, con As SqlClient.SqlConnection, cmd As SqlClient.SqlCommand
        Dim upperLimits() As Single, lowerLimits() As Single
        Dim notation() As String, n As Integer

        ' Entering edit mode has no work here; control falls through to the permission checks
        ' after the If.
        If EditButton.Text = "&Edit" Then     'Edit... 
        Else                                    'Save...
            upperLimit = 0 : lowerLimit = 0               'Initialize to 0.
            If String.IsNullOrWhiteSpace(UpperLimitTextBox.Text) Or String.IsNullOrWhiteSpace(LowerLimitTextBox.Text) Then
                Dialogs.msgbox("Please enter both Upper and Lower limits.", 3, 0, False, DialogResult.OK)
                Exit Sub
            End If
            upperLimit = CSng(UpperLimitTextBox.Text)
            lowerLimit = CSng(LowerLimitTextBox.Text)

            'Make sure that Upper Limit > Lower Limit
            If upperLimit < lowerLimit Then
                Dialogs.msgbox("Upper Limit is higher than your Lower Limit.", 3, 0, False, DialogResult.OK)
                Exit Sub
            ElseIf upperLimit = lowerLimit Then
                Dialogs.msgbox("One of your Upper/Lower Limits is the same.", 3, 0, False, DialogResult.OK)
                Exit Sub
            End If

            'Make sure that the numbers are positive. 
            If upperLimit < 0 Or lowerLimit < 0 Then
                Dialogs.msgbox("Please check for negative Upper/Lower limit.", 3, 0, False, DialogResult.OK)
                Exit Sub
            End If

            ' A separate connection from the adapter's, opened for the overlap check and closed on
            ' every exit path below.
            con = New SqlClient.SqlConnection(CStr(Main.ConnectionSource))
            cmd = New SqlClient.SqlCommand("Select * from Def_GPA_Classification", con)
            'When Edit is clicked, populate the 3 arrays for classification validation. The add or edit process would have to modify this list.
            '       ******Make sure that ranges added does not overlap******

            Try
                upperLimits = {}
                lowerLimits = {}
                notation = {}

                con.Open()
                dr = cmd.ExecuteReader

                ' The arrays always hold one spare slot ahead of the next read. With three rows, i
                ' ends at 3 and the trim below cuts them to indexes 0 to 2. With no rows, i stays
                ' 0, the trim gives empty arrays and the loop below does nothing.
                ReDim Preserve upperLimits(i), lowerLimits(i), notation(i)

                While dr.Read
                    upperLimits(i) = CSng(dr.Item("LimitUpperBound"))
                    lowerLimits(i) = CSng(dr.Item("LimitLowerBound"))
                    notation(i) = CStr(dr.Item("Notation"))
                    i = i + 1

                    ReDim Preserve upperLimits(i), lowerLimits(i), notation(i)
                End While
                ReDim Preserve upperLimits(i - 1), lowerLimits(i - 1), notation(i - 1)

                Dim curRow As DataRow = CType(GPA_Class_BS.Current, DataRowView).Row
                Dim skipNotation As String = NotationTextBox.Text
                ' Rows loaded by Fill keep an Original version, so an existing record is still
                ' skipped under its stored notation after the user renames it in the box.
                If curRow.HasVersion(DataRowVersion.Original) Then skipNotation = curRow("Notation", DataRowVersion.Original).ToString

                'Verifies if the limits specified is within 
                Try
                    ' The box text is converted again as Double and compared with the Single
                    ' values read from the database.
                    For n = 0 To i - 1
                        ' In the arrays, upperLimits holds each row's upper
                        ' bound and lowerLimits its lower bound. A row whose notation matches the record's
                        ' saved notation (the box, for a new record) is skipped, so an edited record is not compared with its own stored
                        ' copy. Example: saving 85 to 75 against a stored 90 to 80 hits the last
                        ' clause (75 < 80 and 85 >= 80), and 95 to 70 hits the first (95 > 90 and
                        ' 70 <= 90).
                        If ((CDbl(UpperLimitTextBox.Text) > upperLimits(n) And CDbl(LowerLimitTextBox.Text) <= upperLimits(n)) _
                            Or (CDbl(UpperLimitTextBox.Text) < upperLimits(n) And CDbl(LowerLimitTextBox.Text) > lowerLimits(n)) _
                            Or (CDbl(LowerLimitTextBox.Text) >= lowerLimits(n) And CDbl(UpperLimitTextBox.Text) <= upperLimits(n)) _
                            Or (CDbl(LowerLimitTextBox.Text) < lowerLimits(n) And CDbl(UpperLimitTextBox.Text) >= lowerLimits(n))) _
                            AndAlso notation(n) <> skipNotation Then
                            Dialogs.msgbox("Your limits overlap with another classification.", 3, 0, False, DialogResult.OK)
                            con.Close()
                            Exit Sub
                        End If
                    Next n
                Catch
                End Try
            Catch
                ' A failure to open or read leaves the form in edit mode with the caption still
                ' "&Save".
                Dialogs.msgbox("The action you're referring to cannot be found.", 3, 0, False, DialogResult.OK)
                con.Close()
                Exit Sub
            End Try
            con.Close()

            Try
                ' EndEdit pushes the bound text into the row before Update sends it, and
                ' RowUpdating fires for each row written.
                GPA_Class_BS.EndEdit()
                GPA_Class_Adapter.Update(GPA_Class_DS.Tables("GPA_Class"))
                ' The form leaves edit mode only after a successful Update; if it fails, the
                ' controls stay as they are so the user can retry.
                EditButton.Text = "&Edit"
                AddButton.Enabled = True : DeleteButton.Enabled = True : GPA_Class_BN.Enabled = True
                NotationTextBox.Enabled = False : UpperLimitTextBox.Enabled = False : LowerLimitTextBox.Enabled = False
            Catch
                Dialogs.msgbox("Unable to save due to irregular condition.", 3, 0, False, DialogResult.OK)
            End Try
            ' Keeps the code below, which enters edit mode, from running after a save.
            Exit Sub
        End If

        ' CanSort allows editing outright; otherwise CanEdit is required and Main.CheckInSession
        ' must also pass.
        If Not userPermission.CanSort Then
            If userPermission.CanEdit Then
                If Not Main.CheckInSession(GPA_Class_BS, GPA_Class_DS, "GPA_Class") Then
                    Dialogs.msgbox("Insufficient permission to edit.", 0, 0, False, DialogResult.OK)
                    Exit Sub
                End If
            Else
                Dialogs.msgbox("Insufficient permission to edit.", 0, 0, False, DialogResult.OK)
                Exit Sub
            End If
        End If

        ' Count is an Integer, and any nonzero count counts as True.
        If GPA_Class_BS.Count Then
            EditButton.Text = "&Save"
            AddButton.Enabled = False : DeleteButton.Enabled = False : GPA_Class_BN.Enabled = False
            NotationTextBox.Enabled = True : UpperLimitTextBox.Enabled = True : LowerLimitTextBox.Enabled = True
        Else
            Dialogs.msgbox("There are no records to delete.", 3, 0, False, DialogResult.OK)
            Exit Sub
        End If
    End Sub

    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButton.Click
        ' Adding is gated only by CanZoom.
        If Not userPermission.CanZoom Then
            Dialogs.msgbox("Insufficient permission to edit.", 0, 0, False, DialogResult.OK)
            Exit Sub
        End If

        Try
            ' The new row becomes Current, so the bound boxes show it empty; if AddNew throws, the
            ' form stays in browse mode.
            GPA_Class_BS.AddNew()
        Catch ex As Exception
            Exit Sub
        End Try

        EditButton.Text = "&Save"
        AddButton.Enabled = False : DeleteButton.Enabled = False : GPA_Class_BN.Enabled = False
        NotationTextBox.Enabled = True : UpperLimitTextBox.Enabled = True : LowerLimitTextBox.Enabled = True
    End Sub

    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        Dim response As DialogResult

        ' Same pattern as editing: CanGroup allows deleting outright; otherwise CanRefresh and
        ' Main.CheckInSession must both pass.
        If Not userPermission.CanGroup Then
            If userPermission.CanRefresh Then
                If Not Main.CheckInSession(GPA_Class_BS, GPA_Class_DS, "GPA_Class") Then
                    Dialogs.msgbox("Insufficient permission to edit.", 0, 0, False, DialogResult.OK)
                    Exit Sub
                End If
            Else
                Dialogs.msgbox("Insufficient permission to edit.", 0, 0, False, DialogResult.OK)
                Exit Sub
            End If
        End If

        If GPA_Class_BS.Count Then
            ' Starts as No, so a dialog that leaves it unchanged cancels the delete.
            response = DialogResult.No
            Dialogs.msgbox("Are you sure you wish to delete this record?", 3, 0, True, response)
            If response = DialogResult.No Then Exit Sub

            ' Taken before RemoveCurrent, because Current moves to another row once this one is
            ' removed.
            Dim DelRow As DataRowView = CType(GPA_Class_BS.Current, DataRowView)
            Try
                GPA_Class_BS.RemoveCurrent()
                ' Unlike edits, which wait for Save, a delete is sent to the database right away.
                GPA_Class_Adapter.Update(GPA_Class_DS.Tables("GPA_Class"))
            Catch ex As Exception
                ' Undoes the local delete so the row shows up in the binding source again.
                DelRow.Row.RejectChanges()
                Dialogs.msgbox("Delete action failed due to a system error.", 3, 0, False, DialogResult.OK)
            End Try
        Else
            Dialogs.msgbox("There are no records to delete.", 3, 0, False, DialogResult.OK)
            Exit Sub
        End If
    End Sub

    Private Sub GPA_Class_Adapter_RowUpdating(ByVal sender As Object, ByVal e As System.Data.SqlClient.SqlRowUpdatingEventArgs) Handles GPA_Class_Adapter.RowUpdating
        ' Runs for each row just before its command executes, handing the row and the event args
        ' to Main.TimeStamp.
        Main.TimeStamp(e.Row.ToString, e.Row, e)
    End Sub


    Private Sub Txt_Numeric_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles UpperLimitTextBox.Validating, LowerLimitTextBox.Validating
        ' Both limit boxes share one check through Main.ValidateField with Dialogs.BasicFilter.
        Main.ValidateField(sender, e, Dialogs.BasicFilter)
    End Sub

End Class
