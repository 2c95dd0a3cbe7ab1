' Dialog whose OK and Cancel buttons close it with the matching DialogResult, and whose title
' shows Main2.GetDBFilePath on load.
Imports System.Data.SqlClient

Public Class Security
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' A caller using ShowDialog reads this result to learn which button closed the dialog.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Security_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Manage " & Main2.GetDBFilePath
    End Sub
End Class
