Option Strict On
Option Explicit On

Namespace My

    ' DorviRio's settings. The remote signing service's address is read by the proxy
    ' (WebServiceArubaSign.ArubaSignServiceService) and can be changed in DorviRio40.exe.config.
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8092/ArubaSignService/ArubaSignService")>
        Public ReadOnly Property DrasaVik_WebServiceArubaSign_ArubaSignServiceService() As String
            Get
                Return CType(Me("DrasaVik_WebServiceArubaSign_ArubaSignServiceService"), String)
            End Get
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.DorviRio.My.MySettings
            Get
                Return Global.DorviRio.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
