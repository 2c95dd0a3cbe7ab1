Imports Microsoft.Win32

Public NotInheritable Class SELNEZOAbout

    Private Sub SELNEZOAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim applicationTitle As String
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", applicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.TextBoxDescription.Text = My.Application.Info.Description & Environment.NewLine & Environment.NewLine & My.Application.Info.Copyright

        ' A missing registry value yields String.Empty, so Decode gets an empty string; only the
        ' Key member of its result is shown.
        Me.Lbl_Install.Text = "Primary Installation ID: " & CStr(Decode(CStr(Registry.GetValue(My.Resources.Language.REGISTEREDTEXTLOCATION1, My.Resources.Language.REGISTEREDTEXTKEY1, String.Empty)), "<CRYPT_KEY>", "").Key)

        Me.Lbl_Challenge.Text = "Challenge Phrase:    " & CStr(Decode(CStr(Registry.GetValue(My.Resources.Language.REGISTEREDTEXTLOCATION1, My.Resources.Language.REGISTEREDTEXTKEY2, String.Empty)), "<CRYPT_KEY>", "").Key)

        ' Mid starts at position 10 and takes Len-13 characters, dropping the first nine and last
        ' four: a 20-character serial gives characters 10 to 16.
        Me.Lbl_ID.Text = "Local installation ID: " & CStr(Mid(Dialogs.HDD_SerialNumber(), 10, Len(Dialogs.HDD_SerialNumber()) - 13))


    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub


    Private Sub LabelCompanyName_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LabelCompanyName.LinkClicked
        Try
            System.Diagnostics.Process.Start("http://www.bluefinworks.example/selnezo/")
        Catch ex As Exception

        End Try
    End Sub

End Class
