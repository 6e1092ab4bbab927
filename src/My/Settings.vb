Namespace My
    ''' <summary>
    ''' My.Settings: the shared MySettings instance.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module MySettingsProperty
        ''' <summary>
        ''' Nothing is created here: each read returns MySettings.Default, so every caller of
        ''' My.Settings shares that one settings object.
        ''' </summary>
        Friend ReadOnly Property Settings() As Global.Scheduler.My.MySettings
            Get
                Return Global.Scheduler.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
