Namespace My

    ''' <summary>
    ''' My.Settings: the one MySettings instance of MySettings.Designer.vb.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.WelbeMex.My.MySettings
            Get
                Return Global.WelbeMex.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
