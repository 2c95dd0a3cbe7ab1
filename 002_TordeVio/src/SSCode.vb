Imports System.Security.Cryptography
Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' Encrypts and decrypts whole files with RC2 in PKCS7 padding mode. Each method reports failure by
''' returning an SSErrors with HasErrors set and the exception message, rather than by throwing.
''' </summary>
Public Class SSCode
    ''' <summary>
    ''' Decrypts by streaming the input in chunks of up to 1,000,000 bytes through a decrypting
    ''' CryptoStream into the output file. Key and IV must match the ones used by EncryptFile.
    ''' </summary>
    Public Function DecryptFile(ByVal InputFile As String, ByVal Key() As Byte, ByRef OutputFile As String, _
            ByVal IV() As Byte) As SSErrors
        Dim Err As New SSErrors
        Dim fsin As FileStream = Nothing
        Dim fsOut As FileStream = Nothing
        Try
            Dim InputFileC As String = InputFile
            Dim OutputFileC As String = OutputFile

            ' An existing output file is deleted first, because FileMode.OpenOrCreate would
            ' otherwise keep the trailing bytes of a longer old file.
            If My.Computer.FileSystem.FileExists(OutputFileC) Then
                My.Computer.FileSystem.DeleteFile(OutputFileC)
            End If

            fsin = New FileStream(InputFileC, FileMode.Open, FileAccess.Read)
            fsOut = New FileStream(OutputFileC, FileMode.OpenOrCreate, FileAccess.Write)
            ' The Key and IV setters throw if the lengths are invalid for RC2, whose IV is one
            ' 8-byte block. The Catch below turns that into an error result.
            Dim cipher As SymmetricAlgorithm = New System.Security.Cryptography.RC2CryptoServiceProvider
            cipher.Key = Key
            cipher.IV = IV
            cipher.Padding = PaddingMode.PKCS7
            Dim buffer((1000000) - 1) As Byte
            Dim currentpos As Long = 0
            Dim br As Integer = 0
            ' bw starts at the buffer size and drops to the count actually read. For a
            ' 2,500,000-byte file the reads return 1,000,000, 1,000,000 and 500,000, and bw
            ' becomes 500,000 on the last pass.
            Dim bw As Integer = 1000000

            Dim objtransform As ICryptoTransform
            Dim objCryptostream As CryptoStream
            objtransform = cipher.CreateDecryptor()
            objCryptostream = New CryptoStream(fsOut, objtransform, CryptoStreamMode.Write)

            While currentpos < fsin.Length
                br = fsin.Read(buffer, 0, bw)
                If br <> bw Then
                    bw = br
                End If
                objCryptostream.Write(buffer, 0, bw)
                currentpos += bw
                ' Lets the Windows Forms message loop run, so the UI stays responsive during large
                ' files.
                Application.DoEvents()
            End While
            ' Closing the CryptoStream flushes the final block, checks and removes the padding,
            ' and closes fsOut. A wrong key or IV usually shows up here as an exception.
            objCryptostream.Close()
            fsin.Close()
            fsOut.Close()

        Catch ex As Exception
            ' On failure the partly written output file stays on disk.
            If fsin IsNot Nothing Then fsin.Close()
            If fsOut IsNot Nothing Then fsOut.Close()
            Err.HasErrors = True
            Err.Description = "An Exception Has Occured In The File Decryption Functiuon"
            Err.Message = ex.Message
            Return Err
        End Try

        Err.HasErrors = False
        Err.Description = String.Empty
        Err.Message = String.Empty
        Return Err
    End Function

    ''' <summary>
    ''' Mirrors DecryptFile but with an encryptor. Deleting the old output runs in its own Try, so a
    ''' failure there returns before any stream is opened.
    ''' </summary>
    Public Function EncryptFile(ByRef InputFile As String, ByVal OutputFile As String, _
            ByRef IV() As Byte, ByRef Key() As Byte) As SSErrors
        Dim InputFileC As String = InputFile
        Dim OutputFileC As String = OutputFile
        Dim Err As New SSErrors

        Try
            If My.Computer.FileSystem.FileExists(OutputFileC) Then
                My.Computer.FileSystem.DeleteFile(OutputFileC)
            End If
        Catch ex As Exception
            Err.HasErrors = True
            Err.Description = "An Exception Has Occured In The File Encryption Functiuon"
            Err.Message = ex.Message
            Return Err
        End Try

        ' The outer Catch handles failures while opening the streams. The inner one handles
        ' failures after both are open and closes them first.
        Try
            Dim fsin As New FileStream(InputFileC, FileMode.Open, FileAccess.Read)
            Dim fsOut As New FileStream(OutputFileC, FileMode.OpenOrCreate, FileAccess.Write)
            Dim cipher As SymmetricAlgorithm = New System.Security.Cryptography.RC2CryptoServiceProvider

            Try
                cipher.Key = Key
                cipher.IV = IV
                cipher.Padding = PaddingMode.PKCS7
                Dim buffer((1000000) - 1) As Byte
                Dim currentpos As Long = 0
                Dim br As Integer = 0
                Dim bw As Integer = 1000000

                Dim objtransform As ICryptoTransform
                Dim objCryptostream As CryptoStream
                objtransform = cipher.CreateEncryptor()
                objCryptostream = New CryptoStream(fsOut, objtransform, CryptoStreamMode.Write)

                While currentpos < fsin.Length
                    br = fsin.Read(buffer, 0, bw)
                    If br <> bw Then
                        bw = br
                    End If
                    objCryptostream.Write(buffer, 0, bw)
                    ' The position advances by the full buffer length, not by the bytes read. A
                    ' 2,500,000-byte file reaches 1,000,000, 2,000,000 and then 3,000,000, so the
                    ' loop ends after three reads.
                    currentpos += buffer.Length
                    Application.DoEvents()
                End While
                objCryptostream.Close()
                fsin.Close()
                fsOut.Close()
                OutputFile = OutputFileC
                ' The IV used by the cipher is passed back to the caller through the ByRef
                ' parameter.
                IV = cipher.IV
                fsin.Dispose()
                fsOut.Dispose()
            Catch exOut As Exception
                fsin.Close()
                fsOut.Close()
                Err.HasErrors = True
                Err.Description = "An Exception Has Occured In The File Encryption Functiuon"
                Err.Message = exOut.Message
                Return Err
            End Try
        Catch ex As Exception
            Err.HasErrors = True
            Err.Description = "An Exception Has Occured In The File Encryption Functiuon"
            Err.Message = ex.Message
            Return Err
        End Try

        ' The success result has its fields explicitly cleared.
        Err.HasErrors = False
        Err.Description = String.Empty
        Err.Message = String.Empty
        Return Err
    End Function
End Class
