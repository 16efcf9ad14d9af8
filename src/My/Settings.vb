Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' My.Settings returns the shared MySettings.Default instance, and HideModuleName lets code
    ''' write it without naming this module.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.WebIgo30SW.My.MySettings
            Get
                Return Global.WebIgo30SW.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
