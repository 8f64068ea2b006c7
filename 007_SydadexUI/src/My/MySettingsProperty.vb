Namespace My
    ''' <summary>My.Settings: the project's settings (MySettings.Designer.vb).</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty
        ''' <summary>
        ''' Always returns the shared MySettings.Default instance, so every My.Settings access reads
        ''' and writes the same settings object.
        ''' </summary>
        Friend ReadOnly Property Settings() As Global.Sydadex.UI.My.MySettings
            Get
                Return Global.Sydadex.UI.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
