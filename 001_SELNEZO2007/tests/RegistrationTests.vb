''' <summary>Registering the product, from its menu item, on an evaluation copy.</summary>
Public Class RegistrationTests

    Private ReadOnly Fresh As New Install

    ''' <summary>
    ''' Opens the registration dialog from the main window's menu, types a code that is not the
    ''' product's and registers; then reports whether the program counts itself registered.
    ''' </summary>
    Public Shared Function RegisteringAWrongCode() As String
        Dim Step_ As Integer = 1
        Dim Registered As String = String.Empty
        Run(Sub()
                If AcceptingAgreement() Then Exit Sub
                If CloseMessageBoxes() Then Exit Sub
                Dim Dialog As Registration_Manager = OpenForm(Of Registration_Manager)()
                If Dialog IsNot Nothing AndAlso Step_ = 2 Then
                    Dialog.Txt_Reg.Text = "ABCDE-FGHIJ-KLMNO-PQRST"
                    Click(Dialog.Btn_Register)
                    Step_ = 3
                    Exit Sub
                End If
                Dim Window As Main = MainWindow()
                If Window Is Nothing Then Exit Sub
                If Step_ = 1 Then
                    Click(Window.LicenseMenuItem)
                    Step_ = 2
                ElseIf Step_ = 3 Then
                    Registered = Window.Register & " " & Window.LicenseMenuItem.Enabled & " " & (Registry.GetValue(Language.REGISTEREDTEXTLOCATION1, Language.REGISTEREDTEXTKEY3, Nothing) Is Nothing)
                    Window.Close()
                End If
            End Sub)
        Return Registered
    End Function

    <Fact>
    Public Sub AWrongRegistrationCodeIsRefused()
        Assert.Equal("False True True", Fresh.Run(GetType(RegistrationTests), "RegisteringAWrongCode"))
    End Sub

End Class
