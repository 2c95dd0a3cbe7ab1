''' <summary>
''' Handles a dialog for entering a test score and its base. Validating either box parses both as
''' integers, and offers to rescale the score to a base of 100 when the base differs. OK combines
''' the entered percentage with the score already in Score_Input's box, writes the result back
''' there, passes it to Main2.InsertIntoBind for Score_Bind's current item, then closes.
''' </summary>
Public Class Test_Score
    Private Sub Btn_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub Txt_Base_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BaseTextBox.TextChanged

    End Sub

    Private Sub Txt_Score_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ScoreTextBox.Validating, BaseTextBox.Validating
        Dim _Score As Integer = 0
        Dim _Base As Integer = 0


        Try
            ' Implicit string-to-Integer conversion throws on non-numeric text, and the Catch then
            ' cancels validation so focus stays in the box.
            If Me.BaseTextBox.Text <> String.Empty And Me.ScoreTextBox.Text <> String.Empty Then 'Scor ve base yazılırsa
                _Base = Me.BaseTextBox.Text
                _Score = Me.ScoreTextBox.Text
            Else
                If Me.BaseTextBox.Text <> String.Empty And Me.ScoreTextBox.Text = String.Empty Then
                    _Base = Me.BaseTextBox.Text
                Else
                    If Me.BaseTextBox.Text = String.Empty And Me.ScoreTextBox.Text <> String.Empty Then
                        _Score = Me.ScoreTextBox.Text
                    End If
                End If

            End If
        Catch ex As Exception
            e.Cancel = True
            Exit Sub
        End Try
        Dim _Yuzdelik As Integer = 0
        Dim ConvertAnswer As DialogResult = DialogResult.No
        ' _Base <> 0 keeps the division from running when the base is zero.
        If Me.BaseTextBox.Text <> String.Empty AndAlso Me.BaseTextBox.Text <> 100 And Me.ScoreTextBox.Text <> String.Empty AndAlso _Base <> 0 Then
            ' Asks first; on Yes converts to a percentage, e.g. score 45 on base 50 gives 90.
            _Yuzdelik = Me.ScoreTextBox.Text / Me.BaseTextBox.Text * 100
            Dialogs.Show_Message("Yüzde Hesaplansın Mı ?", 3, 0, True, ConvertAnswer)
            ' Answering No leaves both boxes as typed.
            If ConvertAnswer = DialogResult.No Then Exit Sub
            Me.ScoreTextBox.Text = _Yuzdelik
            Me.BaseTextBox.Text = "100"
        End If

    End Sub

    Private Sub Btn_Ok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Dim SonucNot As Integer = 0
        Dim mevcutnot As Integer = 0
        Dim BaseNot As Integer = 200
        Try
            mevcutnot = CInt(Score_Input.ScoreTextBox.Text)
        Catch
            mevcutnot = 0
        End Try
        ' An empty existing score means only the new score counts (base 100). Otherwise the two
        ' are averaged: existing 80, new 60 gives 140 / 200 * 100 = 70.
        If mevcutnot = 0 And Score_Input.ScoreTextBox.Text = String.Empty Then BaseNot = 100
        If Me.ScoreTextBox.Text = String.Empty Then Exit Sub
        ' The Integer assignment rounds the fractional result.
        SonucNot = ((mevcutnot + Me.ScoreTextBox.Text) / BaseNot) * 100
        Score_Input.ScoreTextBox.Text = SonucNot
        Main2.InsertIntoBind(Score_Input.Score_Bind.Current, "Test_Score", SonucNot)
        Me.Close()
    End Sub

    Private Sub Test_Score_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyClass.FormClosed
        Me.Dispose()

    End Sub
End Class
