Option Strict On
Option Explicit On

<Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Friend Module SettingsModule

    Friend Function GetSettings() As Global.belnotec.Settings
        Return Global.belnotec.Settings.Default
    End Function
End Module
