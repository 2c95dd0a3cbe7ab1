Imports System.Security.Cryptography

''' <summary>
''' The registration check: where its values live in the registry, the passwords of their texts,
''' and the comparison of the typed registration code.
''' </summary>
Public Module MainClass

    ''' <summary>
    ''' The registry values the start-up check (Main.RegisterApp) keeps: the installation ID, the
    ''' challenge and the registration, their texts encrypted with these passwords.
    ''' </summary>
    Public Const REGISTER_ROOT As String = My.Resources.Language.REGISTEREDTEXTLOCATION1
    Public Const REGISTER_ID As String = My.Resources.Language.REGISTEREDTEXTKEY1
    Public Const REGISTER_CODE As String = My.Resources.Language.REGISTEREDTEXTKEY2
    Public Const REGISTER_REGISTER As String = My.Resources.Language.REGISTEREDTEXTKEY3
    Public Const DRS As String = My.Resources.Language.DNSCPWD
    Public Const REG_KEY As String = My.Resources.Language.DNSCENCPWD

    ''' <summary>
    ''' Stands in for the vendor's secret, which is not part of the program: made at random for
    ''' each run and kept nowhere, so no registration code can be worked out from this program.
    ''' </summary>
    Private ReadOnly VendorSecret As Byte() = NewSecret()

    ''' <summary>
    ''' A registry text decrypted with MessageDialogs.DecryptText: Key holds the text.
    ''' </summary>
    Public Function DeCode(ByVal Text As String, ByVal Password As String, ByVal Salt As String) As TextPair
        Return MessageDialogs.DecryptText(Text, Password, Salt)
    End Function

    ''' <summary>
    ''' This installation's ID, shown for the registration request.
    ''' </summary>
    Public Function Encrypt() As String
        Return MessageDialogs.HDD_SerialNumber()
    End Function

    ''' <summary>
    ''' The registration code accepted for this code and challenge: their keyed hash (HMAC-SHA256)
    ''' under the vendor's secret. With the secret not in the program, no typed code matches it.
    ''' </summary>
    Public Function Encrypt(ByVal Code As String, ByVal Challenge As String) As String
        Using Hash As New HMACSHA256(VendorSecret)
            Return Convert.ToBase64String(Hash.ComputeHash(Text.Encoding.UTF8.GetBytes(Code & ChrW(0) & Challenge)))
        End Using
    End Function

    Private Function NewSecret() As Byte()
        Dim Secret(31) As Byte
        Using Generator As RandomNumberGenerator = RandomNumberGenerator.Create()
            Generator.GetBytes(Secret)
        End Using
        Return Secret
    End Function

End Module
