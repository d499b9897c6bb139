Namespace My

    ''' <summary>
    ''' Gives My.Settings, the accessor that goes beside the MySettings class.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.GUIComponents.My.MySettings
            Get
                Return Global.GUIComponents.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
