<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
Friend Module AppSettingsAccessor

    ''' <summary>
    ''' Returns the shared default settings instance, not a new copy.
    ''' </summary>
    Friend Function GetSettings() As Global.DuplicateCleaner.My.MySettings
        Return Global.DuplicateCleaner.My.MySettings.Default
    End Function
End Module
