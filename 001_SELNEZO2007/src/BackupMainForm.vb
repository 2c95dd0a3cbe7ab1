Public Class BackupMainForm

    ''' <summary>
    ''' Writes every table, pictures included, to an XML dump and encrypts it into the chosen file
    ''' the way RestoreDatabase2 reads it back (RC2, 15-byte zero key, 8-byte zero IV).
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim SFD As New SaveFileDialog
        SFD.Filter = My.Resources.Language.DATABASE_DUMP_FILTER
        If SFD.ShowDialog(Me) <> DialogResult.OK Then Exit Sub

        Dim Key() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
        Dim IV() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
        Dim DumpFile As String = IO.Path.GetTempFileName()
        Dim Failed As Boolean = False
        Dim DS As New SchemaLoadedDataSet(CStr(My.Forms.Main.GetFilePath))

        Try
            My.Forms.Main.FillAllTables(DS)
            My.Forms.Main.SavePicturetoDB(DS)
            My.Forms.Main.WriteXML_Data(DS, DumpFile, Failed)
            If Not Failed Then My.Forms.Main.EncryptFile(DumpFile, SFD.FileName, IV, Key)
        Catch
            Failed = True
        End Try
        IO.File.Delete(DumpFile)

        If Failed Then
            MessageDialogs.DisplayError(My.Resources.Language.BACKUP_ERROR, MessageDialogs.ErrorTypes.Information)
            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
