''' <summary>
''' Older names of the main form, each the default Main instance: Globals.App_Config.Register is
''' Main.Register. Main2 and AppHost (AppHost.Forms is My.Forms) are joined in the project file.
''' </summary>
Public Module Globals

    Public ReadOnly Property App_Config() As Main
        Get
            Return My.Forms.Main
        End Get
    End Property

End Module

Namespace My

    ''' <summary>
    ''' My.Main2.Main, My.Main2.Main_Form and My.Main2.ProSettingsStrc (whose TAccept is
    ''' Main.TAccept) are the default Main instance.
    ''' </summary>
    Friend Module Main2

        Friend ReadOnly Property Main() As Global.SELNEZO2007.Main
            Get
                Return MyProject.Forms.Main
            End Get
        End Property

        Friend ReadOnly Property Main_Form() As Global.SELNEZO2007.Main
            Get
                Return MyProject.Forms.Main
            End Get
        End Property

        Friend ReadOnly Property ProSettingsStrc() As Global.SELNEZO2007.Main
            Get
                Return MyProject.Forms.Main
            End Get
        End Property

    End Module

    Partial Friend Module MyProject
        Partial Friend NotInheritable Class MyForms

            ''' <summary>
            ''' The credit class report runs on the main form: its Report, permissions and status
            ''' line are Main's.
            ''' </summary>
            Public ReadOnly Property GetCreditClassReport() As Global.SELNEZO2007.Main
                Get
                    Return Main
                End Get
            End Property

        End Class
    End Module

End Namespace
