Option Strict On
Option Explicit On


Namespace My.Resources

'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
Friend Module Resources

    Private resourceMan As Global.System.Resources.ResourceManager

    Private resourceCulture As Global.System.Globalization.CultureInfo

    Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                resourceMan = New Global.System.Resources.ResourceManager("TordeVio.Resources", GetType(Resources).Assembly)
            End If
            Return resourceMan
        End Get
    End Property

    Friend ReadOnly Property Feedback_BlankStatus() As String
        Get
            Return ResourceManager.GetString("Feedback_BlankStatus", resourceCulture)
        End Get
    End Property

End Module

End Namespace

Namespace My

    ''' <summary>The messages of this library, from the same resources.</summary>
    Friend Module MyResources

        Friend ReadOnly Property m5() As String
            Get
                Return Resources.ResourceManager.GetString("m5")
            End Get
        End Property

    End Module

End Namespace
