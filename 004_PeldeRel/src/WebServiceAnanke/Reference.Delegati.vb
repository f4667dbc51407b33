Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceAnanke
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub DownloadFileSuAmbienteLavoroTempCompletedEventHandler(ByVal sender As Object, ByVal e As DownloadFileSuAmbienteLavoroTempCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub DownloadFileSuAmbienteLetturaTempCompletedEventHandler(ByVal sender As Object, ByVal e As DownloadFileSuAmbienteLetturaTempCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub GetComuniListCompletedEventHandler(ByVal sender As Object, ByVal e As GetComuniListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub GetDocFileListCompletedEventHandler(ByVal sender As Object, ByVal e As GetDocFileListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub ImpostaStatoClientAvviatoCompletedEventHandler(ByVal sender As Object, ByVal e As ImpostaStatoClientAvviatoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub ImpostaStatoClientAvviato_INICompletedEventHandler(ByVal sender As Object, ByVal e As ImpostaStatoClientAvviato_INICompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub GartevexConnectingCompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnectingCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub GartevexConnecting_1CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_1CompletedEventArgs)
    
End Namespace
