Imports System.Data.SqlClient

Public Class ChangePassword

    ''' <summary>
    ''' Writes the new password into the current user's tblUSERS row. The dialog stays open while
    ''' the two entries differ.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If txt_NewPassword.Text <> txt_ConfirmPassword.Text Then
            MessageDialogs.ShowMessage("The two passwords do not match.", 3, 0, False, DialogResult.OK)
            Exit Sub
        End If

        Dim Con As New SqlConnection(CStr(My.Forms.Main.ConnectionSource))
        Dim Cmd As New SqlCommand("UPDATE tblUSERS SET Password = @Password WHERE UserName = @UserName", Con)
        Cmd.Parameters.AddWithValue("@Password", txt_NewPassword.Text)
        Cmd.Parameters.AddWithValue("@UserName", CStr(My.Forms.Main.GetCurrentUserName))
        Con.Open()
        Cmd.ExecuteNonQuery()
        Con.Close()

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
