' Gives the project one place to get its default settings object and routes My.Settings through
' it, so both return My.MySettings.Default.
Option Strict On
Option Explicit On

<Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend Module AppSettingsAccessor

    Friend Function GetSettings() As My.MySettings
        Return My.MySettings.Default
    End Function
End Module

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Module MySettingsProperty

        ''' <summary>
        ''' Delegates to GetSettings, so changing that function changes what My.Settings returns.
        ''' </summary>
        Friend ReadOnly Property Settings() As Global.SELNEZO2007.My.MySettings
            Get
                Return AppSettingsAccessor.GetSettings()
            End Get
        End Property
    End Module
End Namespace
