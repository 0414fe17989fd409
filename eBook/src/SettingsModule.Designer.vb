Option Strict On
Option Explicit On


<Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Friend Module SettingsModule
    
    Friend ReadOnly Property Settings() As My.MySettings
        Get
            Return My.MySettings.Default
        End Get
    End Property
End Module
