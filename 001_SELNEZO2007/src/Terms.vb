''' <summary>
''' Shows the terms text from Terms.rtf in the startup folder and records the user's answer in
''' My.Main2.ProSettingsStrc.TAccept. A missing or unloadable file and the Decline button both set
''' it False before closing. Accept sets it True before closing, so the flag holds the outcome once
''' the form closes.
''' </summary>
Public Class Terms

    Private Sub Terms_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim TermsFile As String = String.Empty
            TermsFile = Application.StartupPath & "\Terms.rtf"
            ' A missing file is reported and treated as a decline rather than showing an empty
            ' form.
            If Not My.Computer.FileSystem.FileExists(TermsFile) Then
                flm("Terms & Conditions file is not present ! Please Copy and reinstall SELNEZO2007, or the application will close automatically. Or You Can Create A Text File Which Contains Your Terms & Conditions At The StartUp Directory." & Application.StartupPath & "\terms.rtf", 0, 0, False, (DialogResult.OK))
                My.Main2.ProSettingsStrc.TAccept = False
                Me.Close()
                ' Exit Sub keeps the load below from running after Close.
                Exit Sub
            Else
                ' Although the file is named .rtf, PlainText mode shows any RTF markup as raw
                ' text.
                Me.TermsTextBox.LoadFile(TermsFile, RichTextBoxStreamType.PlainText)
            End If

        Catch ex As Exception
            ' Any load failure, such as an unreadable file, gets the same message and counts as a
            ' decline.
            flm("Terms & Conditions file is not present ! Please Copy and reinstall SELNEZO2007, or the application will close automatically. Or You Can Create A Text File Which Contains Your Terms & Conditions At The StartUp Directory." & Application.StartupPath & "\terms.rtf", 0, 0, False, (DialogResult.OK))
            My.Main2.ProSettingsStrc.TAccept = False
            Me.Close()
        End Try
    End Sub

    Private Sub DeclineButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeclineButton.Click
        flm("We'r Sorry To Hear That ! You Must Accept Terms & Conditions Of This Program To Use.Because Of Business Only, Contact With Republic License Holder For Purchase! Thank You !", 3, 0, False, (DialogResult.OK))
        My.Main2.ProSettingsStrc.TAccept = False
        Me.Close()
    End Sub

    Private Sub AcceptButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcceptButton.Click
        ' This is the only place TAccept is set True.
        My.Main2.ProSettingsStrc.TAccept = True
        Me.Close()
    End Sub
End Class
