' Lets the user register the program: on load it fills the code and challenge boxes from registry
' values under MainClass.REGISTER_ROOT and shows a trimmed ID. On register, a key computed from
' code and challenge is compared with the typed key. A match stores a transformed key in the
' registry and sets Globals.App_Config.Register, and ManuallyClose stops the closing handler from
' clearing it.
Imports Microsoft.Win32
Public Class Registration_Manager
    
    ''' <summary>
    ''' Set only after a successful registration, so FormClosing leaves Register as True.
    ''' </summary>
    Private ManuallyClose As Boolean = False
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#Region "FORM CONTROL"
    Private Sub Registration_Manager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Txt_Code.Text = DeCode(CStr(Microsoft.Win32.Registry.GetValue(MainClass.REGISTER_ROOT, _
                                MainClass.REGISTER_ID, String.Empty)), DRS, String.Empty).Key
        Txt_Challenge.Text = DeCode(CStr(Microsoft.Win32.Registry.GetValue(MainClass.REGISTER_ROOT, _
                                    MainClass.REGISTER_CODE, String.Empty)), DRS, String.Empty).Key
        ' Mid is 1-based, so this drops the first 9 and last 4 characters: a 30-character result
        ' shows characters 10 through 26.
        Txt_ID.Text = Mid(Encrypt(), 10, Len(Encrypt()) - 13)
    End Sub
    Private Sub Btn_Register_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Register.Click
        Dim Reg As String = String.Empty
        Reg = Encrypt(Txt_Code.Text, Txt_Challenge.Text)
        If (Reg = Txt_Reg.Text) Then
            Reg = DeCode(Reg, REG_KEY, Encrypt()).Key
            Microsoft.Win32.Registry.SetValue(MainClass.REGISTER_ROOT, MainClass.REGISTER_REGISTER, Reg, RegistryValueKind.String)
            Globals.App_Config.Register = True
            ' Must be set before Close, since FormClosing would otherwise reset Register to False.
            ManuallyClose = True
            ShowMessage("Register Succesfully", 3, 0, False, DialogResult.OK)
            Close()
        Else
            Globals.App_Config.Register = False
            Close()
        End If
    End Sub

    Private Sub Txt_Reg_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Reg.TextChanged, _
        Txt_ID.TextChanged
        ' Keys shorter than 15 characters keep the button disabled, and a change to Txt_ID re-runs
        ' this check.
        If (Txt_Reg.Text.Length >= 15) Then
            Btn_Register.Enabled = True
        Else
            Btn_Register.Enabled = False
        End If
    End Sub
    Private Sub ClearClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click

        Me.Close()
        Globals.App_Config.Register = False
    End Sub
    Private Sub Registration_Manager_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Registration_Manager_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If ManuallyClose = False Then
            Globals.App_Config.Register = False
        End If
    End Sub

#End Region
End Class
