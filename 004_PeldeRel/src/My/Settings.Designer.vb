Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "Funzionalità di salvataggio automatico My.Settings"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.vendor.example/web_services/webservice.asmx")>  _
        Public ReadOnly Property PeldeRel_WebServiceAnanke_WebService() As String
            Get
                Return CType(Me("PeldeRel_WebServiceAnanke_WebService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/web_services/WebServiceCallisto.asmx")>  _
        Public ReadOnly Property PeldeRel_WebServiceCallisto_WebService() As String
            Get
                Return CType(Me("PeldeRel_WebServiceCallisto_WebService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/web_services/WebServiceEgisto.asmx")>  _
        Public ReadOnly Property PeldeRel_WebServiceEgisto_WebService() As String
            Get
                Return CType(Me("PeldeRel_WebServiceEgisto_WebService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/web_services/WebServiceEsatur.asmx")>  _
        Public ReadOnly Property PeldeRel_WebServiceEsatur_WebService() As String
            Get
                Return CType(Me("PeldeRel_WebServiceEsatur_WebService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/web_services/WebServiceGeosis.asmx")>  _
        Public ReadOnly Property PeldeRel_WebServiceGeosis_WebService() As String
            Get
                Return CType(Me("PeldeRel_WebServiceGeosis_WebService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/web_services/WebServiceGiove.asmx")>  _
        Public ReadOnly Property PeldeRel_WebServiceGiove_WebService() As String
            Get
                Return CType(Me("PeldeRel_WebServiceGiove_WebService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/web_services/WebServiceIo.asmx")>  _
        Public ReadOnly Property PeldeRel_WebServiceIo_WebService() As String
            Get
                Return CType(Me("PeldeRel_WebServiceIo_WebService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/web_services/WebServiceOlimpo.asmx")>  _
        Public ReadOnly Property PeldeRel_WebServiceOlimpo_WebService() As String
            Get
                Return CType(Me("PeldeRel_WebServiceOlimpo_WebService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/web_services/WebServicePiranha.asmx")>  _
        Public ReadOnly Property PeldeRel_WebServicePiranha_WebService() As String
            Get
                Return CType(Me("PeldeRel_WebServicePiranha_WebService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/web_services/WebServiceSaturnNoti.asmx")>  _
        Public ReadOnly Property PeldeRel_WebServiceSaturnNoti_WebService() As String
            Get
                Return CType(Me("PeldeRel_WebServiceSaturnNoti_WebService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/web_services/WebServiceSaturnPubbl.asmx")>  _
        Public ReadOnly Property PeldeRel_WebServiceSaturnPubbl_WebService() As String
            Get
                Return CType(Me("PeldeRel_WebServiceSaturnPubbl_WebService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/web_services/WebServiceSelene.asmx")>  _
        Public ReadOnly Property PeldeRel_WebServiceSelene_WebService() As String
            Get
                Return CType(Me("PeldeRel_WebServiceSelene_WebService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/web_services/WebServiceSequoia.asmx")>  _
        Public ReadOnly Property PeldeRel_WebServiceSequoia_WebService() As String
            Get
                Return CType(Me("PeldeRel_WebServiceSequoia_WebService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/web_services/WebServiceSesamo.asmx")>  _
        Public ReadOnly Property PeldeRel_WebServiceSesamo_WebService() As String
            Get
                Return CType(Me("PeldeRel_WebServiceSesamo_WebService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/web_services/WebServiceTombal.asmx")>  _
        Public ReadOnly Property PeldeRel_WebServiceTombal_WebService() As String
            Get
                Return CType(Me("PeldeRel_WebServiceTombal_WebService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/web_services/WebServiceUrano.asmx")>  _
        Public ReadOnly Property PeldeRel_WebServiceUrano_WebService() As String
            Get
                Return CType(Me("PeldeRel_WebServiceUrano_WebService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/web_services/WebServiceVenere.asmx")>  _
        Public ReadOnly Property PeldeRel_WebServiceVenere_WebService() As String
            Get
                Return CType(Me("PeldeRel_WebServiceVenere_WebService"),String)
            End Get
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.PeldeRel.My.MySettings
            Get
                Return Global.PeldeRel.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
