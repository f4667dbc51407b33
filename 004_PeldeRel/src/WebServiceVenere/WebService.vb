Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceVenere
    
    ''' <summary>
    ''' SOAP client for the document service. Each operation has a blocking method, two Async
    ''' overloads and a Completed event. Requests and responses are wrapped literal XML in one
    ''' namespace, so the method names, the parameter names and the SOAPAction strings in the
    ''' attributes are what the server matches on. Renaming any of them changes the message even
    ''' though the code still compiles.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceSoap", [Namespace]:="http://www.talvoro.it")>  _
    Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Backing store for the SOAP header. It is read each time a call is serialized, not when
        ''' the client is built. A value set after construction therefore applies to every later
        ''' call, Async ones included, until it is replaced.
        ''' </summary>
        Private authenticationValueField As Authentication
        
        ''' <summary>
        ''' One completion delegate per operation. Each stays Nothing until the first Async call of
        ''' its operation creates it, and is then reused for every later call. All pending calls of
        ''' one operation therefore share this handler and are told apart only by their userState.
        ''' </summary>
        Private DownloadFileSuAmbienteLavoroTempOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Like the field above, it is private and written only by its operation's full Async
        ''' overload, which fills it with AddressOf the matching completion handler. Nothing in the
        ''' class clears it again.
        ''' </summary>
        Private DownloadFileSuAmbienteLetturaTempOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UploadFileSuAmbienteProtettoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDocFileListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TestaDocFileApertoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetArgomentiListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetArgomentoTestiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOrganiListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAnniListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAttiDefinitiviListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetProposteBozzeListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RichiamaDaGioveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RichiamaDaGiove_BuonoDOrdineOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RichiamaDaGiove_LiquidazioneOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AggiornaDatePubblicazioneAttoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AggiornaDatiProtocolloODGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FirmaFile_SalvaInfoDBOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FirmaFile_RimuoviFirmaDigitaleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FirmaFile_ControllaIterDocumentoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InsertNewDocOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTipoOfficeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImpostaStatoClientAvviatoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImpostaStatoClientAvviato_INIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreaPdfOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EstraiFileFirmatoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RichiamaDaOlimpoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTestiBaseListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCampiTestoBaseListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TestFunzionamentoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RichiamaConsultazioneAttiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DammiAvvisiInEvidenzaPerOperatoreOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AggiornaCampiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DammiTestoPropBozzaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnectingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_4OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True when the caller set UseDefaultCredentials, or when the starting URL was not local.
        ''' While it is False, the Url setter may turn off the default credentials that the
        ''' constructor turned on.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint comes from application settings. For a localhost URL on port 1024 or
        ''' higher, the client sends the process's default credentials and keeps that choice
        ''' revocable. Any other URL leaves credentials alone and pins the flag, so later Url
        ''' changes never touch UseDefaultCredentials.
        ''' </summary>
        Public Sub New()
            ' Runs the base constructor first, so the protocol's own defaults exist before this
            ' class changes the URL and credentials. The assignment that follows goes through this
            ' class's Url setter rather than straight to the base property. That setter's local
            ' test therefore also runs once here, against whatever the base URL holds before
            ' anything is assigned.
            MyBase.New
            ' A Nothing setting counts as not local. A setting that is not an absolute URI makes
            ' New Uri inside IsLocalFileSystemWebService throw, so the client cannot be
            ' constructed.
            Me.Url = My.MySettings.Default.PeldeRel_WebServiceVenere_WebService
            ' The URL is classified once, right after assignment. The answer decides both the
            ' credentials and the flag; neither branch calls IsLocalFileSystemWebService again.
            ' Example: a setting naming host localhost on port 8080 takes the first branch, while
            ' the same host with no port (default 80) takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the overloaded UseDefaultCredentials setter, which always sets
                ' the flag to True. The flag is reset on the next statement, so the order matters.
                ' If the two lines were swapped, the flag would stay True and the Url setter would
                ' never turn these credentials off again.
                Me.UseDefaultCredentials = true
                ' False records that the constructor, not the caller, chose these credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Setting the flag here makes the Url setter's second test fail for the rest of
                ' this object's life. That setter then never changes UseDefaultCredentials,
                ' whatever URLs are assigned later. A Nothing or empty setting also lands here,
                ' because IsLocalFileSystemWebService answers False for it without parsing.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' The SoapHeader attributes on the operations name this property by string. Renaming it
        ''' breaks the header binding for every operation that carries it.
        ''' </summary>
        Public Property AuthenticationValue() As Authentication
            Get
                ' Returns the stored header as it is. Nothing in this class creates a default, so
                ' the value is Nothing until a caller assigns one.
                Return Me.authenticationValueField
            End Get
            Set
                ' Takes effect from the next call that is serialized, blocking or Async. Calls
                ' already under way are not re-sent.
                Me.authenticationValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hides the base Url so that moving away from localhost can undo credentials the
        ''' constructor enabled. It is declared Overloads, not Overrides. Code that holds the client
        ''' as SoapHttpClientProtocol or WebClientProtocol reaches the base property and skips this
        ''' logic.
        ''' </summary>
        Public Overloads Property Url() As String
            Get
                ' Reads straight from the base. Only assignment behaves differently from the base
                ' property.
                Return MyBase.Url
            End Get
            Set
                ' All three tests must pass: the current URL is local, the constructor rather than
                ' the caller set the credentials, and the new URL is not local. Example: built
                ' against localhost on port 8080, then pointed at a remote host, default
                ' credentials are switched off. If the caller had set UseDefaultCredentials, the
                ' setting is left as it is. The new value is parsed only when the first two tests
                ' pass.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so the explicit flag stays False. Going through
                    ' Me.UseDefaultCredentials would record the change as the caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The test above must read the old URL from MyBase.Url, so this assignment has to
                ' come last.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment from outside, even of the current value, pins the choice so the Url
        ''' setter stops changing it. As with Url, this logic runs only through a reference typed as
        ''' this class.
        ''' </summary>
        Public Overloads Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Writes the base value first, so the getter above reflects the caller's choice at
                ' once.
                MyBase.UseDefaultCredentials = value
                ' Set for True and for False alike. Example: a caller who sets False and later
                ' moves the client from a localhost URL to a remote one keeps False. The Url
                ' setter's second test now fails, so it changes nothing.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' InvokeAsync posts completion through the SynchronizationContext that was current when
        ''' the Async method was called. A call started on a Windows Forms UI thread therefore
        ''' raises its event on that thread. Every event args object is built from the finished
        ''' call's Results, Error, Cancelled and UserState.
        ''' </summary>
        Public Event DownloadFileSuAmbienteLavoroTempCompleted As DownloadFileSuAmbienteLavoroTempCompletedEventHandler
        
        Public Event DownloadFileSuAmbienteLetturaTempCompleted As DownloadFileSuAmbienteLetturaTempCompletedEventHandler
        
        Public Event UploadFileSuAmbienteProtettoCompleted As UploadFileSuAmbienteProtettoCompletedEventHandler
        
        Public Event GetDocFileListCompleted As GetDocFileListCompletedEventHandler
        
        Public Event TestaDocFileApertoCompleted As TestaDocFileApertoCompletedEventHandler
        
        Public Event GetArgomentiListCompleted As GetArgomentiListCompletedEventHandler
        
        Public Event GetArgomentoTestiCompleted As GetArgomentoTestiCompletedEventHandler
        
        Public Event GetOrganiListCompleted As GetOrganiListCompletedEventHandler
        
        Public Event GetAnniListCompleted As GetAnniListCompletedEventHandler
        
        Public Event GetAttiDefinitiviListCompleted As GetAttiDefinitiviListCompletedEventHandler
        
        Public Event GetProposteBozzeListCompleted As GetProposteBozzeListCompletedEventHandler
        
        Public Event RichiamaDaGioveCompleted As RichiamaDaGioveCompletedEventHandler
        
        Public Event RichiamaDaGiove_BuonoDOrdineCompleted As RichiamaDaGiove_BuonoDOrdineCompletedEventHandler
        
        Public Event RichiamaDaGiove_LiquidazioneCompleted As RichiamaDaGiove_LiquidazioneCompletedEventHandler
        
        Public Event AggiornaDatePubblicazioneAttoCompleted As AggiornaDatePubblicazioneAttoCompletedEventHandler
        
        Public Event AggiornaDatiProtocolloODGCompleted As AggiornaDatiProtocolloODGCompletedEventHandler
        
        Public Event FirmaFile_SalvaInfoDBCompleted As FirmaFile_SalvaInfoDBCompletedEventHandler
        
        Public Event FirmaFile_RimuoviFirmaDigitaleCompleted As FirmaFile_RimuoviFirmaDigitaleCompletedEventHandler
        
        Public Event FirmaFile_ControllaIterDocumentoCompleted As FirmaFile_ControllaIterDocumentoCompletedEventHandler
        
        Public Event InsertNewDocCompleted As InsertNewDocCompletedEventHandler
        
        Public Event GetTipoOfficeCompleted As GetTipoOfficeCompletedEventHandler
        
        Public Event ImpostaStatoClientAvviatoCompleted As ImpostaStatoClientAvviatoCompletedEventHandler
        
        Public Event ImpostaStatoClientAvviato_INICompleted As ImpostaStatoClientAvviato_INICompletedEventHandler
        
        Public Event CreaPdfCompleted As CreaPdfCompletedEventHandler
        
        Public Event EstraiFileFirmatoCompleted As EstraiFileFirmatoCompletedEventHandler
        
        Public Event RichiamaDaOlimpoCompleted As RichiamaDaOlimpoCompletedEventHandler
        
        Public Event GetTestiBaseListCompleted As GetTestiBaseListCompletedEventHandler
        
        Public Event GetCampiTestoBaseListCompleted As GetCampiTestoBaseListCompletedEventHandler
        
        Public Event TestFunzionamentoCompleted As TestFunzionamentoCompletedEventHandler
        
        Public Event RichiamaConsultazioneAttiCompleted As RichiamaConsultazioneAttiCompletedEventHandler
        
        Public Event DammiAvvisiInEvidenzaPerOperatoreCompleted As DammiAvvisiInEvidenzaPerOperatoreCompletedEventHandler
        
        Public Event AggiornaCampiCompleted As AggiornaCampiCompletedEventHandler
        
        Public Event DammiTestoPropBozzaCompleted As DammiTestoPropBozzaCompletedEventHandler
        
        Public Event GartevexConnectingCompleted As GartevexConnectingCompletedEventHandler
        
        Public Event GartevexConnecting_1Completed As GartevexConnecting_1CompletedEventHandler
        
        Public Event GartevexConnecting_2Completed As GartevexConnecting_2CompletedEventHandler
        
        Public Event GartevexConnecting_3Completed As GartevexConnecting_3CompletedEventHandler
        
        Public Event GartevexConnecting_4Completed As GartevexConnecting_4CompletedEventHandler
        
        ''' <summary>
        ''' Blocking download of one file, named by both server path and pIDDocFile. The whole file
        ''' arrives as one base64 element and is decoded into memory. A fault raised by the service
        ''' surfaces as a SoapException, and a transport failure as a WebException.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/DownloadFileSuAmbienteLavoroTemp", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFileSuAmbienteLavoroTemp( _
                    ByVal pSessionID As String,  _
                    ByVal pPathFileServer As String,  _
                    ByVal pIDDocFile As Long,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Invoke binds this array by position to the parameters of the method with this name.
            ' The order must match the signature exactly; moving a value in only one place sends
            ' it under another parameter's element name.
            Dim results() As Object = Me.Invoke("DownloadFileSuAmbienteLavoroTemp", New Object() {pSessionID, pPathFileServer, pIDDocFile, pCodEnteInLinea, pCodAmbienteInLinea})
            ' results(0) holds the return element. An absent or nil element comes back as Nothing,
            ' so callers check for it before reading Length.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. Calls started this way carry no token to tell them apart in
        ''' the Completed handler.
        ''' </summary>
        Public Overloads Sub DownloadFileSuAmbienteLavoroTempAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pPathFileServer As String,  _
                    ByVal pIDDocFile As Long,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String)
            ' Forwards every argument unchanged in the same order as the full overload.
            Me.DownloadFileSuAmbienteLavoroTempAsync(pSessionID, pPathFileServer, pIDDocFile, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub DownloadFileSuAmbienteLavoroTempAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pPathFileServer As String,  _
                    ByVal pIDDocFile As Long,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal userState As Object)
            ' The delegate is created on first use and cached in its field. The check is not
            ' synchronized, so two first calls on different threads may each build one; both point
            ' at the same method.
            If (Me.DownloadFileSuAmbienteLavoroTempOperationCompleted Is Nothing) Then
                ' AddressOf binds to this instance. The cached delegate therefore routes every
                ' completion of this operation back to the same client object that started the
                ' call.
                Me.DownloadFileSuAmbienteLavoroTempOperationCompleted = AddressOf Me.OnDownloadFileSuAmbienteLavoroTempOperationCompleted
            End If
            ' Returns at once. The downloaded bytes reach only handlers of
            ' DownloadFileSuAmbienteLavoroTempCompleted; with none attached they are dropped.
            Me.InvokeAsync("DownloadFileSuAmbienteLavoroTemp", New Object() {pSessionID, pPathFileServer, pIDDocFile, pCodEnteInLinea, pCodAmbienteInLinea}, Me.DownloadFileSuAmbienteLavoroTempOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class hands over an InvokeCompletedEventArgs as Object, so the cast below
        ''' matches what InvokeAsync supplies.
        ''' </summary>
        Private Sub OnDownloadFileSuAmbienteLavoroTempOperationCompleted(ByVal arg As Object)
            ' DownloadFileSuAmbienteLavoroTempCompletedEvent is the hidden field VB creates behind
            ' the event. Testing it skips building event args when nobody listens.
            If (Not (Me.DownloadFileSuAmbienteLavoroTempCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are forwarded unchanged, so a handler can tell a
                ' failed or cancelled call from a finished one before using the result.
                RaiseEvent DownloadFileSuAmbienteLavoroTempCompleted(Me, New DownloadFileSuAmbienteLavoroTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same as DownloadFileSuAmbienteLavoroTemp but without pIDDocFile: the file is named by
        ''' server path alone. The four values must go in this order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/DownloadFileSuAmbienteLetturaTemp", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFileSuAmbienteLetturaTemp( _
                    ByVal pSessionID As String,  _
                    ByVal pPathFileServer As String,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Four values in signature order. Compared with DownloadFileSuAmbienteLavoroTemp,
            ' pIDDocFile is absent, so pCodEnteInLinea moves up to third place. An argument list
            ' copied from the other download would not line up with these parameters.
            Dim results() As Object = Me.Invoke("DownloadFileSuAmbienteLetturaTemp", New Object() {pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea})
            ' Same cast as the other download: a Byte() decoded from the base64 element, or
            ' Nothing when no element came back. A value of any other type in results(0) would
            ' make CType throw InvalidCastException.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Short form. It forwards to the five-argument overload with Nothing as userState and does
        ''' nothing else.
        ''' </summary>
        Public Overloads Sub DownloadFileSuAmbienteLetturaTempAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pPathFileServer As String,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String)
            Me.DownloadFileSuAmbienteLetturaTempAsync(pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds its own argument array. It must stay in the same order as
        ''' DownloadFileSuAmbienteLetturaTemp, because both resolve to the same operation by name.
        ''' </summary>
        Public Overloads Sub DownloadFileSuAmbienteLetturaTempAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pPathFileServer As String,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal userState As Object)
            ' The completion delegate is built only on the first Async call of this operation. The
            ' field keeps it for every later call on this client.
            If (Me.DownloadFileSuAmbienteLetturaTempOperationCompleted Is Nothing) Then
                Me.DownloadFileSuAmbienteLetturaTempOperationCompleted = AddressOf Me.OnDownloadFileSuAmbienteLetturaTempOperationCompleted
            End If
            ' Returns before the reply arrives. The bytes reach the caller only through
            ' DownloadFileSuAmbienteLetturaTempCompleted, so a caller who needs them must attach a
            ' handler before starting the call.
            Me.InvokeAsync("DownloadFileSuAmbienteLetturaTemp", New Object() {pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea}, Me.DownloadFileSuAmbienteLetturaTempOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called through the cached delegate once the base class has finished the call, on the
        ''' context captured when the call began. The argument is the base class's completion
        ''' record, cast on the next line.
        ''' </summary>
        Private Sub OnDownloadFileSuAmbienteLetturaTempOperationCompleted(ByVal arg As Object)
            If (Not (Me.DownloadFileSuAmbienteLetturaTempCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four values are copied out of the base class's InvokeCompletedEventArgs
                ' unchanged. The downloaded bytes stay inside Results until a handler reads them,
                ' and on failure Error is set instead.
                RaiseEvent DownloadFileSuAmbienteLetturaTempCompleted(Me, New DownloadFileSuAmbienteLetturaTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the whole file in one request as base64, which makes the body about a third larger
        ''' than the file. Example: a 3,000,000-byte file becomes 4,000,000 characters before XML
        ''' overhead. pDimensioneFile and pSHA travel beside the bytes; this client neither computes
        ''' them nor compares them with FileBinario.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/UploadFileSuAmbienteProtetto", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFileSuAmbienteProtetto( _
                    ByVal pSessionID As String,  _
                    ByVal pPathFileServer As String,  _
                    ByVal pIDDocFile As Long,  _
                    ByVal pDimensioneFile As Double,  _
                    ByVal pSHA As String,  _
                    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal pIDAus As Long,  _
                    ByVal pTipoTesto As String) As String
            ' Ten values in signature order, with FileBinario sixth, between pSHA and
            ' pCodEnteInLinea. pDimensioneFile is a Double and holds whole byte counts exactly up
            ' to 9,007,199,254,740,992.
            Dim results() As Object = Me.Invoke("UploadFileSuAmbienteProtetto", New Object() {pSessionID, pPathFileServer, pIDDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto})
            ' The reply is passed back as a raw string and is not interpreted here.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Ten-argument short form. It appends Nothing as userState and otherwise only forwards, so
        ''' two uploads started this way cannot be told apart in the Completed handler.
        ''' </summary>
        Public Overloads Sub UploadFileSuAmbienteProtettoAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pPathFileServer As String,  _
                    ByVal pIDDocFile As Long,  _
                    ByVal pDimensioneFile As Double,  _
                    ByVal pSHA As String,  _
                    ByVal FileBinario() As Byte,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal pIDAus As Long,  _
                    ByVal pTipoTesto As String)
            Me.UploadFileSuAmbienteProtettoAsync(pSessionID, pPathFileServer, pIDDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Async overloads lack the XmlElement base64 attribute on FileBinario. InvokeAsync
        ''' looks the operation up by name and serializes according to the blocking method's
        ''' signature, so that method and its attributes must stay in place for the Async form to
        ''' work.
        ''' </summary>
        Public Overloads Sub UploadFileSuAmbienteProtettoAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pPathFileServer As String,  _
                    ByVal pIDDocFile As Long,  _
                    ByVal pDimensioneFile As Double,  _
                    ByVal pSHA As String,  _
                    ByVal FileBinario() As Byte,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal pIDAus As Long,  _
                    ByVal pTipoTesto As String,  _
                    ByVal userState As Object)
            ' First Async upload on this client creates the delegate; later uploads reuse it. All
            ' pending uploads therefore report through the one handler,
            ' OnUploadFileSuAmbienteProtettoOperationCompleted.
            If (Me.UploadFileSuAmbienteProtettoOperationCompleted Is Nothing) Then
                Me.UploadFileSuAmbienteProtettoOperationCompleted = AddressOf Me.OnUploadFileSuAmbienteProtettoOperationCompleted
            End If
            ' Must list the same ten values in the same order as UploadFileSuAmbienteProtetto.
            Me.InvokeAsync("UploadFileSuAmbienteProtetto", New Object() {pSessionID, pPathFileServer, pIDDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto}, Me.UploadFileSuAmbienteProtettoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked by the base class when an Async upload ends, whether it succeeded, failed or was
        ''' cancelled. The three cases reach the event alike, marked by Error and Cancelled.
        ''' </summary>
        Private Sub OnUploadFileSuAmbienteProtettoOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadFileSuAmbienteProtettoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String reply ends up in Results. How to read it, and whether it reports
                ' success, is left to the event handler.
                RaiseEvent UploadFileSuAmbienteProtettoCompleted(Me, New UploadFileSuAmbienteProtettoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Lists the files of the document pIDVenereDoc, one string per entry. Callers handle both
        ''' Nothing and a zero-length array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/GetDocFileList", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocFileList( _
                    ByVal pSessionID As String,  _
                    ByVal pIDVenereDoc As Long,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String) As String()
            ' Session first, then the Long pIDVenereDoc, then the two codes. The operation name
            ' string must match a method of this class that carries the SOAP attributes, because
            ' Invoke looks the operation up by that name.
            Dim results() As Object = Me.Invoke("GetDocFileList", New Object() {pSessionID, pIDVenereDoc, pCodEnteInLinea, pCodAmbienteInLinea})
            ' CType succeeds for a String array or Nothing. The strings come back in the order the
            ' reply lists them; this method neither sorts nor filters them.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Short form with no userState. It forwards the four values unchanged.
        ''' </summary>
        Public Overloads Sub GetDocFileListAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pIDVenereDoc As Long,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String)
            Me.GetDocFileListAsync(pSessionID, pIDVenereDoc, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full form. Callers who start several file-list requests at once pass distinct userState
        ''' values here so that the Completed handler can match each reply to its request.
        ''' </summary>
        Public Overloads Sub GetDocFileListAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pIDVenereDoc As Long,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal userState As Object)
            If (Me.GetDocFileListOperationCompleted Is Nothing) Then
                Me.GetDocFileListOperationCompleted = AddressOf Me.OnGetDocFileListOperationCompleted
            End If
            ' Uses the same four-value order as GetDocFileList. The list arrives only through
            ' GetDocFileListCompleted.
            Me.InvokeAsync("GetDocFileList", New Object() {pSessionID, pIDVenereDoc, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetDocFileListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once per finished Async request of this operation. If no handler is attached when
        ''' the call finishes, the result is discarded.
        ''' </summary>
        Private Sub OnGetDocFileListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDocFileListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries the String array, or Nothing if the reply had none. Error is set
                ' when the call failed.
                RaiseEvent GetDocFileListCompleted(Me, New GetDocFileListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Checks one file by pIDDocFile. The answer is a String, not a Boolean, so any yes/no
        ''' reading of it is left to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/TestaDocFileAperto", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TestaDocFileAperto( _
                    ByVal pSessionID As String,  _
                    ByVal pIDDocFile As Long,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String) As String
            ' Four values: session, the Long pIDDocFile, then the codes. pIDDocFile has the same
            ' Long type as in the download and upload calls, so one file identifier can be passed
            ' to all of them.
            Dim results() As Object = Me.Invoke("TestaDocFileAperto", New Object() {pSessionID, pIDDocFile, pCodEnteInLinea, pCodAmbienteInLinea})
            ' The raw String is returned. The result is Nothing only if the reply carried no
            ' value.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TestaDocFileApertoAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pIDDocFile As Long,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String)
            ' Forwards with Nothing as userState.
            Me.TestaDocFileApertoAsync(pSessionID, pIDDocFile, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub TestaDocFileApertoAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pIDDocFile As Long,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal userState As Object)
            ' Lazily creates the completion delegate, as the other Async methods do.
            If (Me.TestaDocFileApertoOperationCompleted Is Nothing) Then
                Me.TestaDocFileApertoOperationCompleted = AddressOf Me.OnTestaDocFileApertoOperationCompleted
            End If
            ' Starts the check and returns at once. The answer comes back through
            ' TestaDocFileApertoCompleted.
            Me.InvokeAsync("TestaDocFileAperto", New Object() {pSessionID, pIDDocFile, pCodEnteInLinea, pCodAmbienteInLinea}, Me.TestaDocFileApertoOperationCompleted, userState)
        End Sub
        
        Private Sub OnTestaDocFileApertoOperationCompleted(ByVal arg As Object)
            If (Not (Me.TestaDocFileApertoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String answer is wrapped with the call's Error, Cancelled and UserState
                ' values, unchanged.
                RaiseEvent TestaDocFileApertoCompleted(Me, New TestaDocFileApertoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetArgomentiList and GetOrganiList take exactly the same four parameters. Calling one in
        ''' place of the other compiles and sends without complaint.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/GetArgomentiList", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetArgomentiList( _
                    ByVal pSessionID As String,  _
                    ByVal pAncheDisattivi As Boolean,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String) As String()
            ' pAncheDisattivi is the second value and travels as an XML boolean. Its meaning is
            ' decided by the server.
            Dim results() As Object = Me.Invoke("GetArgomentiList", New Object() {pSessionID, pAncheDisattivi, pCodEnteInLinea, pCodAmbienteInLinea})
            ' Returns the String array from the reply. Nothing means the reply had no array
            ' element.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetArgomentiListAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pAncheDisattivi As Boolean,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String)
            ' Forwards the four values and a Nothing userState.
            Me.GetArgomentiListAsync(pSessionID, pAncheDisattivi, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub GetArgomentiListAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pAncheDisattivi As Boolean,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal userState As Object)
            ' Delegate created on first use only.
            If (Me.GetArgomentiListOperationCompleted Is Nothing) Then
                Me.GetArgomentiListOperationCompleted = AddressOf Me.OnGetArgomentiListOperationCompleted
            End If
            ' Four values in the same order as the blocking call. A mistake in only one of the two
            ' places would make the blocking and the Async forms send different messages.
            Me.InvokeAsync("GetArgomentiList", New Object() {pSessionID, pAncheDisattivi, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetArgomentiListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetArgomentiListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetArgomentiListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps Results, Error, Cancelled and UserState for GetArgomentiListCompleted.
                RaiseEvent GetArgomentiListCompleted(Me, New GetArgomentiListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' pIDArgomento and pArgomento are both sent on every call; this client does not choose
        ''' between them. Unlike the list calls, the result is one String, not an array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/GetArgomentoTesti", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetArgomentoTesti( _
                    ByVal pSessionID As String,  _
                    ByVal pIDArgomento As Long,  _
                    ByVal pArgomento As String,  _
                    ByVal pSoloGlossario As Boolean,  _
                    ByVal pTipoAtto As String,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String) As String
            ' pSoloGlossario and pTipoAtto sit between the two identifiers and the environment
            ' codes; all seven values go in this order.
            Dim results() As Object = Me.Invoke("GetArgomentoTesti", New Object() {pSessionID, pIDArgomento, pArgomento, pSoloGlossario, pTipoAtto, pCodEnteInLinea, pCodAmbienteInLinea})
            ' One String comes back, not an array. It holds whatever text the service returned for
            ' the requested topic.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Seven-argument short form. It adds Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetArgomentoTestiAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pIDArgomento As Long,  _
                    ByVal pArgomento As String,  _
                    ByVal pSoloGlossario As Boolean,  _
                    ByVal pTipoAtto As String,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String)
            ' The seven values keep their order; only userState is appended.
            Me.GetArgomentoTestiAsync(pSessionID, pIDArgomento, pArgomento, pSoloGlossario, pTipoAtto, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub GetArgomentoTestiAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pIDArgomento As Long,  _
                    ByVal pArgomento As String,  _
                    ByVal pSoloGlossario As Boolean,  _
                    ByVal pTipoAtto As String,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal userState As Object)
            ' Builds the delegate once per client for this operation.
            If (Me.GetArgomentoTestiOperationCompleted Is Nothing) Then
                Me.GetArgomentoTestiOperationCompleted = AddressOf Me.OnGetArgomentoTestiOperationCompleted
            End If
            ' Must list the same seven values in the same order as GetArgomentoTesti, because both
            ' resolve to one operation by name.
            Me.InvokeAsync("GetArgomentoTesti", New Object() {pSessionID, pIDArgomento, pArgomento, pSoloGlossario, pTipoAtto, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetArgomentoTestiOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an Async GetArgomentoTesti call ends.
        ''' </summary>
        Private Sub OnGetArgomentoTestiOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetArgomentoTestiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String result stays inside Results; Error tells whether it is valid.
                RaiseEvent GetArgomentoTestiCompleted(Me, New GetArgomentoTestiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as GetArgomentiList; only the SOAPAction and the element name set the two
        ''' apart.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/GetOrganiList", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrganiList( _
                    ByVal pSessionID As String,  _
                    ByVal pAncheDisattivi As Boolean,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String) As String()
            ' The argument array is identical to GetArgomentiList's apart from the operation name
            ' string. That string picks the SOAPAction and the wrapper element, so editing it to
            ' another operation's name would retarget the call without any compile error.
            Dim results() As Object = Me.Invoke("GetOrganiList", New Object() {pSessionID, pAncheDisattivi, pCodEnteInLinea, pCodAmbienteInLinea})
            ' Returns the String array unchanged. Nothing when the reply had no list.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Short form; userState is Nothing.
        ''' </summary>
        Public Overloads Sub GetOrganiListAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pAncheDisattivi As Boolean,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String)
            Me.GetOrganiListAsync(pSessionID, pAncheDisattivi, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub GetOrganiListAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pAncheDisattivi As Boolean,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal userState As Object)
            ' Delegate cached on the first Async call.
            If (Me.GetOrganiListOperationCompleted Is Nothing) Then
                Me.GetOrganiListOperationCompleted = AddressOf Me.OnGetOrganiListOperationCompleted
            End If
            ' Same four values as the blocking call, in the same order.
            Me.InvokeAsync("GetOrganiList", New Object() {pSessionID, pAncheDisattivi, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetOrganiListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrganiListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOrganiListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the String array for GetOrganiListCompleted handlers.
                RaiseEvent GetOrganiListCompleted(Me, New GetOrganiListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Elements of the result are strings; any numeric parsing is the caller's.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/GetAnniList", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAnniList( _
                    ByVal pSessionID As String,  _
                    ByVal pTipoAtto As String,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String) As String()
            ' pTipoAtto is a String in second place. The list depends on it, the session and the
            ' two codes, and on nothing else sent here.
            Dim results() As Object = Me.Invoke("GetAnniList", New Object() {pSessionID, pTipoAtto, pCodEnteInLinea, pCodAmbienteInLinea})
            ' Returns the strings as they arrived. Callers that need numbers parse each element
            ' themselves.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetAnniListAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pTipoAtto As String,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String)
            ' Forwards with Nothing as userState.
            Me.GetAnniListAsync(pSessionID, pTipoAtto, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub GetAnniListAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pTipoAtto As String,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal userState As Object)
            ' First Async call creates and caches the delegate.
            If (Me.GetAnniListOperationCompleted Is Nothing) Then
                Me.GetAnniListOperationCompleted = AddressOf Me.OnGetAnniListOperationCompleted
            End If
            ' Four values in blocking order. The list arrives through GetAnniListCompleted.
            Me.InvokeAsync("GetAnniList", New Object() {pSessionID, pTipoAtto, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetAnniListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAnniListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAnniListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the finished call's values for GetAnniListCompleted.
                RaiseEvent GetAnniListCompleted(Me, New GetAnniListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' All 26 arguments are sent on every call. Long, Integer, Double and Boolean have no empty
        ''' value, so a filter the caller leaves out still goes out as some value such as 0 or
        ''' False. How the service treats those values is decided on the server. The date bounds are
        ''' plain strings whose format is not checked here. pImportoRifContab is a binary Double,
        ''' not a Decimal.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/GetAttiDefinitiviList", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAttiDefinitiviList( _
                    ByVal pSessionID As String,  _
                    ByVal pTipoAtto As String,  _
                    ByVal pAnnoAtto As Integer,  _
                    ByVal pNumeroAtto As Long,  _
                    ByVal pNumeroServizioAtto As Long,  _
                    ByVal pDaDataAtto As String,  _
                    ByVal pADataAtto As String,  _
                    ByVal pIDOrgano As Long,  _
                    ByVal pCorrispondenzaOrgano As String,  _
                    ByVal pOggetto As String,  _
                    ByVal pCercaOggettoIntero As Boolean,  _
                    ByVal pCercaInNote As Boolean,  _
                    ByVal pIDUfficio As Long,  _
                    ByVal pIDArgomento As Long,  _
                    ByVal pDescrizioneRifContab As String,  _
                    ByVal pCodMeccanograficoRifContab As String,  _
                    ByVal pNumImpegnoRifContab As Long,  _
                    ByVal pImportoRifContab As Double,  _
                    ByVal pSoloEsecutivi As Boolean,  _
                    ByVal pSoloNonEsecutivi As Boolean,  _
                    ByVal pSoloPubblicati As Boolean,  _
                    ByVal pSoloNonPubblicati As Boolean,  _
                    ByVal pSqlOggettoRiservato As Boolean,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal pCodOrgano As String) As String()
            ' Order is the contract: pIDOrgano is eighth but pCodOrgano is last, after the two
            ' environment codes.
            Dim results() As Object = Me.Invoke("GetAttiDefinitiviList", New Object() {pSessionID, pTipoAtto, pAnnoAtto, pNumeroAtto, pNumeroServizioAtto, pDaDataAtto, pADataAtto, pIDOrgano, pCorrispondenzaOrgano, pOggetto, pCercaOggettoIntero, pCercaInNote, pIDUfficio, pIDArgomento, pDescrizioneRifContab, pCodMeccanograficoRifContab, pNumImpegnoRifContab, pImportoRifContab, pSoloEsecutivi, pSoloNonEsecutivi, pSoloPubblicati, pSoloNonPubblicati, pSqlOggettoRiservato, pCodEnteInLinea, pCodAmbienteInLinea, pCodOrgano})
            ' String array result. Nothing if the reply had none; a zero-length array if it listed
            ' no entries.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Short form of the 26-argument search. It appends Nothing as userState and forwards every
        ''' filter unchanged.
        ''' </summary>
        Public Overloads Sub GetAttiDefinitiviListAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pTipoAtto As String,  _
                    ByVal pAnnoAtto As Integer,  _
                    ByVal pNumeroAtto As Long,  _
                    ByVal pNumeroServizioAtto As Long,  _
                    ByVal pDaDataAtto As String,  _
                    ByVal pADataAtto As String,  _
                    ByVal pIDOrgano As Long,  _
                    ByVal pCorrispondenzaOrgano As String,  _
                    ByVal pOggetto As String,  _
                    ByVal pCercaOggettoIntero As Boolean,  _
                    ByVal pCercaInNote As Boolean,  _
                    ByVal pIDUfficio As Long,  _
                    ByVal pIDArgomento As Long,  _
                    ByVal pDescrizioneRifContab As String,  _
                    ByVal pCodMeccanograficoRifContab As String,  _
                    ByVal pNumImpegnoRifContab As Long,  _
                    ByVal pImportoRifContab As Double,  _
                    ByVal pSoloEsecutivi As Boolean,  _
                    ByVal pSoloNonEsecutivi As Boolean,  _
                    ByVal pSoloPubblicati As Boolean,  _
                    ByVal pSoloNonPubblicati As Boolean,  _
                    ByVal pSqlOggettoRiservato As Boolean,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal pCodOrgano As String)
            ' A long positional call: swapping two neighbours of the same type, such as
            ' pSoloPubblicati and pSoloNonPubblicati, still compiles and sends the values under
            ' each other's names.
            Me.GetAttiDefinitiviListAsync(pSessionID, pTipoAtto, pAnnoAtto, pNumeroAtto, pNumeroServizioAtto, pDaDataAtto, pADataAtto, pIDOrgano, pCorrispondenzaOrgano, pOggetto, pCercaOggettoIntero, pCercaInNote, pIDUfficio, pIDArgomento, pDescrizioneRifContab, pCodMeccanograficoRifContab, pNumImpegnoRifContab, pImportoRifContab, pSoloEsecutivi, pSoloNonEsecutivi, pSoloPubblicati, pSoloNonPubblicati, pSqlOggettoRiservato, pCodEnteInLinea, pCodAmbienteInLinea, pCodOrgano, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full form. The 26 filters are followed by userState in 27th place.
        ''' </summary>
        Public Overloads Sub GetAttiDefinitiviListAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pTipoAtto As String,  _
                    ByVal pAnnoAtto As Integer,  _
                    ByVal pNumeroAtto As Long,  _
                    ByVal pNumeroServizioAtto As Long,  _
                    ByVal pDaDataAtto As String,  _
                    ByVal pADataAtto As String,  _
                    ByVal pIDOrgano As Long,  _
                    ByVal pCorrispondenzaOrgano As String,  _
                    ByVal pOggetto As String,  _
                    ByVal pCercaOggettoIntero As Boolean,  _
                    ByVal pCercaInNote As Boolean,  _
                    ByVal pIDUfficio As Long,  _
                    ByVal pIDArgomento As Long,  _
                    ByVal pDescrizioneRifContab As String,  _
                    ByVal pCodMeccanograficoRifContab As String,  _
                    ByVal pNumImpegnoRifContab As Long,  _
                    ByVal pImportoRifContab As Double,  _
                    ByVal pSoloEsecutivi As Boolean,  _
                    ByVal pSoloNonEsecutivi As Boolean,  _
                    ByVal pSoloPubblicati As Boolean,  _
                    ByVal pSoloNonPubblicati As Boolean,  _
                    ByVal pSqlOggettoRiservato As Boolean,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal pCodOrgano As String,  _
                    ByVal userState As Object)
            ' Completion delegate created once for this operation.
            If (Me.GetAttiDefinitiviListOperationCompleted Is Nothing) Then
                Me.GetAttiDefinitiviListOperationCompleted = AddressOf Me.OnGetAttiDefinitiviListOperationCompleted
            End If
            ' Must list all 26 values in exactly the order of GetAttiDefinitiviList, with
            ' pCodOrgano last. Both methods resolve to the same operation by name, and the
            ' blocking method's signature decides the element names.
            Me.InvokeAsync("GetAttiDefinitiviList", New Object() {pSessionID, pTipoAtto, pAnnoAtto, pNumeroAtto, pNumeroServizioAtto, pDaDataAtto, pADataAtto, pIDOrgano, pCorrispondenzaOrgano, pOggetto, pCercaOggettoIntero, pCercaInNote, pIDUfficio, pIDArgomento, pDescrizioneRifContab, pCodMeccanograficoRifContab, pNumImpegnoRifContab, pImportoRifContab, pSoloEsecutivi, pSoloNonEsecutivi, pSoloPubblicati, pSoloNonPubblicati, pSqlOggettoRiservato, pCodEnteInLinea, pCodAmbienteInLinea, pCodOrgano}, Me.GetAttiDefinitiviListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once per finished Async search.
        ''' </summary>
        Private Sub OnGetAttiDefinitiviListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAttiDefinitiviListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result list stays inside Results until a GetAttiDefinitiviListCompleted
                ' handler reads it.
                RaiseEvent GetAttiDefinitiviListCompleted(Me, New GetAttiDefinitiviListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Close to GetAttiDefinitiviList but not the same. It has no pNumeroServizioAtto, no
        ''' pCorrispondenzaOrgano and none of the four pSolo flags. It adds pAncheSospese and
        ''' pAncheDefinitive after pNumeroProp, and pRiportaSoloDetermine and pRiportaSoloAltriAtti
        ''' after pSqlOggettoRiservato. That gives 24 arguments, so a call copied from the other
        ''' method would misalign.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/GetProposteBozzeList", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProposteBozzeList( _
                    ByVal pSessionID As String,  _
                    ByVal pTipoPropBozza As String,  _
                    ByVal pAnnoProp As Integer,  _
                    ByVal pNumeroProp As Long,  _
                    ByVal pAncheSospese As Boolean,  _
                    ByVal pAncheDefinitive As Boolean,  _
                    ByVal pDaDataProp As String,  _
                    ByVal pADataProp As String,  _
                    ByVal pIDOrgano As Long,  _
                    ByVal pOggetto As String,  _
                    ByVal pCercaOggettoIntero As Boolean,  _
                    ByVal pCercaInNote As Boolean,  _
                    ByVal pIDUfficio As Long,  _
                    ByVal pIDArgomento As Long,  _
                    ByVal pDescrizioneRifContab As String,  _
                    ByVal pCodMeccanograficoRifContab As String,  _
                    ByVal pNumImpegnoRifContab As Long,  _
                    ByVal pImportoRifContab As Double,  _
                    ByVal pSqlOggettoRiservato As Boolean,  _
                    ByVal pRiportaSoloDetermine As Boolean,  _
                    ByVal pRiportaSoloAltriAtti As Boolean,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal pCodOrgano As String) As String()
            ' pCodOrgano again comes last, after the environment codes.
            Dim results() As Object = Me.Invoke("GetProposteBozzeList", New Object() {pSessionID, pTipoPropBozza, pAnnoProp, pNumeroProp, pAncheSospese, pAncheDefinitive, pDaDataProp, pADataProp, pIDOrgano, pOggetto, pCercaOggettoIntero, pCercaInNote, pIDUfficio, pIDArgomento, pDescrizioneRifContab, pCodMeccanograficoRifContab, pNumImpegnoRifContab, pImportoRifContab, pSqlOggettoRiservato, pRiportaSoloDetermine, pRiportaSoloAltriAtti, pCodEnteInLinea, pCodAmbienteInLinea, pCodOrgano})
            ' String array result. The caller handles Nothing as well as an empty array.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Short form of the 24-argument search, with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetProposteBozzeListAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pTipoPropBozza As String,  _
                    ByVal pAnnoProp As Integer,  _
                    ByVal pNumeroProp As Long,  _
                    ByVal pAncheSospese As Boolean,  _
                    ByVal pAncheDefinitive As Boolean,  _
                    ByVal pDaDataProp As String,  _
                    ByVal pADataProp As String,  _
                    ByVal pIDOrgano As Long,  _
                    ByVal pOggetto As String,  _
                    ByVal pCercaOggettoIntero As Boolean,  _
                    ByVal pCercaInNote As Boolean,  _
                    ByVal pIDUfficio As Long,  _
                    ByVal pIDArgomento As Long,  _
                    ByVal pDescrizioneRifContab As String,  _
                    ByVal pCodMeccanograficoRifContab As String,  _
                    ByVal pNumImpegnoRifContab As Long,  _
                    ByVal pImportoRifContab As Double,  _
                    ByVal pSqlOggettoRiservato As Boolean,  _
                    ByVal pRiportaSoloDetermine As Boolean,  _
                    ByVal pRiportaSoloAltriAtti As Boolean,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal pCodOrgano As String)
            ' Forwards all 24 values unchanged and appends Nothing.
            Me.GetProposteBozzeListAsync(pSessionID, pTipoPropBozza, pAnnoProp, pNumeroProp, pAncheSospese, pAncheDefinitive, pDaDataProp, pADataProp, pIDOrgano, pOggetto, pCercaOggettoIntero, pCercaInNote, pIDUfficio, pIDArgomento, pDescrizioneRifContab, pCodMeccanograficoRifContab, pNumImpegnoRifContab, pImportoRifContab, pSqlOggettoRiservato, pRiportaSoloDetermine, pRiportaSoloAltriAtti, pCodEnteInLinea, pCodAmbienteInLinea, pCodOrgano, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full form. userState follows pCodOrgano as the 25th argument.
        ''' </summary>
        Public Overloads Sub GetProposteBozzeListAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pTipoPropBozza As String,  _
                    ByVal pAnnoProp As Integer,  _
                    ByVal pNumeroProp As Long,  _
                    ByVal pAncheSospese As Boolean,  _
                    ByVal pAncheDefinitive As Boolean,  _
                    ByVal pDaDataProp As String,  _
                    ByVal pADataProp As String,  _
                    ByVal pIDOrgano As Long,  _
                    ByVal pOggetto As String,  _
                    ByVal pCercaOggettoIntero As Boolean,  _
                    ByVal pCercaInNote As Boolean,  _
                    ByVal pIDUfficio As Long,  _
                    ByVal pIDArgomento As Long,  _
                    ByVal pDescrizioneRifContab As String,  _
                    ByVal pCodMeccanograficoRifContab As String,  _
                    ByVal pNumImpegnoRifContab As Long,  _
                    ByVal pImportoRifContab As Double,  _
                    ByVal pSqlOggettoRiservato As Boolean,  _
                    ByVal pRiportaSoloDetermine As Boolean,  _
                    ByVal pRiportaSoloAltriAtti As Boolean,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal pCodOrgano As String,  _
                    ByVal userState As Object)
            ' Delegate cached on the first Async call of this operation.
            If (Me.GetProposteBozzeListOperationCompleted Is Nothing) Then
                Me.GetProposteBozzeListOperationCompleted = AddressOf Me.OnGetProposteBozzeListOperationCompleted
            End If
            ' Must match GetProposteBozzeList value for value. pAncheSospese and pAncheDefinitive
            ' sit fifth and sixth, and pRiportaSoloDetermine and pRiportaSoloAltriAtti follow
            ' pSqlOggettoRiservato.
            Me.InvokeAsync("GetProposteBozzeList", New Object() {pSessionID, pTipoPropBozza, pAnnoProp, pNumeroProp, pAncheSospese, pAncheDefinitive, pDaDataProp, pADataProp, pIDOrgano, pOggetto, pCercaOggettoIntero, pCercaInNote, pIDUfficio, pIDArgomento, pDescrizioneRifContab, pCodMeccanograficoRifContab, pNumImpegnoRifContab, pImportoRifContab, pSqlOggettoRiservato, pRiportaSoloDetermine, pRiportaSoloAltriAtti, pCodEnteInLinea, pCodAmbienteInLinea, pCodOrgano}, Me.GetProposteBozzeListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProposteBozzeListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProposteBozzeListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetProposteBozzeListCompleted with the finished call's four values.
                RaiseEvent GetProposteBozzeListCompleted(Me, New GetProposteBozzeListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The session here is a Long, pIDSessioneVenere, while the document calls take a String
        ''' pSessionID; the two cannot be swapped. The entity code parameter is pCodEnteVenere, not
        ''' pCodEnteInLinea. pFileIni and pParametriLancioGiove are passed through as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/RichiamaDaGiove", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RichiamaDaGiove( _
                    ByVal pIDSessioneVenere As Long,  _
                    ByVal pFileIni As String,  _
                    ByVal pParametriLancioGiove As String,  _
                    ByVal pCodEnteVenere As String,  _
                    ByVal pCodAmbienteInLinea As String) As String
            ' Five values: the Long session, pFileIni, pParametriLancioGiove, pCodEnteVenere,
            ' pCodAmbienteInLinea. Every value but the first is a String, so swapping two of them
            ' compiles and sends them under each other's names.
            Dim results() As Object = Me.Invoke("RichiamaDaGiove", New Object() {pIDSessioneVenere, pFileIni, pParametriLancioGiove, pCodEnteVenere, pCodAmbienteInLinea})
            ' The reply is returned as raw text.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form; adds Nothing as userState.
        ''' </summary>
        Public Overloads Sub RichiamaDaGioveAsync( _
                    ByVal pIDSessioneVenere As Long,  _
                    ByVal pFileIni As String,  _
                    ByVal pParametriLancioGiove As String,  _
                    ByVal pCodEnteVenere As String,  _
                    ByVal pCodAmbienteInLinea As String)
            ' Forwards the five values unchanged.
            Me.RichiamaDaGioveAsync(pIDSessioneVenere, pFileIni, pParametriLancioGiove, pCodEnteVenere, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub RichiamaDaGioveAsync( _
                    ByVal pIDSessioneVenere As Long,  _
                    ByVal pFileIni As String,  _
                    ByVal pParametriLancioGiove As String,  _
                    ByVal pCodEnteVenere As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal userState As Object)
            ' Delegate created on first use.
            If (Me.RichiamaDaGioveOperationCompleted Is Nothing) Then
                Me.RichiamaDaGioveOperationCompleted = AddressOf Me.OnRichiamaDaGioveOperationCompleted
            End If
            ' Same five values and order as RichiamaDaGiove.
            Me.InvokeAsync("RichiamaDaGiove", New Object() {pIDSessioneVenere, pFileIni, pParametriLancioGiove, pCodEnteVenere, pCodAmbienteInLinea}, Me.RichiamaDaGioveOperationCompleted, userState)
        End Sub
        
        Private Sub OnRichiamaDaGioveOperationCompleted(ByVal arg As Object)
            If (Not (Me.RichiamaDaGioveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the String reply for RichiamaDaGioveCompleted handlers.
                RaiseEvent RichiamaDaGioveCompleted(Me, New RichiamaDaGioveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RichiamaDaGiove_BuonoDOrdine and RichiamaDaGiove_Liquidazione have identical signatures;
        ''' only the SOAPAction and element name differ. Calling the wrong one compiles and sends.
        ''' pFileBinario goes fourth, as base64.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/RichiamaDaGiove_BuonoDOrdine", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RichiamaDaGiove_BuonoDOrdine( _
                    ByVal pIDSessioneVenere As Long,  _
                    ByVal pFileIni As String,  _
                    ByVal pParametriLancioGiove As String,  _
                    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pFileBinario() As Byte,  _
                    ByVal pCodEnteVenere As String,  _
                    ByVal pCodAmbienteInLinea As String) As String
            ' Six values. pFileBinario sits fourth, between the launch parameters and
            ' pCodEnteVenere. The base64 attribute on the blocking method decides how the bytes
            ' are written.
            Dim results() As Object = Me.Invoke("RichiamaDaGiove_BuonoDOrdine", New Object() {pIDSessioneVenere, pFileIni, pParametriLancioGiove, pFileBinario, pCodEnteVenere, pCodAmbienteInLinea})
            ' The String reply is passed back unread.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form; Nothing becomes userState.
        ''' </summary>
        Public Overloads Sub RichiamaDaGiove_BuonoDOrdineAsync( _
                    ByVal pIDSessioneVenere As Long,  _
                    ByVal pFileIni As String,  _
                    ByVal pParametriLancioGiove As String,  _
                    ByVal pFileBinario() As Byte,  _
                    ByVal pCodEnteVenere As String,  _
                    ByVal pCodAmbienteInLinea As String)
            ' Forwards all six values unchanged.
            Me.RichiamaDaGiove_BuonoDOrdineAsync(pIDSessioneVenere, pFileIni, pParametriLancioGiove, pFileBinario, pCodEnteVenere, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub RichiamaDaGiove_BuonoDOrdineAsync( _
                    ByVal pIDSessioneVenere As Long,  _
                    ByVal pFileIni As String,  _
                    ByVal pParametriLancioGiove As String,  _
                    ByVal pFileBinario() As Byte,  _
                    ByVal pCodEnteVenere As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal userState As Object)
            ' Delegate cached for this operation on the first Async call.
            If (Me.RichiamaDaGiove_BuonoDOrdineOperationCompleted Is Nothing) Then
                Me.RichiamaDaGiove_BuonoDOrdineOperationCompleted = AddressOf Me.OnRichiamaDaGiove_BuonoDOrdineOperationCompleted
            End If
            ' Must keep the same six-value order as the blocking method.
            Me.InvokeAsync("RichiamaDaGiove_BuonoDOrdine", New Object() {pIDSessioneVenere, pFileIni, pParametriLancioGiove, pFileBinario, pCodEnteVenere, pCodAmbienteInLinea}, Me.RichiamaDaGiove_BuonoDOrdineOperationCompleted, userState)
        End Sub
        
        Private Sub OnRichiamaDaGiove_BuonoDOrdineOperationCompleted(ByVal arg As Object)
            If (Not (Me.RichiamaDaGiove_BuonoDOrdineCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the finished call's values for RichiamaDaGiove_BuonoDOrdineCompleted.
                RaiseEvent RichiamaDaGiove_BuonoDOrdineCompleted(Me, New RichiamaDaGiove_BuonoDOrdineCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same six parameters, in the same order, as RichiamaDaGiove_BuonoDOrdine.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/RichiamaDaGiove_Liquidazione", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RichiamaDaGiove_Liquidazione( _
                    ByVal pIDSessioneVenere As Long,  _
                    ByVal pFileIni As String,  _
                    ByVal pParametriLancioGiove As String,  _
                    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pFileBinario() As Byte,  _
                    ByVal pCodEnteVenere As String,  _
                    ByVal pCodAmbienteInLinea As String) As String
            ' The argument array is identical in order to RichiamaDaGiove_BuonoDOrdine; only the
            ' operation name differs. That name decides the SOAPAction, so it must stay exactly as
            ' the method is called.
            Dim results() As Object = Me.Invoke("RichiamaDaGiove_Liquidazione", New Object() {pIDSessioneVenere, pFileIni, pParametriLancioGiove, pFileBinario, pCodEnteVenere, pCodAmbienteInLinea})
            ' Raw String reply, not interpreted here.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form with Nothing as userState.
        ''' </summary>
        Public Overloads Sub RichiamaDaGiove_LiquidazioneAsync( _
                    ByVal pIDSessioneVenere As Long,  _
                    ByVal pFileIni As String,  _
                    ByVal pParametriLancioGiove As String,  _
                    ByVal pFileBinario() As Byte,  _
                    ByVal pCodEnteVenere As String,  _
                    ByVal pCodAmbienteInLinea As String)
            ' Forwards the six values unchanged.
            Me.RichiamaDaGiove_LiquidazioneAsync(pIDSessioneVenere, pFileIni, pParametriLancioGiove, pFileBinario, pCodEnteVenere, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub RichiamaDaGiove_LiquidazioneAsync( _
                    ByVal pIDSessioneVenere As Long,  _
                    ByVal pFileIni As String,  _
                    ByVal pParametriLancioGiove As String,  _
                    ByVal pFileBinario() As Byte,  _
                    ByVal pCodEnteVenere As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal userState As Object)
            ' Delegate created once per client.
            If (Me.RichiamaDaGiove_LiquidazioneOperationCompleted Is Nothing) Then
                Me.RichiamaDaGiove_LiquidazioneOperationCompleted = AddressOf Me.OnRichiamaDaGiove_LiquidazioneOperationCompleted
            End If
            ' Same six values, same order as the blocking call.
            Me.InvokeAsync("RichiamaDaGiove_Liquidazione", New Object() {pIDSessioneVenere, pFileIni, pParametriLancioGiove, pFileBinario, pCodEnteVenere, pCodAmbienteInLinea}, Me.RichiamaDaGiove_LiquidazioneOperationCompleted, userState)
        End Sub
        
        Private Sub OnRichiamaDaGiove_LiquidazioneOperationCompleted(ByVal arg As Object)
            If (Not (Me.RichiamaDaGiove_LiquidazioneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises RichiamaDaGiove_LiquidazioneCompleted with Results, Error, Cancelled and
                ' UserState.
                RaiseEvent RichiamaDaGiove_LiquidazioneCompleted(Me, New RichiamaDaGiove_LiquidazioneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the Long session of the RichiamaDaGiove group plus pFileIni and the Boolean
        ''' pUltimoAtto.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/AggiornaDatePubblicazioneAtto", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AggiornaDatePubblicazioneAtto( _
                    ByVal pIDSessioneVenere As Long,  _
                    ByVal pFileIni As String,  _
                    ByVal pUltimoAtto As Boolean,  _
                    ByVal pCodEnteVenere As String,  _
                    ByVal pCodAmbienteInLinea As String) As String
            ' Five values. The Boolean pUltimoAtto sits third, between pFileIni and
            ' pCodEnteVenere.
            Dim results() As Object = Me.Invoke("AggiornaDatePubblicazioneAtto", New Object() {pIDSessioneVenere, pFileIni, pUltimoAtto, pCodEnteVenere, pCodAmbienteInLinea})
            ' The String reply is returned as is.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub AggiornaDatePubblicazioneAttoAsync( _
                    ByVal pIDSessioneVenere As Long,  _
                    ByVal pFileIni As String,  _
                    ByVal pUltimoAtto As Boolean,  _
                    ByVal pCodEnteVenere As String,  _
                    ByVal pCodAmbienteInLinea As String)
            Me.AggiornaDatePubblicazioneAttoAsync(pIDSessioneVenere, pFileIni, pUltimoAtto, pCodEnteVenere, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub AggiornaDatePubblicazioneAttoAsync( _
                    ByVal pIDSessioneVenere As Long,  _
                    ByVal pFileIni As String,  _
                    ByVal pUltimoAtto As Boolean,  _
                    ByVal pCodEnteVenere As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal userState As Object)
            ' Delegate cached on first use.
            If (Me.AggiornaDatePubblicazioneAttoOperationCompleted Is Nothing) Then
                Me.AggiornaDatePubblicazioneAttoOperationCompleted = AddressOf Me.OnAggiornaDatePubblicazioneAttoOperationCompleted
            End If
            ' Same five values in the same order as the blocking call.
            Me.InvokeAsync("AggiornaDatePubblicazioneAtto", New Object() {pIDSessioneVenere, pFileIni, pUltimoAtto, pCodEnteVenere, pCodAmbienteInLinea}, Me.AggiornaDatePubblicazioneAttoOperationCompleted, userState)
        End Sub
        
        Private Sub OnAggiornaDatePubblicazioneAttoOperationCompleted(ByVal arg As Object)
            If (Not (Me.AggiornaDatePubblicazioneAttoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the finished call's values for AggiornaDatePubblicazioneAttoCompleted.
                RaiseEvent AggiornaDatePubblicazioneAttoCompleted(Me, New AggiornaDatePubblicazioneAttoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' pIDODG and pNumProtocollo are Longs. pDataProtocollo is a string whose format this
        ''' client does not enforce.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/AggiornaDatiProtocolloODG", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AggiornaDatiProtocolloODG( _
                    ByVal pIDSessioneVenere As Long,  _
                    ByVal pIDODG As Long,  _
                    ByVal pTipoConvocazione As String,  _
                    ByVal pNumProtocollo As Long,  _
                    ByVal pDataProtocollo As String,  _
                    ByVal pCodEnteVenere As String,  _
                    ByVal pCodAmbienteInLinea As String) As String
            ' Seven values whose types run Long, Long, String, Long, String, String, String. A
            ' String put where a Long is expected is still accepted by the compiler under Option
            ' Strict Off and converted at run time. Text that is not a number then throws before
            ' anything is sent.
            Dim results() As Object = Me.Invoke("AggiornaDatiProtocolloODG", New Object() {pIDSessioneVenere, pIDODG, pTipoConvocazione, pNumProtocollo, pDataProtocollo, pCodEnteVenere, pCodAmbienteInLinea})
            ' Raw String result.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form; userState is Nothing.
        ''' </summary>
        Public Overloads Sub AggiornaDatiProtocolloODGAsync( _
                    ByVal pIDSessioneVenere As Long,  _
                    ByVal pIDODG As Long,  _
                    ByVal pTipoConvocazione As String,  _
                    ByVal pNumProtocollo As Long,  _
                    ByVal pDataProtocollo As String,  _
                    ByVal pCodEnteVenere As String,  _
                    ByVal pCodAmbienteInLinea As String)
            ' Forwards the seven values unchanged.
            Me.AggiornaDatiProtocolloODGAsync(pIDSessioneVenere, pIDODG, pTipoConvocazione, pNumProtocollo, pDataProtocollo, pCodEnteVenere, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub AggiornaDatiProtocolloODGAsync( _
                    ByVal pIDSessioneVenere As Long,  _
                    ByVal pIDODG As Long,  _
                    ByVal pTipoConvocazione As String,  _
                    ByVal pNumProtocollo As Long,  _
                    ByVal pDataProtocollo As String,  _
                    ByVal pCodEnteVenere As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal userState As Object)
            ' Delegate created on first use.
            If (Me.AggiornaDatiProtocolloODGOperationCompleted Is Nothing) Then
                Me.AggiornaDatiProtocolloODGOperationCompleted = AddressOf Me.OnAggiornaDatiProtocolloODGOperationCompleted
            End If
            ' Order must match AggiornaDatiProtocolloODG exactly.
            Me.InvokeAsync("AggiornaDatiProtocolloODG", New Object() {pIDSessioneVenere, pIDODG, pTipoConvocazione, pNumProtocollo, pDataProtocollo, pCodEnteVenere, pCodAmbienteInLinea}, Me.AggiornaDatiProtocolloODGOperationCompleted, userState)
        End Sub
        
        Private Sub OnAggiornaDatiProtocolloODGOperationCompleted(ByVal arg As Object)
            If (Not (Me.AggiornaDatiProtocolloODGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the String reply for AggiornaDatiProtocolloODGCompleted.
                RaiseEvent AggiornaDatiProtocolloODGCompleted(Me, New AggiornaDatiProtocolloODGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The session here is a String named pIDSessionLogin. pFirmatari is a single string; any
        ''' list structure inside it is agreed between caller and service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/FirmaFile_SalvaInfoDB", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FirmaFile_SalvaInfoDB( _
                    ByVal pIDSessionLogin As String,  _
                    ByVal pIDDocumento As Long,  _
                    ByVal pIDDocFile As Long,  _
                    ByVal pTipoTesto As String,  _
                    ByVal pNomeFileFirmato As String,  _
                    ByVal pFirmatari As String,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String) As String
            ' Eight values. pIDDocumento and pIDDocFile are Longs in second and third place; the
            ' four Strings that follow are easy to swap by mistake.
            Dim results() As Object = Me.Invoke("FirmaFile_SalvaInfoDB", New Object() {pIDSessionLogin, pIDDocumento, pIDDocFile, pTipoTesto, pNomeFileFirmato, pFirmatari, pCodEnteInLinea, pCodAmbienteInLinea})
            ' The String reply is returned unread.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form; Nothing is added as userState.
        ''' </summary>
        Public Overloads Sub FirmaFile_SalvaInfoDBAsync( _
                    ByVal pIDSessionLogin As String,  _
                    ByVal pIDDocumento As Long,  _
                    ByVal pIDDocFile As Long,  _
                    ByVal pTipoTesto As String,  _
                    ByVal pNomeFileFirmato As String,  _
                    ByVal pFirmatari As String,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String)
            ' Forwards the eight values unchanged.
            Me.FirmaFile_SalvaInfoDBAsync(pIDSessionLogin, pIDDocumento, pIDDocFile, pTipoTesto, pNomeFileFirmato, pFirmatari, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub FirmaFile_SalvaInfoDBAsync( _
                    ByVal pIDSessionLogin As String,  _
                    ByVal pIDDocumento As Long,  _
                    ByVal pIDDocFile As Long,  _
                    ByVal pTipoTesto As String,  _
                    ByVal pNomeFileFirmato As String,  _
                    ByVal pFirmatari As String,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal userState As Object)
            ' Delegate cached once per client.
            If (Me.FirmaFile_SalvaInfoDBOperationCompleted Is Nothing) Then
                Me.FirmaFile_SalvaInfoDBOperationCompleted = AddressOf Me.OnFirmaFile_SalvaInfoDBOperationCompleted
            End If
            ' Same eight values in the same order as the blocking call.
            Me.InvokeAsync("FirmaFile_SalvaInfoDB", New Object() {pIDSessionLogin, pIDDocumento, pIDDocFile, pTipoTesto, pNomeFileFirmato, pFirmatari, pCodEnteInLinea, pCodAmbienteInLinea}, Me.FirmaFile_SalvaInfoDBOperationCompleted, userState)
        End Sub
        
        Private Sub OnFirmaFile_SalvaInfoDBOperationCompleted(ByVal arg As Object)
            If (Not (Me.FirmaFile_SalvaInfoDBCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises FirmaFile_SalvaInfoDBCompleted with the finished call's values.
                RaiseEvent FirmaFile_SalvaInfoDBCompleted(Me, New FirmaFile_SalvaInfoDBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as FirmaFile_SalvaInfoDB without the file name and signers, plus pIDRifDoc
        ''' right after pIDDocFile.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/FirmaFile_RimuoviFirmaDigitale", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FirmaFile_RimuoviFirmaDigitale( _
                    ByVal pIDSessionLogin As String,  _
                    ByVal pIDDocumento As Long,  _
                    ByVal pIDDocFile As Long,  _
                    ByVal pIDRifDoc As Long,  _
                    ByVal pTipoTesto As String,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String) As String
            ' Seven values. pIDRifDoc is the third Long in a row, after pIDDocumento and
            ' pIDDocFile, so the three identifiers can be swapped without any compile error.
            Dim results() As Object = Me.Invoke("FirmaFile_RimuoviFirmaDigitale", New Object() {pIDSessionLogin, pIDDocumento, pIDDocFile, pIDRifDoc, pTipoTesto, pCodEnteInLinea, pCodAmbienteInLinea})
            ' Raw String reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form with Nothing as userState.
        ''' </summary>
        Public Overloads Sub FirmaFile_RimuoviFirmaDigitaleAsync( _
                    ByVal pIDSessionLogin As String,  _
                    ByVal pIDDocumento As Long,  _
                    ByVal pIDDocFile As Long,  _
                    ByVal pIDRifDoc As Long,  _
                    ByVal pTipoTesto As String,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String)
            ' Forwards the seven values unchanged.
            Me.FirmaFile_RimuoviFirmaDigitaleAsync(pIDSessionLogin, pIDDocumento, pIDDocFile, pIDRifDoc, pTipoTesto, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub FirmaFile_RimuoviFirmaDigitaleAsync( _
                    ByVal pIDSessionLogin As String,  _
                    ByVal pIDDocumento As Long,  _
                    ByVal pIDDocFile As Long,  _
                    ByVal pIDRifDoc As Long,  _
                    ByVal pTipoTesto As String,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal userState As Object)
            ' Delegate created on first use.
            If (Me.FirmaFile_RimuoviFirmaDigitaleOperationCompleted Is Nothing) Then
                Me.FirmaFile_RimuoviFirmaDigitaleOperationCompleted = AddressOf Me.OnFirmaFile_RimuoviFirmaDigitaleOperationCompleted
            End If
            ' Same seven-value order as FirmaFile_RimuoviFirmaDigitale.
            Me.InvokeAsync("FirmaFile_RimuoviFirmaDigitale", New Object() {pIDSessionLogin, pIDDocumento, pIDDocFile, pIDRifDoc, pTipoTesto, pCodEnteInLinea, pCodAmbienteInLinea}, Me.FirmaFile_RimuoviFirmaDigitaleOperationCompleted, userState)
        End Sub
        
        Private Sub OnFirmaFile_RimuoviFirmaDigitaleOperationCompleted(ByVal arg As Object)
            If (Not (Me.FirmaFile_RimuoviFirmaDigitaleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the finished call's values for FirmaFile_RimuoviFirmaDigitaleCompleted.
                RaiseEvent FirmaFile_RimuoviFirmaDigitaleCompleted(Me, New FirmaFile_RimuoviFirmaDigitaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Identifies the document by pIDDocumento, pIDDocFile and pTipoTesto. The result is a
        ''' String left to the caller to read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/FirmaFile_ControllaIterDocumento", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FirmaFile_ControllaIterDocumento( _
                    ByVal pIDSessionLogin As String,  _
                    ByVal pIDDocumento As Long,  _
                    ByVal pIDDocFile As Long,  _
                    ByVal pTipoTesto As String,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String) As String
            ' Six values: String session, two Longs, pTipoTesto, then the two codes.
            Dim results() As Object = Me.Invoke("FirmaFile_ControllaIterDocumento", New Object() {pIDSessionLogin, pIDDocumento, pIDDocFile, pTipoTesto, pCodEnteInLinea, pCodAmbienteInLinea})
            ' The String result is returned unread.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form; userState is Nothing.
        ''' </summary>
        Public Overloads Sub FirmaFile_ControllaIterDocumentoAsync( _
                    ByVal pIDSessionLogin As String,  _
                    ByVal pIDDocumento As Long,  _
                    ByVal pIDDocFile As Long,  _
                    ByVal pTipoTesto As String,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String)
            ' Forwards the six values unchanged.
            Me.FirmaFile_ControllaIterDocumentoAsync(pIDSessionLogin, pIDDocumento, pIDDocFile, pTipoTesto, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub FirmaFile_ControllaIterDocumentoAsync( _
                    ByVal pIDSessionLogin As String,  _
                    ByVal pIDDocumento As Long,  _
                    ByVal pIDDocFile As Long,  _
                    ByVal pTipoTesto As String,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal userState As Object)
            ' Delegate cached on first use.
            If (Me.FirmaFile_ControllaIterDocumentoOperationCompleted Is Nothing) Then
                Me.FirmaFile_ControllaIterDocumentoOperationCompleted = AddressOf Me.OnFirmaFile_ControllaIterDocumentoOperationCompleted
            End If
            ' Same six values in the same order as the blocking call.
            Me.InvokeAsync("FirmaFile_ControllaIterDocumento", New Object() {pIDSessionLogin, pIDDocumento, pIDDocFile, pTipoTesto, pCodEnteInLinea, pCodAmbienteInLinea}, Me.FirmaFile_ControllaIterDocumentoOperationCompleted, userState)
        End Sub
        
        Private Sub OnFirmaFile_ControllaIterDocumentoOperationCompleted(ByVal arg As Object)
            If (Not (Me.FirmaFile_ControllaIterDocumentoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises FirmaFile_ControllaIterDocumentoCompleted.
                RaiseEvent FirmaFile_ControllaIterDocumentoCompleted(Me, New FirmaFile_ControllaIterDocumentoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The two Longs pIDAus1 and pIDAus2 come after the environment code. Most other operations
        ''' end with the codes, so the order here differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/InsertNewDoc", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InsertNewDoc( _
                    ByVal pSessionID As String,  _
                    ByVal pIDAtto As Long,  _
                    ByVal pNomeFileOriginale As String,  _
                    ByVal pTipoTesto As String,  _
                    ByVal pIDRif As Long,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal pIDAus1 As Long,  _
                    ByVal pIDAus2 As Long) As String
            ' Nine values. pIDAtto and pIDRif are Longs in second and fifth place, and pIDAus1 and
            ' pIDAus2 close the list after the two codes.
            Dim results() As Object = Me.Invoke("InsertNewDoc", New Object() {pSessionID, pIDAtto, pNomeFileOriginale, pTipoTesto, pIDRif, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus1, pIDAus2})
            ' The String reply is returned unread; whatever identifier it may hold is for the
            ' caller to parse.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Nine-argument short form; appends Nothing as userState.
        ''' </summary>
        Public Overloads Sub InsertNewDocAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pIDAtto As Long,  _
                    ByVal pNomeFileOriginale As String,  _
                    ByVal pTipoTesto As String,  _
                    ByVal pIDRif As Long,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal pIDAus1 As Long,  _
                    ByVal pIDAus2 As Long)
            ' Forwards all nine values unchanged.
            Me.InsertNewDocAsync(pSessionID, pIDAtto, pNomeFileOriginale, pTipoTesto, pIDRif, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus1, pIDAus2, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full form with userState tenth.
        ''' </summary>
        Public Overloads Sub InsertNewDocAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pIDAtto As Long,  _
                    ByVal pNomeFileOriginale As String,  _
                    ByVal pTipoTesto As String,  _
                    ByVal pIDRif As Long,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal pIDAus1 As Long,  _
                    ByVal pIDAus2 As Long,  _
                    ByVal userState As Object)
            ' Delegate created once for this operation.
            If (Me.InsertNewDocOperationCompleted Is Nothing) Then
                Me.InsertNewDocOperationCompleted = AddressOf Me.OnInsertNewDocOperationCompleted
            End If
            ' Same nine values and order as InsertNewDoc.
            Me.InvokeAsync("InsertNewDoc", New Object() {pSessionID, pIDAtto, pNomeFileOriginale, pTipoTesto, pIDRif, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus1, pIDAus2}, Me.InsertNewDocOperationCompleted, userState)
        End Sub
        
        Private Sub OnInsertNewDocOperationCompleted(ByVal arg As Object)
            If (Not (Me.InsertNewDocCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the finished call's values for InsertNewDocCompleted.
                RaiseEvent InsertNewDocCompleted(Me, New InsertNewDocCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only the session and the two environment codes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/GetTipoOffice", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTipoOffice(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String
            ' Three values: session, then the two codes.
            Dim results() As Object = Me.Invoke("GetTipoOffice", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea})
            ' Returns the String reply as is.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetTipoOfficeAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.GetTipoOfficeAsync(pSessionID, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full form; userState is the fourth argument.
        ''' </summary>
        Public Overloads Sub GetTipoOfficeAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' Delegate cached on first use.
            If (Me.GetTipoOfficeOperationCompleted Is Nothing) Then
                Me.GetTipoOfficeOperationCompleted = AddressOf Me.OnGetTipoOfficeOperationCompleted
            End If
            ' Same three values in the same order.
            Me.InvokeAsync("GetTipoOffice", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetTipoOfficeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTipoOfficeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTipoOfficeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetTipoOfficeCompleted with the finished call's values.
                RaiseEvent GetTipoOfficeCompleted(Me, New GetTipoOfficeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation without the SoapHeader attribute. AuthenticationValue is never sent
        ''' with it, even when set.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/ImpostaStatoClientAvviato", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaStatoClientAvviato() As String
            ' New Object(-1) {} is a zero-length array (upper bound -1, Length 0), matching an
            ' operation with no parameters.
            Dim results() As Object = Me.Invoke("ImpostaStatoClientAvviato", New Object(-1) {})
            ' The String reply is returned unread.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes no arguments and passes Nothing on. A call with one argument picks the other
        ''' overload, which takes that argument as userState.
        ''' </summary>
        Public Overloads Sub ImpostaStatoClientAvviatoAsync()
            Me.ImpostaStatoClientAvviatoAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Full form. Its only parameter is userState.
        ''' </summary>
        Public Overloads Sub ImpostaStatoClientAvviatoAsync(ByVal userState As Object)
            ' Delegate created on first use.
            If (Me.ImpostaStatoClientAvviatoOperationCompleted Is Nothing) Then
                Me.ImpostaStatoClientAvviatoOperationCompleted = AddressOf Me.OnImpostaStatoClientAvviatoOperationCompleted
            End If
            ' Uses the same empty argument array as the blocking call.
            Me.InvokeAsync("ImpostaStatoClientAvviato", New Object(-1) {}, Me.ImpostaStatoClientAvviatoOperationCompleted, userState)
        End Sub
        
        Private Sub OnImpostaStatoClientAvviatoOperationCompleted(ByVal arg As Object)
            If (Not (Me.ImpostaStatoClientAvviatoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the finished call's values for ImpostaStatoClientAvviatoCompleted.
                RaiseEvent ImpostaStatoClientAvviatoCompleted(Me, New ImpostaStatoClientAvviatoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike ImpostaStatoClientAvviato, this form carries the header. It takes a String
        ''' session with pCodEnteVenere.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/ImpostaStatoClientAvviato_INI", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaStatoClientAvviato_INI( _
                    ByVal pSessionID As String,  _
                    ByVal pCodEnteVenere As String,  _
                    ByVal pCodAmbienteInLinea As String) As String
            ' Three values: the String session, pCodEnteVenere and pCodAmbienteInLinea. Unlike the
            ' parameterless form, this call carries the header.
            Dim results() As Object = Me.Invoke("ImpostaStatoClientAvviato_INI", New Object() {pSessionID, pCodEnteVenere, pCodAmbienteInLinea})
            ' Raw String reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form; userState is Nothing.
        ''' </summary>
        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pCodEnteVenere As String,  _
                    ByVal pCodAmbienteInLinea As String)
            ' Forwards the three values unchanged.
            Me.ImpostaStatoClientAvviato_INIAsync(pSessionID, pCodEnteVenere, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pCodEnteVenere As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal userState As Object)
            ' Delegate cached once per client.
            If (Me.ImpostaStatoClientAvviato_INIOperationCompleted Is Nothing) Then
                Me.ImpostaStatoClientAvviato_INIOperationCompleted = AddressOf Me.OnImpostaStatoClientAvviato_INIOperationCompleted
            End If
            ' Same three values as the blocking call.
            Me.InvokeAsync("ImpostaStatoClientAvviato_INI", New Object() {pSessionID, pCodEnteVenere, pCodAmbienteInLinea}, Me.ImpostaStatoClientAvviato_INIOperationCompleted, userState)
        End Sub
        
        Private Sub OnImpostaStatoClientAvviato_INIOperationCompleted(ByVal arg As Object)
            If (Not (Me.ImpostaStatoClientAvviato_INICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises ImpostaStatoClientAvviato_INICompleted.
                RaiseEvent ImpostaStatoClientAvviato_INICompleted(Me, New ImpostaStatoClientAvviato_INICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CreaPdf and EstraiFileFirmato take the same six parameters. Here the codes are named
        ''' pCodEnte and pCodAmbiente instead of the ...InLinea names used elsewhere. Wrapped
        ''' element names follow parameter names, so these names must stay as they are.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/CreaPdf", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreaPdf( _
                    ByVal pSessionID As String,  _
                    ByVal pIDAtto As Long,  _
                    ByVal pIDAus As Long,  _
                    ByVal pCodEnte As String,  _
                    ByVal pCodAmbiente As String,  _
                    ByVal pTipoTesto As String) As String
            ' Six values. The two Longs pIDAtto and pIDAus come second and third, then pCodEnte
            ' and pCodAmbiente, and pTipoTesto last.
            Dim results() As Object = Me.Invoke("CreaPdf", New Object() {pSessionID, pIDAtto, pIDAus, pCodEnte, pCodAmbiente, pTipoTesto})
            ' The String reply is returned unread.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CreaPdfAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pIDAtto As Long,  _
                    ByVal pIDAus As Long,  _
                    ByVal pCodEnte As String,  _
                    ByVal pCodAmbiente As String,  _
                    ByVal pTipoTesto As String)
            ' Forwards the six values unchanged.
            Me.CreaPdfAsync(pSessionID, pIDAtto, pIDAus, pCodEnte, pCodAmbiente, pTipoTesto, Nothing)
        End Sub
        
        Public Overloads Sub CreaPdfAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pIDAtto As Long,  _
                    ByVal pIDAus As Long,  _
                    ByVal pCodEnte As String,  _
                    ByVal pCodAmbiente As String,  _
                    ByVal pTipoTesto As String,  _
                    ByVal userState As Object)
            ' Delegate created on first use.
            If (Me.CreaPdfOperationCompleted Is Nothing) Then
                Me.CreaPdfOperationCompleted = AddressOf Me.OnCreaPdfOperationCompleted
            End If
            ' Same six values in the same order as CreaPdf.
            Me.InvokeAsync("CreaPdf", New Object() {pSessionID, pIDAtto, pIDAus, pCodEnte, pCodAmbiente, pTipoTesto}, Me.CreaPdfOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreaPdfOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreaPdfCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises CreaPdfCompleted with the finished call's values.
                RaiseEvent CreaPdfCompleted(Me, New CreaPdfCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters and order as CreaPdf; only the operation name differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/EstraiFileFirmato", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EstraiFileFirmato( _
                    ByVal pSessionID As String,  _
                    ByVal pIDAtto As Long,  _
                    ByVal pIDAus As Long,  _
                    ByVal pCodEnte As String,  _
                    ByVal pCodAmbiente As String,  _
                    ByVal pTipoTesto As String) As String
            ' The argument array matches CreaPdf's; only the name string, which selects the
            ' operation, differs.
            Dim results() As Object = Me.Invoke("EstraiFileFirmato", New Object() {pSessionID, pIDAtto, pIDAus, pCodEnte, pCodAmbiente, pTipoTesto})
            ' Raw String reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form; userState is Nothing.
        ''' </summary>
        Public Overloads Sub EstraiFileFirmatoAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pIDAtto As Long,  _
                    ByVal pIDAus As Long,  _
                    ByVal pCodEnte As String,  _
                    ByVal pCodAmbiente As String,  _
                    ByVal pTipoTesto As String)
            ' Forwards the six values unchanged.
            Me.EstraiFileFirmatoAsync(pSessionID, pIDAtto, pIDAus, pCodEnte, pCodAmbiente, pTipoTesto, Nothing)
        End Sub
        
        Public Overloads Sub EstraiFileFirmatoAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pIDAtto As Long,  _
                    ByVal pIDAus As Long,  _
                    ByVal pCodEnte As String,  _
                    ByVal pCodAmbiente As String,  _
                    ByVal pTipoTesto As String,  _
                    ByVal userState As Object)
            ' Delegate cached once per client.
            If (Me.EstraiFileFirmatoOperationCompleted Is Nothing) Then
                Me.EstraiFileFirmatoOperationCompleted = AddressOf Me.OnEstraiFileFirmatoOperationCompleted
            End If
            ' Same six values in the same order as EstraiFileFirmato.
            Me.InvokeAsync("EstraiFileFirmato", New Object() {pSessionID, pIDAtto, pIDAus, pCodEnte, pCodAmbiente, pTipoTesto}, Me.EstraiFileFirmatoOperationCompleted, userState)
        End Sub
        
        Private Sub OnEstraiFileFirmatoOperationCompleted(ByVal arg As Object)
            If (Not (Me.EstraiFileFirmatoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises EstraiFileFirmatoCompleted.
                RaiseEvent EstraiFileFirmatoCompleted(Me, New EstraiFileFirmatoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' pFileXML is a byte array, not a string. The caller turns the XML text into bytes and so
        ''' picks the encoding. It is sent as base64.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/RichiamaDaOlimpo", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RichiamaDaOlimpo( _
                    ByVal pIDSessioneVenere As Long,  _
                    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pFileXML() As Byte,  _
                    ByVal pCodEnteVenere As String,  _
                    ByVal pCodAmbienteInLinea As String) As String
            ' Four values. The byte array sits second, after the Long session.
            Dim results() As Object = Me.Invoke("RichiamaDaOlimpo", New Object() {pIDSessioneVenere, pFileXML, pCodEnteVenere, pCodAmbienteInLinea})
            ' The String reply is returned unread.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form with Nothing as userState.
        ''' </summary>
        Public Overloads Sub RichiamaDaOlimpoAsync( _
                    ByVal pIDSessioneVenere As Long,  _
                    ByVal pFileXML() As Byte,  _
                    ByVal pCodEnteVenere As String,  _
                    ByVal pCodAmbienteInLinea As String)
            ' Forwards the four values unchanged.
            Me.RichiamaDaOlimpoAsync(pIDSessioneVenere, pFileXML, pCodEnteVenere, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub RichiamaDaOlimpoAsync( _
                    ByVal pIDSessioneVenere As Long,  _
                    ByVal pFileXML() As Byte,  _
                    ByVal pCodEnteVenere As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal userState As Object)
            ' Delegate created on first use.
            If (Me.RichiamaDaOlimpoOperationCompleted Is Nothing) Then
                Me.RichiamaDaOlimpoOperationCompleted = AddressOf Me.OnRichiamaDaOlimpoOperationCompleted
            End If
            ' Same four values and order as RichiamaDaOlimpo.
            Me.InvokeAsync("RichiamaDaOlimpo", New Object() {pIDSessioneVenere, pFileXML, pCodEnteVenere, pCodAmbienteInLinea}, Me.RichiamaDaOlimpoOperationCompleted, userState)
        End Sub
        
        Private Sub OnRichiamaDaOlimpoOperationCompleted(ByVal arg As Object)
            If (Not (Me.RichiamaDaOlimpoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the finished call's values for RichiamaDaOlimpoCompleted.
                RaiseEvent RichiamaDaOlimpoCompleted(Me, New RichiamaDaOlimpoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' No filter beyond session and environment; the whole list comes back in one reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/GetTestiBaseList", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTestiBaseList(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            ' Three values: session and the two codes.
            Dim results() As Object = Me.Invoke("GetTestiBaseList", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea})
            ' String array, or Nothing when the reply had none.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Short form; userState is Nothing.
        ''' </summary>
        Public Overloads Sub GetTestiBaseListAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.GetTestiBaseListAsync(pSessionID, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full form; userState fourth.
        ''' </summary>
        Public Overloads Sub GetTestiBaseListAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' Delegate cached on first use.
            If (Me.GetTestiBaseListOperationCompleted Is Nothing) Then
                Me.GetTestiBaseListOperationCompleted = AddressOf Me.OnGetTestiBaseListOperationCompleted
            End If
            ' Same three values as the blocking call.
            Me.InvokeAsync("GetTestiBaseList", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetTestiBaseListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTestiBaseListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTestiBaseListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetTestiBaseListCompleted with the list inside Results.
                RaiseEvent GetTestiBaseListCompleted(Me, New GetTestiBaseListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' pTipoTesto is an Integer here, but a String in the file, signing, PDF and field
        ''' operations. A value cannot be passed from one to the other without conversion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/GetCampiTestoBaseList", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCampiTestoBaseList(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            ' Seven values. The Integer pTipoTesto comes third and the Long pIDAtto fourth, then
            ' pVediTuttiCampi and the codes.
            Dim results() As Object = Me.Invoke("GetCampiTestoBaseList", New Object() {pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnteInLinea, pCodAmbienteInLinea})
            ' Returns the String array as received.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Short form; appends Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetCampiTestoBaseListAsync(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.GetCampiTestoBaseListAsync(pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full form; userState is the eighth argument.
        ''' </summary>
        Public Overloads Sub GetCampiTestoBaseListAsync(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' Delegate created on first use.
            If (Me.GetCampiTestoBaseListOperationCompleted Is Nothing) Then
                Me.GetCampiTestoBaseListOperationCompleted = AddressOf Me.OnGetCampiTestoBaseListOperationCompleted
            End If
            ' Same seven values in the same order as GetCampiTestoBaseList.
            Me.InvokeAsync("GetCampiTestoBaseList", New Object() {pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetCampiTestoBaseListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCampiTestoBaseListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCampiTestoBaseListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetCampiTestoBaseListCompleted.
                RaiseEvent GetCampiTestoBaseListCompleted(Me, New GetCampiTestoBaseListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only pCodEnte and no session, but still sends the AuthenticationValue header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/TestFunzionamento", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TestFunzionamento(ByVal pCodEnte As String) As String
            ' A one-element array holding only pCodEnte.
            Dim results() As Object = Me.Invoke("TestFunzionamento", New Object() {pCodEnte})
            ' Returns the String reply as is.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form; userState is Nothing.
        ''' </summary>
        Public Overloads Sub TestFunzionamentoAsync(ByVal pCodEnte As String)
            Me.TestFunzionamentoAsync(pCodEnte, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full form with userState second.
        ''' </summary>
        Public Overloads Sub TestFunzionamentoAsync(ByVal pCodEnte As String, ByVal userState As Object)
            ' Delegate cached on first use.
            If (Me.TestFunzionamentoOperationCompleted Is Nothing) Then
                Me.TestFunzionamentoOperationCompleted = AddressOf Me.OnTestFunzionamentoOperationCompleted
            End If
            ' Sends the same single value as the blocking call.
            Me.InvokeAsync("TestFunzionamento", New Object() {pCodEnte}, Me.TestFunzionamentoOperationCompleted, userState)
        End Sub
        
        Private Sub OnTestFunzionamentoOperationCompleted(ByVal arg As Object)
            If (Not (Me.TestFunzionamentoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises TestFunzionamentoCompleted with the finished call's values.
                RaiseEvent TestFunzionamentoCompleted(Me, New TestFunzionamentoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The session is a String pIDSessioneProcedura and the operator a Long. The password
        ''' travels as an ordinary body element next to pFileIni and pComando, separate from the
        ''' AuthenticationValue header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/RichiamaConsultazioneAtti", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RichiamaConsultazioneAtti( _
                    ByVal pIDSessioneProcedura As String,  _
                    ByVal pIDOperatoreVenere As Long,  _
                    ByVal pPasswordVenere As String,  _
                    ByVal pFileIni As String,  _
                    ByVal pComando As String,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String) As String
            ' Seven values: the String session, the Long operator, the password, pFileIni,
            ' pComando, then the two codes.
            Dim results() As Object = Me.Invoke("RichiamaConsultazioneAtti", New Object() {pIDSessioneProcedura, pIDOperatoreVenere, pPasswordVenere, pFileIni, pComando, pCodEnteInLinea, pCodAmbienteInLinea})
            ' The String reply is returned unread.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form; Nothing is added as userState.
        ''' </summary>
        Public Overloads Sub RichiamaConsultazioneAttiAsync( _
                    ByVal pIDSessioneProcedura As String,  _
                    ByVal pIDOperatoreVenere As Long,  _
                    ByVal pPasswordVenere As String,  _
                    ByVal pFileIni As String,  _
                    ByVal pComando As String,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String)
            ' Forwards the seven values unchanged.
            Me.RichiamaConsultazioneAttiAsync(pIDSessioneProcedura, pIDOperatoreVenere, pPasswordVenere, pFileIni, pComando, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub RichiamaConsultazioneAttiAsync( _
                    ByVal pIDSessioneProcedura As String,  _
                    ByVal pIDOperatoreVenere As Long,  _
                    ByVal pPasswordVenere As String,  _
                    ByVal pFileIni As String,  _
                    ByVal pComando As String,  _
                    ByVal pCodEnteInLinea As String,  _
                    ByVal pCodAmbienteInLinea As String,  _
                    ByVal userState As Object)
            ' Delegate created on first use.
            If (Me.RichiamaConsultazioneAttiOperationCompleted Is Nothing) Then
                Me.RichiamaConsultazioneAttiOperationCompleted = AddressOf Me.OnRichiamaConsultazioneAttiOperationCompleted
            End If
            ' Same seven values in the same order as RichiamaConsultazioneAtti.
            Me.InvokeAsync("RichiamaConsultazioneAtti", New Object() {pIDSessioneProcedura, pIDOperatoreVenere, pPasswordVenere, pFileIni, pComando, pCodEnteInLinea, pCodAmbienteInLinea}, Me.RichiamaConsultazioneAttiOperationCompleted, userState)
        End Sub
        
        Private Sub OnRichiamaConsultazioneAttiOperationCompleted(ByVal arg As Object)
            If (Not (Me.RichiamaConsultazioneAttiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises RichiamaConsultazioneAttiCompleted.
                RaiseEvent RichiamaConsultazioneAttiCompleted(Me, New RichiamaConsultazioneAttiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts with the same three values as RichiamaConsultazioneAtti, then uses the pCodEnte
        ''' and pCodAmbiente names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/DammiAvvisiInEvidenzaPerOperatore", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DammiAvvisiInEvidenzaPerOperatore(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreVenere As Long, ByVal pPasswordVenere As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As String
            ' Five values: session, operator, password, then pCodEnte and pCodAmbiente.
            Dim results() As Object = Me.Invoke("DammiAvvisiInEvidenzaPerOperatore", New Object() {pIDSessioneProcedura, pIDOperatoreVenere, pPasswordVenere, pCodEnte, pCodAmbiente})
            ' Raw String result.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form with Nothing as userState.
        ''' </summary>
        Public Overloads Sub DammiAvvisiInEvidenzaPerOperatoreAsync(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreVenere As Long, ByVal pPasswordVenere As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            Me.DammiAvvisiInEvidenzaPerOperatoreAsync(pIDSessioneProcedura, pIDOperatoreVenere, pPasswordVenere, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full form; userState sixth.
        ''' </summary>
        Public Overloads Sub DammiAvvisiInEvidenzaPerOperatoreAsync(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreVenere As Long, ByVal pPasswordVenere As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            ' Delegate cached on first use.
            If (Me.DammiAvvisiInEvidenzaPerOperatoreOperationCompleted Is Nothing) Then
                Me.DammiAvvisiInEvidenzaPerOperatoreOperationCompleted = AddressOf Me.OnDammiAvvisiInEvidenzaPerOperatoreOperationCompleted
            End If
            ' Same five values as the blocking call.
            Me.InvokeAsync("DammiAvvisiInEvidenzaPerOperatore", New Object() {pIDSessioneProcedura, pIDOperatoreVenere, pPasswordVenere, pCodEnte, pCodAmbiente}, Me.DammiAvvisiInEvidenzaPerOperatoreOperationCompleted, userState)
        End Sub
        
        Private Sub OnDammiAvvisiInEvidenzaPerOperatoreOperationCompleted(ByVal arg As Object)
            If (Not (Me.DammiAvvisiInEvidenzaPerOperatoreCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises DammiAvvisiInEvidenzaPerOperatoreCompleted.
                RaiseEvent DammiAvvisiInEvidenzaPerOperatoreCompleted(Me, New DammiAvvisiInEvidenzaPerOperatoreCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' pIndicaFirmatarioSmartCard is a String beside the Boolean pProponiFirmatarioSmartCard.
        ''' Together with pLetteraPluri these sit between the codes and pTipoTesto, and all nine go
        ''' in this order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/AggiornaCampi", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AggiornaCampi( _
                    ByVal pSessionID As String,  _
                    ByVal pIDAtto As Long,  _
                    ByVal pIDAus As Long,  _
                    ByVal pCodEnte As String,  _
                    ByVal pCodAmbiente As String,  _
                    ByVal pLetteraPluri As Boolean,  _
                    ByVal pProponiFirmatarioSmartCard As Boolean,  _
                    ByVal pIndicaFirmatarioSmartCard As String,  _
                    ByVal pTipoTesto As String) As String
            ' Nine values. pLetteraPluri and pProponiFirmatarioSmartCard are neighbouring
            ' Booleans, so swapping them compiles and sends each under the other's name.
            Dim results() As Object = Me.Invoke("AggiornaCampi", New Object() {pSessionID, pIDAtto, pIDAus, pCodEnte, pCodAmbiente, pLetteraPluri, pProponiFirmatarioSmartCard, pIndicaFirmatarioSmartCard, pTipoTesto})
            ' The String reply is returned unread.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form; appends Nothing as userState.
        ''' </summary>
        Public Overloads Sub AggiornaCampiAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pIDAtto As Long,  _
                    ByVal pIDAus As Long,  _
                    ByVal pCodEnte As String,  _
                    ByVal pCodAmbiente As String,  _
                    ByVal pLetteraPluri As Boolean,  _
                    ByVal pProponiFirmatarioSmartCard As Boolean,  _
                    ByVal pIndicaFirmatarioSmartCard As String,  _
                    ByVal pTipoTesto As String)
            ' Forwards all nine values unchanged.
            Me.AggiornaCampiAsync(pSessionID, pIDAtto, pIDAus, pCodEnte, pCodAmbiente, pLetteraPluri, pProponiFirmatarioSmartCard, pIndicaFirmatarioSmartCard, pTipoTesto, Nothing)
        End Sub
        
        Public Overloads Sub AggiornaCampiAsync( _
                    ByVal pSessionID As String,  _
                    ByVal pIDAtto As Long,  _
                    ByVal pIDAus As Long,  _
                    ByVal pCodEnte As String,  _
                    ByVal pCodAmbiente As String,  _
                    ByVal pLetteraPluri As Boolean,  _
                    ByVal pProponiFirmatarioSmartCard As Boolean,  _
                    ByVal pIndicaFirmatarioSmartCard As String,  _
                    ByVal pTipoTesto As String,  _
                    ByVal userState As Object)
            ' Delegate created on first use.
            If (Me.AggiornaCampiOperationCompleted Is Nothing) Then
                Me.AggiornaCampiOperationCompleted = AddressOf Me.OnAggiornaCampiOperationCompleted
            End If
            ' Same nine values and order as AggiornaCampi.
            Me.InvokeAsync("AggiornaCampi", New Object() {pSessionID, pIDAtto, pIDAus, pCodEnte, pCodAmbiente, pLetteraPluri, pProponiFirmatarioSmartCard, pIndicaFirmatarioSmartCard, pTipoTesto}, Me.AggiornaCampiOperationCompleted, userState)
        End Sub
        
        Private Sub OnAggiornaCampiOperationCompleted(ByVal arg As Object)
            If (Not (Me.AggiornaCampiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises AggiornaCampiCompleted.
                RaiseEvent AggiornaCampiCompleted(Me, New AggiornaCampiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' pTipoTesto comes before the two codes here, not after them as in CreaPdf.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/DammiTestoPropBozza", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DammiTestoPropBozza(ByVal pSessionID As String, ByVal pIDAtto As Long, ByVal pTipoTesto As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As String
            ' Five values: session, pIDAtto, pTipoTesto, pCodEnte, pCodAmbiente.
            Dim results() As Object = Me.Invoke("DammiTestoPropBozza", New Object() {pSessionID, pIDAtto, pTipoTesto, pCodEnte, pCodAmbiente})
            ' Raw String reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form; userState is Nothing.
        ''' </summary>
        Public Overloads Sub DammiTestoPropBozzaAsync(ByVal pSessionID As String, ByVal pIDAtto As Long, ByVal pTipoTesto As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            Me.DammiTestoPropBozzaAsync(pSessionID, pIDAtto, pTipoTesto, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full form; userState sixth.
        ''' </summary>
        Public Overloads Sub DammiTestoPropBozzaAsync(ByVal pSessionID As String, ByVal pIDAtto As Long, ByVal pTipoTesto As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            ' Delegate cached on first use.
            If (Me.DammiTestoPropBozzaOperationCompleted Is Nothing) Then
                Me.DammiTestoPropBozzaOperationCompleted = AddressOf Me.OnDammiTestoPropBozzaOperationCompleted
            End If
            ' Same five values as the blocking call.
            Me.InvokeAsync("DammiTestoPropBozza", New Object() {pSessionID, pIDAtto, pTipoTesto, pCodEnte, pCodAmbiente}, Me.DammiTestoPropBozzaOperationCompleted, userState)
        End Sub
        
        Private Sub OnDammiTestoPropBozzaOperationCompleted(ByVal arg As Object)
            If (Not (Me.DammiTestoPropBozzaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises DammiTestoPropBozzaCompleted.
                RaiseEvent DammiTestoPropBozzaCompleted(Me, New DammiTestoPropBozzaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GartevexConnecting and its _1 to _4 variants take the same two inputs. They differ only
        ''' in result type: String, Boolean, Byte(), DataSet and String(). Each is a separate
        ''' operation on the server, not an overload.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/GartevexConnecting", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String
            ' Two values: the connection string, then the bytes as base64.
            Dim results() As Object = Me.Invoke("GartevexConnecting", New Object() {pConnectingString, FileBinario})
            ' The String reply is returned unread.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form; userState is Nothing.
        ''' </summary>
        Public Overloads Sub GartevexConnectingAsync(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnectingAsync(pConnectingString, FileBinario, Nothing)
        End Sub
        
        Public Overloads Sub GartevexConnectingAsync(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            ' Delegate cached on first use.
            If (Me.GartevexConnectingOperationCompleted Is Nothing) Then
                Me.GartevexConnectingOperationCompleted = AddressOf Me.OnGartevexConnectingOperationCompleted
            End If
            ' Same two values as the blocking call.
            Me.InvokeAsync("GartevexConnecting", New Object() {pConnectingString, FileBinario}, Me.GartevexConnectingOperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnectingOperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnectingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GartevexConnectingCompleted.
                RaiseEvent GartevexConnectingCompleted(Me, New GartevexConnectingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The Boolean-result variant. Its inputs and their order match GartevexConnecting.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/GartevexConnecting_1", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_1(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As Boolean
            Dim results() As Object = Me.Invoke("GartevexConnecting_1", New Object() {pConnectingString, FileBinario})
            ' CType of Nothing to Boolean yields False, so an empty result reads the same as
            ' False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Short form; userState is Nothing.
        ''' </summary>
        Public Overloads Sub GartevexConnecting_1Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_1Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        Public Overloads Sub GartevexConnecting_1Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            ' Delegate created on first use.
            If (Me.GartevexConnecting_1OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_1OperationCompleted = AddressOf Me.OnGartevexConnecting_1OperationCompleted
            End If
            ' Same two values; the Boolean arrives only through GartevexConnecting_1Completed.
            Me.InvokeAsync("GartevexConnecting_1", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_1OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_1OperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnecting_1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the Boolean answer; Error and Cancelled come through unchanged.
                RaiseEvent GartevexConnecting_1Completed(Me, New GartevexConnecting_1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The Byte() variant. Both the input and the result travel as base64.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/GartevexConnecting_2", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_2(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("GartevexConnecting_2", New Object() {pConnectingString, FileBinario})
            ' An absent result arrives as Nothing, not as an empty array.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Short form with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GartevexConnecting_2Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_2Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        Public Overloads Sub GartevexConnecting_2Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            ' Delegate cached on first use.
            If (Me.GartevexConnecting_2OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_2OperationCompleted = AddressOf Me.OnGartevexConnecting_2OperationCompleted
            End If
            ' Same two values as the blocking call.
            Me.InvokeAsync("GartevexConnecting_2", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnecting_2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GartevexConnecting_2Completed with the bytes inside Results.
                RaiseEvent GartevexConnecting_2Completed(Me, New GartevexConnecting_2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The DataSet is rebuilt on the client from the schema and rows in the reply. The caller
        ''' owns it, and it implements IDisposable.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/GartevexConnecting_3", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_3(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As System.Data.DataSet
            ' Same two values as the other variants.
            Dim results() As Object = Me.Invoke("GartevexConnecting_3", New Object() {pConnectingString, FileBinario})
            ' Nothing if the reply held no DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Short form; userState is Nothing.
        ''' </summary>
        Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_3Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            ' Delegate created on first use.
            If (Me.GartevexConnecting_3OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_3OperationCompleted = AddressOf Me.OnGartevexConnecting_3OperationCompleted
            End If
            ' Same two values as the blocking call.
            Me.InvokeAsync("GartevexConnecting_3", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_3OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_3OperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnecting_3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GartevexConnecting_3Completed; the DataSet sits inside Results.
                RaiseEvent GartevexConnecting_3Completed(Me, New GartevexConnecting_3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The String() variant, with the same two inputs as GartevexConnecting.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/GartevexConnecting_4", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_4(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String()
            Dim results() As Object = Me.Invoke("GartevexConnecting_4", New Object() {pConnectingString, FileBinario})
            ' Callers handle both Nothing and a zero-length array.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Short form; userState is Nothing.
        ''' </summary>
        Public Overloads Sub GartevexConnecting_4Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_4Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        Public Overloads Sub GartevexConnecting_4Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            ' Delegate cached on first use.
            If (Me.GartevexConnecting_4OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_4OperationCompleted = AddressOf Me.OnGartevexConnecting_4OperationCompleted
            End If
            ' Same two values as the blocking call.
            Me.InvokeAsync("GartevexConnecting_4", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_4OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_4OperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnecting_4CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GartevexConnecting_4Completed.
                RaiseEvent GartevexConnecting_4Completed(Me, New GartevexConnecting_4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base CancelAsync is protected; this makes it public. The pending call is looked up
        ''' by userState, so only calls started with a userState can be singled out.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Passes the token straight through. This method keeps no state of its own, so the
            ' matching rules are those of the base class.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Classifies a URL as local when its host is localhost, compared without regard to case,
        ''' and its port is at least 1024. Scheme and path play no part. Example: an http URL on
        ''' host localhost with port 8080 gives True; the same URL with no port gives False. A
        ''' loopback address written as digits also gives False, because only the host text is
        ''' compared.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' New Uri throws on Nothing, so Nothing must be answered before it.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Nothing or the empty string counts as not local. In the Url setter, such an old
                ' URL fails the first test, while such a new URL passes the third.
                Return false
            End If
            ' A relative or malformed string throws UriFormatException here. The exception leaves
            ' the constructor, or the Url setter before MyBase.Url is assigned, so the old URL
            ' stays in place.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' A URL without an explicit port gets the scheme default, 80 for http or 443 for
            ' https. That is below 1024, so such a URL never counts as local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Example: host LOCALHOST on port 1024 returns True here, since 1024 meets the
                ' bound; port 1023 would not.
                Return true
            End If
            ' Any other host, such as a machine name, ends here, as does localhost on a port below
            ' 1024.
            Return false
        End Function
    End Class
    
End Namespace
