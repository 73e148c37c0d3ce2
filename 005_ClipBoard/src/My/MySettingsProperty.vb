Namespace My

    ''' <summary>
    ''' HideModuleName lets code write My.Settings without naming this module; the property returns
    ''' the shared MySettings.Default.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.ClipBoard.My.MySettings
            Get
                Return Global.ClipBoard.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
