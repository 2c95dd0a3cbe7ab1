''' <summary>
''' Checks SSCode's file encryption with a fixed 16-byte key and 8-byte IV. A round trip must
''' restore the original bytes, and the stored file must differ from the plain one. Note the
''' argument order: EncryptFile takes source, destination, IV, key, while DecryptFile takes source,
''' key, destination, IV. Failures come back through HasErrors on the returned object. Each test's
''' folder is deleted with its contents by Dispose.
''' </summary>
Public Class SSCodeTests
    Implements IDisposable

    Private ReadOnly Folder As String = NewFolder()
    Private Key() As Byte = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16}
    Private IV() As Byte = {8, 7, 6, 5, 4, 3, 2, 1}

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Folder, True)
    End Sub

    <Fact>
    Public Sub EncryptedFileDecryptsToTheSameBytes()
        Dim code As New SSCode
        Dim plain As String = Path.Combine(Folder, "plain.txt")
        Dim back As String = Path.Combine(Folder, "back.txt")
        File.WriteAllText(plain, "hello world")
        Assert.False(code.EncryptFile(plain, Path.Combine(Folder, "secret.bin"), IV, Key).HasErrors)
        Assert.NotEqual(File.ReadAllBytes(plain), File.ReadAllBytes(Path.Combine(Folder, "secret.bin")))
        Assert.False(code.DecryptFile(Path.Combine(Folder, "secret.bin"), Key, back, IV).HasErrors)
        Assert.Equal(File.ReadAllBytes(plain), File.ReadAllBytes(back))
    End Sub

    <Fact>
    Public Sub DecryptingAMissingFileReturnsErrors()
        Dim back As String = Path.Combine(Folder, "back.txt")
        Assert.True(New SSCode().DecryptFile(Path.Combine(Folder, "none.bin"), Key, back, IV).HasErrors)
    End Sub

    <Fact>
    Public Sub FailedDecryptLeavesBothFilesFree()
        Dim plain As String = Path.Combine(Folder, "plain.txt")
        Dim back As String = Path.Combine(Folder, "back.txt")
        File.WriteAllText(plain, "hello world")
        ' The one-byte key makes the call fail, and the writes after it throw an IOException if
        ' DecryptFile left either file open.
        Assert.True(New SSCode().DecryptFile(plain, {1}, back, IV).HasErrors)
        File.WriteAllText(plain, "freed")
        File.WriteAllText(back, "freed")
    End Sub

    <Fact>
    Public Sub FailedEncryptLeavesBothFilesFree()
        Dim plain As String = Path.Combine(Folder, "plain.txt")
        Dim secret As String = Path.Combine(Folder, "secret.bin")
        File.WriteAllText(plain, "hello world")
        Assert.True(New SSCode().EncryptFile(plain, secret, IV, {1}).HasErrors)
        File.WriteAllText(plain, "freed")
        File.WriteAllText(secret, "freed")
    End Sub

End Class
