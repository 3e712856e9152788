Namespace My

    'Gives My.Settings.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Folder_Axe.My.MySettings
            Get
                ' Hands back the shared MySettings.Default on every read, so this module holds no
                ' settings object of its own.
                Return Global.Folder_Axe.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
