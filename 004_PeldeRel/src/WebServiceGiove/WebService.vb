' Client-side proxy that calls a SOAP service over HTTP by deriving from SoapHttpClientProtocol,
' taking its endpoint address from the application's settings. The constructor, the shadowed Url
' property and the shadowed UseDefaultCredentials property share a private flag so that default
' credentials follow the endpoint. They are switched on for a local file-system address and
' dropped when the address moves away from it, unless a caller has set them itself. Per-operation
' SendOrPostCallback fields and Completed events hold the completion plumbing for asynchronous
' calls, and AuthenticationValue carries an Authentication object supplied by the caller.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceGiove
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceSoap", [Namespace]:="http://www.talvazo2001.it/")>  _
    Partial Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Backing store for AuthenticationValue; it stays Nothing until a caller assigns it, since
        ''' the constructor never sets it.
        ''' </summary>
        Private authenticationValueField As Authentication
        
        ''' <summary>
        ''' A SendOrPostCallback is the delegate a SynchronizationContext posts, so fields like this
        ''' one, one per service operation, can route a finished asynchronous call back to the
        ''' caller's context; the constructor assigns none of them.
        ''' </summary>
        Private GetComuniListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTabellaABIListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTabellaCABListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ScaricaFileGartevexSiopePLUSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ScaricaFileSiopePlusxsltOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ScaricaFileMicrosoftXadesdllOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ScaricaFileFirmaXadesNetdllOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DammiDataFileGartevexSiopePLUSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RichiamaDaVenereOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RichiamaDaOlimpoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PagoPAControlloCreditoriOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PagoPAControlloCreaAccertamentiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PagoPAControlloCreaAccertamentiXMLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PagoPAReversaliOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LeggiFileFatturaElettronicaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LeggiFileFatturaElettronicaSenzaMTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RichiamaAltraVideataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TestaDocFileApertoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AggiornaDataAffidamentoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VisualizzaProtocolloEGISTOOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImpostaRifiutoAccettazioneOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImpostaProtocolloRifiutoAccettazioneOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DownloadFileSuAmbienteLavoroTempOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DownloadFileSuAmbienteLetturaTempOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UploadFileSuAmbienteProtettoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImpostaStatoClientAvviatoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImpostaStatoClientAvviato_INIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDocFileListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImpostaStatoFirmatoDocumentoSiopePLUS_INIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RichiamaDaGeoSoggettiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ElencoCertificatoSiopePLUS_INIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LiquidazioneChiusaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LiquidazioneEliminabileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EliminaLiquidazioneOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AnnullaImpegnoAccertamentoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImpostaDataFirmaLiquidazioneOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ElencoCreditoriOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImpostaEsecutivitàMovimentiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImpostaEsecutivitàMovimentiDataAttestazioneOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ElencoAreeGestioneOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CastellettoVenereOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ElencoProvvedimentiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ControllaAbilitazioniTokenBDAPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ControllaAbilitazioniTokenCALLISTOOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has assigned UseDefaultCredentials, or when the constructor's
        ''' endpoint was not local; while it is False, moving Url away from a local address also
        ''' clears the default credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Me.Url goes through the shadowed setter below, so its credential check runs while
            ' this flag still holds its default of False.
            Me.Url = Global.PeldeRel.My.MySettings.Default.PeldeRel_WebServiceGiove_WebService
            ' A local file-system address gets default credentials turned on but leaves the flag
            ' False, so a later move to a remote Url can turn them off again; any other address
            ' marks the choice as already made and leaves the credentials untouched.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Passes straight through to the private field, with no validation on get or set.
        ''' </summary>
        Public Property AuthenticationValue() As Authentication
            Get
                Return Me.authenticationValueField
            End Get
            Set
                Me.authenticationValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows hides the base Url so that changing the address can adjust credentials; code
        ''' that holds this object typed as SoapHttpClientProtocol reaches the base property and
        ''' skips that adjustment.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Example: constructed with a local address (flag False, default credentials on),
                ' then Url set to a remote address: all three tests hold, so default credentials
                ' are cleared. If the caller had assigned UseDefaultCredentials in between, the
                ' flag is True and the value stays.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes through MyBase rather than the shadowed property, so this automatic
                    ' change does not count as the caller's explicit choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base address is updated in every case, and only after the check, because the
                ' check compares the old address with the new one.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed for the same reason as Url: only writes through this type's property set the
        ''' explicit flag, and a write made via the base type leaves the flag unchanged.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any assignment, even of the current value, records the choice as explicit, which
                ' stops the Url setter from clearing default credentials afterwards.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is declared with its own handler delegate type; subscribers attach
        ''' here to learn when the matching asynchronous operation has finished.
        ''' </summary>
        Public Event GetComuniListCompleted As GetComuniListCompletedEventHandler
        
        Public Event GetTabellaABIListCompleted As GetTabellaABIListCompletedEventHandler
        
        Public Event GetTabellaCABListCompleted As GetTabellaCABListCompletedEventHandler
        
        Public Event ScaricaFileGartevexSiopePLUSCompleted As ScaricaFileGartevexSiopePLUSCompletedEventHandler
        
        Public Event ScaricaFileSiopePlusxsltCompleted As ScaricaFileSiopePlusxsltCompletedEventHandler
        
        Public Event ScaricaFileMicrosoftXadesdllCompleted As ScaricaFileMicrosoftXadesdllCompletedEventHandler
        
        Public Event ScaricaFileFirmaXadesNetdllCompleted As ScaricaFileFirmaXadesNetdllCompletedEventHandler
        
        Public Event DammiDataFileGartevexSiopePLUSCompleted As DammiDataFileGartevexSiopePLUSCompletedEventHandler
        
        Public Event RichiamaDaVenereCompleted As RichiamaDaVenereCompletedEventHandler
        
        Public Event RichiamaDaOlimpoCompleted As RichiamaDaOlimpoCompletedEventHandler
        
    End Class
    
End Namespace
