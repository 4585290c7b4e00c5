Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' Application settings, read from Simusat.exe.config (section Simusat.My.MySettings).
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        'Address of the NORAD catalogue: the family file names of lst_norad.txt are appended to it
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.celestrak.com/NORAD/elements/")> _
        Public ReadOnly Property NoradAddress() As String
            Get
                Return CType(Me("NoradAddress"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Simusat.My.MySettings
            Get
                Return Global.Simusat.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
