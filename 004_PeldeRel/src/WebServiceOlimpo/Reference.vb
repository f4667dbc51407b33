' Client proxy for a SOAP service bound as WebServiceSoap. It inherits SoapHttpClientProtocol, so
' calls go over HTTP to the endpoint held in Url. The constructor reads that endpoint from
' application settings and decides whether default credentials start on. The shadowing Url and
' UseDefaultCredentials properties share the useDefaultCredentialsSetExplicitly flag. Through it,
' credentials switched on automatically for a local endpoint are switched off again when the
' endpoint changes to a non-local one, while a choice made through the property is left alone.
' Per-operation SendOrPostCallback fields and Completed events, matched by operation name, are the
' asynchronous plumbing, and AuthenticationValue carries an Authentication object set by callers.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceOlimpo

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceSoap", [Namespace]:="http://www.docservice.example")>  _
    Partial Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Backing store for AuthenticationValue. It stays Nothing until a caller assigns it,
        ''' because the constructor never sets it.
        ''' </summary>
        Private authenticationValueField As Authentication

        ''' <summary>
        ''' Each of these SendOrPostCallback fields belongs to the operation in its name. They start
        ''' as Nothing, since no code shown here assigns them.
        ''' </summary>
        Private GetMittDestListOperationCompleted As System.Threading.SendOrPostCallback

        Private DownloadFileSuAmbienteLavoroTempOperationCompleted As System.Threading.SendOrPostCallback

        Private DownloadFileSuAmbienteLetturaTempOperationCompleted As System.Threading.SendOrPostCallback

        Private UploadFileSuAmbienteProtettoOperationCompleted As System.Threading.SendOrPostCallback

        Private GetDocFileListOperationCompleted As System.Threading.SendOrPostCallback

        Private TestaDocFileApertoOperationCompleted As System.Threading.SendOrPostCallback

        Private InsertNewDocOperationCompleted As System.Threading.SendOrPostCallback

        Private GetScanParamOperationCompleted As System.Threading.SendOrPostCallback

        Private GetFrasePDFAutomatizzatoOperationCompleted As System.Threading.SendOrPostCallback

        Private GetElencoFascDigitaliOperationCompleted As System.Threading.SendOrPostCallback

        Private EliminaFileOperationCompleted As System.Threading.SendOrPostCallback

        Private GetDettagliFileApertoOperationCompleted As System.Threading.SendOrPostCallback

        Private SetDettagliFileApertoOperationCompleted As System.Threading.SendOrPostCallback

        Private OrdinaFileOperationCompleted As System.Threading.SendOrPostCallback

        Private GetOlimpoDocumentiParamOperationCompleted As System.Threading.SendOrPostCallback

        Private GetFigliFascDigitaliOperationCompleted As System.Threading.SendOrPostCallback

        Private GetDocCollegatiFascDigitaliOperationCompleted As System.Threading.SendOrPostCallback

        Private NuovaEMailOperationCompleted As System.Threading.SendOrPostCallback

        Private ProtocollaSuEgistoOperationCompleted As System.Threading.SendOrPostCallback

        Private ArchiviaFileSuOlimpoPerConservazOperationCompleted As System.Threading.SendOrPostCallback

        Private ScriviLottoArchiviazioneOperationCompleted As System.Threading.SendOrPostCallback

        Private TestaFunzionamentoOperationCompleted As System.Threading.SendOrPostCallback

        Private CreaPdfOperationCompleted As System.Threading.SendOrPostCallback

        Private AggiornaCampiOperationCompleted As System.Threading.SendOrPostCallback

        Private ProtocollaOperationCompleted As System.Threading.SendOrPostCallback

        Private RinominaFileOlimpoOperationCompleted As System.Threading.SendOrPostCallback

        Private ImpostaStatoClientAvviatoOperationCompleted As System.Threading.SendOrPostCallback

        Private ElencoFascicoliDigitaliOperationCompleted As System.Threading.SendOrPostCallback

        Private DammiIDDocFileCollegatoADocFileOperationCompleted As System.Threading.SendOrPostCallback

        Private AggiungiDocFileEsistenteADocumentoOperationCompleted As System.Threading.SendOrPostCallback

        Private GeneraLettereDestinatariSingoliOperationCompleted As System.Threading.SendOrPostCallback

        Private ArchiviaSuOlimpoOperationCompleted As System.Threading.SendOrPostCallback

        Private GeneraPdfDestinatariSingoliOperationCompleted As System.Threading.SendOrPostCallback

        Private DuplicaDocFileEsistenteInDocumentoOperationCompleted As System.Threading.SendOrPostCallback

        Private ImpostaStatoClientAvviato_INIOperationCompleted As System.Threading.SendOrPostCallback

        Private DimmiSeEstensioneAccettataOperationCompleted As System.Threading.SendOrPostCallback

        Private AggiornaDataDocumentoOperationCompleted As System.Threading.SendOrPostCallback

        Private ElencoDocumentiCorrelatiOperationCompleted As System.Threading.SendOrPostCallback

        Private ElencoDocumentiProcessoOperationCompleted As System.Threading.SendOrPostCallback

        Private CreaPdfSenzaRecordOperationCompleted As System.Threading.SendOrPostCallback

        Private GetCampiTestoBaseListOperationCompleted As System.Threading.SendOrPostCallback

        Private Selene_ElencoSoggettiRubricaOperationCompleted As System.Threading.SendOrPostCallback

        Private ControlloFileUploadOperationCompleted As System.Threading.SendOrPostCallback

        Private GartevexConnectingOperationCompleted As System.Threading.SendOrPostCallback

        Private GartevexConnecting_1OperationCompleted As System.Threading.SendOrPostCallback

        Private GartevexConnecting_2OperationCompleted As System.Threading.SendOrPostCallback

        Private GartevexConnecting_3OperationCompleted As System.Threading.SendOrPostCallback

        Private GartevexConnecting_4OperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once credentials count as deliberately chosen, either through the
        ''' UseDefaultCredentials setter or by the constructor for a non-local endpoint. False only
        ''' while default credentials were switched on automatically for a local endpoint.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New()
            ' Assigning through Me.Url runs the shadowed setter, which tests the base URL as it
            ' stood before this assignment.
            Me.Url = My.MySettings.Default.PeldeRel_WebServiceOlimpo_WebService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which also sets the flag to True.
                Me.UseDefaultCredentials = true
                ' This must come after the previous line: it overwrites the True left by the
                ' setter so the choice counts as automatic and a later Url change can undo it.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint, nothing changes UseDefaultCredentials here. Marking
                ' the flag True stops any later Url assignment from touching credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' A plain accessor pair with no checks, so assigning Nothing simply clears the stored
        ''' object.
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
        ''' Shadows hides the base property only for references typed as WebService. Code that
        ''' assigns Url through a SoapHttpClientProtocol reference reaches the base property and
        ''' skips the credential rule below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three parts must hold: the old URL is local, the flag is False, and the new
                ' URL is not local. Example: after construction with a local endpoint, the flag is
                ' False and default credentials are on. Assigning a non-local URL then turns them
                ' off. Assigning another local URL leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Setting MyBase directly keeps the flag unchanged, so this automatic switch
                    ' is not later mistaken for an explicit choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is replaced only after the check, because the check needs the
                ' previous value.
                MyBase.Url = value
            End Set
        End Property

        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Writes straight to the base property, so the Url rule has no effect on this
                ' value.
                MyBase.UseDefaultCredentials = value
                ' Any assignment here, True or False, counts as explicit, and from then on Url
                ' changes leave credentials as set.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Public completion events named after the service operations, each typed by its own
        ''' handler delegate. They pair by name with the OperationCompleted callback fields declared
        ''' above.
        ''' </summary>
        Public Event GetMittDestListCompleted As GetMittDestListCompletedEventHandler

        Public Event DownloadFileSuAmbienteLavoroTempCompleted As DownloadFileSuAmbienteLavoroTempCompletedEventHandler

        Public Event DownloadFileSuAmbienteLetturaTempCompleted As DownloadFileSuAmbienteLetturaTempCompletedEventHandler

        Public Event UploadFileSuAmbienteProtettoCompleted As UploadFileSuAmbienteProtettoCompletedEventHandler

        Public Event GetDocFileListCompleted As GetDocFileListCompletedEventHandler

        Public Event TestaDocFileApertoCompleted As TestaDocFileApertoCompletedEventHandler

        Public Event InsertNewDocCompleted As InsertNewDocCompletedEventHandler

        Public Event GetScanParamCompleted As GetScanParamCompletedEventHandler

        Public Event GetFrasePDFAutomatizzatoCompleted As GetFrasePDFAutomatizzatoCompletedEventHandler

        Public Event GetElencoFascDigitaliCompleted As GetElencoFascDigitaliCompletedEventHandler

        Public Event EliminaFileCompleted As EliminaFileCompletedEventHandler

        Public Event GetDettagliFileApertoCompleted As GetDettagliFileApertoCompletedEventHandler

    End Class

End Namespace
