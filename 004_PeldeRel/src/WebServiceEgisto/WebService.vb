' Client proxy for a SOAP web service. Each remote operation appears three ways: a blocking
' method, and two XxxAsync overloads whose result comes back through a matching XxxCompleted
' event. A blocking call packs its arguments into an object array in declared order and hands it
' to SoapHttpClientProtocol.Invoke, which serializes a wrapped document/literal request and
' returns the reply's outputs; element 0 is cast to the method's return type. An async call lazily
' binds a per-operation SendOrPostCallback, passes it to InvokeAsync, and that callback turns the
' base InvokeCompletedEventArgs into the operation's typed event args. Every operation except
' ControlloFileUpload sends the AuthenticationValue property as a SOAP header. The constructor and
' the shadowed Url and UseDefaultCredentials properties share one private flag that decides
' whether default credentials stay on when the endpoint moves away from a local host.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceEgisto
    
    ''' <summary>
    ''' WebServiceBindingAttribute ties the class to the WebServiceSoap binding, and every
    ''' SoapDocumentMethodAttribute below repeats the same XML namespace for request and response.
    ''' These values must keep agreeing with the service's own description, or the server will not
    ''' match incoming messages to its operations. DebuggerStepThrough makes the debugger step over
    ''' these members instead of into them when following a call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceSoap", [Namespace]:="http://www.talvazo2001.it")>  _
    Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Backing field for AuthenticationValue. The base class reads the property when it builds
        ''' each request for an operation marked with SoapHeaderAttribute("AuthenticationValue"), so
        ''' whatever object this field holds at call time is what goes out as the header; replacing
        ''' it affects only calls made afterwards.
        ''' </summary>
        Private authenticationValueField As Authentication
        
        ''' <summary>
        ''' One completion delegate per remote operation, 33 in all, each paired with an
        ''' OnXxxOperationCompleted method and an XxxCompleted event. A field stays Nothing until
        ''' the first async call of its operation binds it; later calls reuse the stored delegate
        ''' instead of creating a new one each time.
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
        
        Private ImpostaStatoClientAvviato_INIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UploadFileScansioniSuAmbienteProtettoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCampiTestoBaseListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Selene_ElencoSoggettiRubricaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AggiornaDatePubblicazioneAttoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ControlloFileUploadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnectingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_4OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the credential setting has been decided on purpose. It is False only
        ''' when the constructor itself turned default credentials on for a local endpoint; the Url
        ''' setter uses that False to know it may undo the automatic choice. Any assignment through
        ''' the shadowed UseDefaultCredentials property sets it to True for good.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Takes the endpoint from the application's settings. A local endpoint, such as host
        ''' localhost on port 8080, gets default credentials turned on with the flag left False, so
        ''' a later move to a remote URL switches them back off. Any other endpoint counts as an
        ''' explicit choice, and the base default is kept.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigned through the shadowed Url setter. Its credential check looks at the previous
            ' URL held in MyBase.Url, so here it has an effect only if the base already held a
            ' local URL before this assignment.
            Me.Url = Global.PeldeRel.My.MySettings.Default.PeldeRel_WebServiceEgisto_WebService
            ' Tests the URL just stored. IsLocalFileSystemWebService builds a System.Uri from it,
            ' so a settings value that is not a valid absolute URI throws UriFormatException here
            ' and the proxy is never constructed.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowed setter, which also sets the explicit flag to True.
                ' That is why the next line has to come after this one: it puts the flag back to
                ' False so that this automatic choice can still be undone by the Url setter.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Remote endpoint: marking the setting as explicit means the Url setter will never
                ' change UseDefaultCredentials on its own for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Object sent as the SOAP header on every operation that carries
        ''' SoapHeaderAttribute("AuthenticationValue"). The attribute names this property as a
        ''' string, so renaming the property without updating all of those attributes breaks the
        ''' proxy when the base class resolves the header member.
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
        ''' Declared Shadows, not Overrides, so the credential logic below runs only when the proxy
        ''' is reached through a WebService reference. Assigning Url through a variable typed as
        ''' SoapHttpClientProtocol or one of its base classes goes straight to the base property and
        ''' skips the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are dropped in just one transition: the old URL was local,
                ' nobody set UseDefaultCredentials explicitly, and the new URL is not local.
                ' Example: the constructor sees host localhost on port 8080 and turns them on;
                ' assigning a URL with host server on port 80 makes all three tests True, so they
                ' go off. Moving between two local URLs leaves them on, and nothing here turns
                ' them back on when moving from remote to local.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written to MyBase rather than to the shadowed property, so this automatic
                    ' change is not recorded as an explicit choice and the flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the test, because the test needs the previous URL from
                ' MyBase.Url; swapping the two steps would compare the new URL with itself.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like Url, this shadows the base property, so only assignments made through a WebService
        ''' reference update the explicit flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any assignment, even one that repeats the current value, marks the setting as
                ' explicit; from then on the Url setter leaves credentials exactly as the caller
                ' set them.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Completion events for the async calls, one per operation. Each OnXxxOperationCompleted
        ''' method raises its event only when at least one handler is attached, so with no handler
        ''' the result, an error or a cancellation is dropped without notice. Attach handlers before
        ''' starting the async call.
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
        
        Public Event SetDettagliFileApertoCompleted As SetDettagliFileApertoCompletedEventHandler
        
        Public Event OrdinaFileCompleted As OrdinaFileCompletedEventHandler
        
        Public Event GetOlimpoDocumentiParamCompleted As GetOlimpoDocumentiParamCompletedEventHandler
        
        Public Event GetFigliFascDigitaliCompleted As GetFigliFascDigitaliCompletedEventHandler
        
        Public Event GetDocCollegatiFascDigitaliCompleted As GetDocCollegatiFascDigitaliCompletedEventHandler
        
        Public Event NuovaEMailCompleted As NuovaEMailCompletedEventHandler
        
        Public Event ProtocollaSuEgistoCompleted As ProtocollaSuEgistoCompletedEventHandler
        
        Public Event ArchiviaFileSuOlimpoPerConservazCompleted As ArchiviaFileSuOlimpoPerConservazCompletedEventHandler
        
        Public Event ScriviLottoArchiviazioneCompleted As ScriviLottoArchiviazioneCompletedEventHandler
        
        Public Event TestaFunzionamentoCompleted As TestaFunzionamentoCompletedEventHandler
        
        Public Event ImpostaStatoClientAvviato_INICompleted As ImpostaStatoClientAvviato_INICompletedEventHandler
        
        Public Event UploadFileScansioniSuAmbienteProtettoCompleted As UploadFileScansioniSuAmbienteProtettoCompletedEventHandler
        
        Public Event GetCampiTestoBaseListCompleted As GetCampiTestoBaseListCompletedEventHandler
        
        Public Event Selene_ElencoSoggettiRubricaCompleted As Selene_ElencoSoggettiRubricaCompletedEventHandler
        
        Public Event AggiornaDatePubblicazioneAttoCompleted As AggiornaDatePubblicazioneAttoCompletedEventHandler
        
        Public Event ControlloFileUploadCompleted As ControlloFileUploadCompletedEventHandler
        
        Public Event GartevexConnectingCompleted As GartevexConnectingCompletedEventHandler
        
        Public Event GartevexConnecting_1Completed As GartevexConnecting_1CompletedEventHandler
        
        Public Event GartevexConnecting_2Completed As GartevexConnecting_2CompletedEventHandler
        
        Public Event GartevexConnecting_3Completed As GartevexConnecting_3CompletedEventHandler
        
        Public Event GartevexConnecting_4Completed As GartevexConnecting_4CompletedEventHandler
        
        ''' <summary>
        ''' Blocking call. Invoke serializes prefixText and count as a wrapped document/literal
        ''' request, waits for the reply and returns its deserialized outputs; element 0 is the
        ''' return value, cast here to a String array. Server errors and transport failures are
        ''' thrown from Invoke instead of being returned. The name passed to Invoke must equal this
        ''' method's name, because the base class looks up the SOAP metadata declared by these
        ''' attributes through it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GetMittDestList", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMittDestList(ByVal prefixText As String, ByVal count As Integer) As String()
            ' The serializer maps array elements to parameters by position, not by name, so the
            ' order here must match the declared parameter order; for example swapping prefixText
            ' and count would send the Integer where the string belongs.
            Dim results() As Object = Me.Invoke("GetMittDestList", New Object() {prefixText, count})
            ' CType of Nothing to String() gives Nothing, so a reply without a value reaches the
            ' caller as Nothing, not as an empty array; test for both before using Length.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Convenience overload: passes Nothing as userState, so this call cannot be singled out
        ''' later through CancelAsync and its completed event carries no caller state.
        ''' </summary>
        Public Overloads Sub GetMittDestListAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetMittDestListAsync(prefixText, count, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based async start. InvokeAsync captures the caller's synchronization context, so
        ''' when the call is made on a UI thread the completed event is raised back on that thread
        ''' and handlers may touch controls directly.
        ''' </summary>
        Public Overloads Sub GetMittDestListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            ' The delegate is bound on the first async call of this operation only; every later
            ' call hands the same delegate to InvokeAsync.
            If (Me.GetMittDestListOperationCompleted Is Nothing) Then
                Me.GetMittDestListOperationCompleted = AddressOf Me.OnGetMittDestListOperationCompleted
            End If
            ' Returns at once. The outcome, whether a value, an exception or a cancellation, is
            ' reported only through GetMittDestListCompleted. The base class rejects a second
            ' pending call that reuses the same non-Nothing userState, so concurrent calls each
            ' need their own state object.
            Me.InvokeAsync("GetMittDestList", New Object() {prefixText, count}, Me.GetMittDestListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes, on the captured context. GetMittDestListCompletedEvent
        ''' is the hidden delegate field VB creates for the event, so testing it for Nothing skips
        ''' all work when nobody listens. Results, Error, Cancelled and UserState from the base args
        ''' are passed into the typed args unchanged.
        ''' </summary>
        Private Sub OnGetMittDestListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMittDestListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMittDestListCompleted(Me, New GetMittDestListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns file content as bytes: the base64Binary data type on the return value tells the
        ''' serializer to decode the reply's base64 text into a Byte array. Compared with
        ''' DownloadFileSuAmbienteLetturaTemp, this operation also sends a Long document-file ID,
        ''' placed between the server path and the two InLinea codes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/DownloadFileSuAmbienteLavoroTemp", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFileSuAmbienteLavoroTemp(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' The whole file is decoded into one in-memory array before Invoke returns, so memory
            ' use grows with file size; nothing here streams the content.
            Dim results() As Object = Me.Invoke("DownloadFileSuAmbienteLavoroTemp", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea})
            ' If the reply carries no value the cast yields Nothing, so callers should check for
            ' Nothing before reading the array.
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub DownloadFileSuAmbienteLavoroTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' Passes Nothing as userState; the five data arguments keep the blocking method's
            ' order.
            Me.DownloadFileSuAmbienteLavoroTempAsync(pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub DownloadFileSuAmbienteLavoroTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.DownloadFileSuAmbienteLavoroTempOperationCompleted Is Nothing) Then
                Me.DownloadFileSuAmbienteLavoroTempOperationCompleted = AddressOf Me.OnDownloadFileSuAmbienteLavoroTempOperationCompleted
            End If
            ' This object array must list the arguments in the same order as the blocking call's
            ' Invoke, because both are matched against the same SOAP method description by
            ' position.
            Me.InvokeAsync("DownloadFileSuAmbienteLavoroTemp", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea}, Me.DownloadFileSuAmbienteLavoroTempOperationCompleted, userState)
        End Sub
        
        Private Sub OnDownloadFileSuAmbienteLavoroTempOperationCompleted(ByVal arg As Object)
            ' With no subscriber to DownloadFileSuAmbienteLetturaTempCompleted's sibling event
            ' DownloadFileSuAmbienteLavoroTempCompleted, the downloaded bytes are discarded as
            ' soon as they arrive.
            If (Not (Me.DownloadFileSuAmbienteLavoroTempCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DownloadFileSuAmbienteLavoroTempCompleted(Me, New DownloadFileSuAmbienteLavoroTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four-argument download: session ID, server path and the two InLinea codes, with no
        ''' document-file ID. The reply is decoded from base64 into a Byte array in the same way as
        ''' the Lavoro download.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/DownloadFileSuAmbienteLetturaTemp", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFileSuAmbienteLetturaTemp(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("DownloadFileSuAmbienteLetturaTemp", New Object() {pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea})
            ' With the wrapped parameter style and no ByRef parameters, the reply has a single
            ' output, so results holds one element and index 0 is the file content.
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub DownloadFileSuAmbienteLetturaTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.DownloadFileSuAmbienteLetturaTempAsync(pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back unchanged in the completed event args, so it can carry whatever
        ''' context the handler needs to place the bytes once they arrive.
        ''' </summary>
        Public Overloads Sub DownloadFileSuAmbienteLetturaTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.DownloadFileSuAmbienteLetturaTempOperationCompleted Is Nothing) Then
                Me.DownloadFileSuAmbienteLetturaTempOperationCompleted = AddressOf Me.OnDownloadFileSuAmbienteLetturaTempOperationCompleted
            End If
            Me.InvokeAsync("DownloadFileSuAmbienteLetturaTemp", New Object() {pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea}, Me.DownloadFileSuAmbienteLetturaTempOperationCompleted, userState)
        End Sub
        
        Private Sub OnDownloadFileSuAmbienteLetturaTempOperationCompleted(ByVal arg As Object)
            ' Errors are copied as they are: a server or transport failure reaches handlers
            ' through the Error member of the event args instead of being thrown on the thread
            ' that started the call.
            If (Not (Me.DownloadFileSuAmbienteLetturaTempCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DownloadFileSuAmbienteLetturaTempCompleted(Me, New DownloadFileSuAmbienteLetturaTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Ten arguments: the file bytes go out base64-encoded, next to a Double size and a SHA
        ''' string that the caller supplies. The proxy sends these values exactly as passed and does
        ''' not compare them with FileBinario. The server's answer comes back as a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/UploadFileSuAmbienteProtetto", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFileSuAmbienteProtetto(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String) As String
            ' The entire FileBinario array is encoded into the request body, which therefore grows
            ' to about four thirds of the file size: a 3,000,000-byte file becomes about 4,000,000
            ' characters of base64 text.
            Dim results() As Object = Me.Invoke("UploadFileSuAmbienteProtetto", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState and keeps all ten arguments in the blocking call's order.
        ''' </summary>
        Public Overloads Sub UploadFileSuAmbienteProtettoAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String)
            Me.UploadFileSuAmbienteProtettoAsync(pSessionID, pPathFileServer, pIDOlimpoDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto, Nothing)
        End Sub
        
        ''' <summary>
        ''' These overloads declare FileBinario without the base64Binary attribute, yet the bytes
        ''' are still base64-encoded: InvokeAsync serializes against the metadata of the method
        ''' named UploadFileSuAmbienteProtetto, not against this overload's signature.
        ''' </summary>
        Public Overloads Sub UploadFileSuAmbienteProtettoAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String, ByVal userState As Object)
            If (Me.UploadFileSuAmbienteProtettoOperationCompleted Is Nothing) Then
                Me.UploadFileSuAmbienteProtettoOperationCompleted = AddressOf Me.OnUploadFileSuAmbienteProtettoOperationCompleted
            End If
            ' FileBinario is handed over by reference; changing the array after this call but
            ' before the request is written can change what is sent.
            Me.InvokeAsync("UploadFileSuAmbienteProtetto", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto}, Me.UploadFileSuAmbienteProtettoOperationCompleted, userState)
        End Sub
        
        Private Sub OnUploadFileSuAmbienteProtettoOperationCompleted(ByVal arg As Object)
            ' The String answer from the server is delivered only through
            ' UploadFileSuAmbienteProtettoCompleted, and only when a handler is attached.
            If (Not (Me.UploadFileSuAmbienteProtettoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UploadFileSuAmbienteProtettoCompleted(Me, New UploadFileSuAmbienteProtettoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a String array for one document. The Long argument is a document ID,
        ''' pIDOlimpoDoc, unlike TestaDocFileAperto, EliminaFile and GetDettagliFileAperto, which
        ''' take a document-file ID in the same position.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GetDocFileList", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocFileList(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            Dim results() As Object = Me.Invoke("GetDocFileList", New Object() {pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea})
            ' Nothing and an empty array are different results: the cast yields Nothing only when
            ' the reply has no value, so callers should test for both.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetDocFileListAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.GetDocFileListAsync(pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy binding and InvokeAsync pattern as the other operations; the completed event's
        ''' state is whatever userState was passed here.
        ''' </summary>
        Public Overloads Sub GetDocFileListAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.GetDocFileListOperationCompleted Is Nothing) Then
                Me.GetDocFileListOperationCompleted = AddressOf Me.OnGetDocFileListOperationCompleted
            End If
            Me.InvokeAsync("GetDocFileList", New Object() {pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetDocFileListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDocFileListOperationCompleted(ByVal arg As Object)
            ' Handler skipped entirely when GetDocFileListCompleted has no subscriber, so the list
            ' is lost if the handler is attached only after the reply arrives.
            If (Not (Me.GetDocFileListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDocFileListCompleted(Me, New GetDocFileListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a document-file ID and returns a String. Its four arguments follow the session,
        ''' ID, ente, ambiente order it shares with EliminaFile and GetDettagliFileAperto, so calls
        ''' to these three can be written with the same argument list.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/TestaDocFileAperto", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TestaDocFileAperto(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String
            ' The Long is passed boxed in the object array and serialized as an XML long, so its
            ' value range on the wire matches the Long type here.
            Dim results() As Object = Me.Invoke("TestaDocFileAperto", New Object() {pSessionID, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TestaDocFileApertoAsync(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.TestaDocFileApertoAsync(pSessionID, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies this call for CancelAsync; calls started through the shorter
        ''' overload carry Nothing and cannot be cancelled individually.
        ''' </summary>
        Public Overloads Sub TestaDocFileApertoAsync(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.TestaDocFileApertoOperationCompleted Is Nothing) Then
                Me.TestaDocFileApertoOperationCompleted = AddressOf Me.OnTestaDocFileApertoOperationCompleted
            End If
            Me.InvokeAsync("TestaDocFileAperto", New Object() {pSessionID, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea}, Me.TestaDocFileApertoOperationCompleted, userState)
        End Sub
        
        Private Sub OnTestaDocFileApertoOperationCompleted(ByVal arg As Object)
            ' Raises TestaDocFileApertoCompleted with the base results unchanged, on the context
            ' captured when the call started.
            If (Not (Me.TestaDocFileApertoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TestaDocFileApertoCompleted(Me, New TestaDocFileApertoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Eight arguments, three of them Long IDs (pIDOlimpoDoc, pIDDocRif, pIDMovimento)
        ''' separated by strings. Because all three share the Long type, swapping two of them still
        ''' compiles but sends the wrong values, so keep the positions exactly as declared.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/InsertNewDoc", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InsertNewDoc(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal Descrizione As String, ByVal Tipo As String, ByVal pIDDocRif As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDMovimento As Long) As String
            ' Descrizione and Tipo are sent as given; a Nothing string is serialized by the base
            ' class's XML serializer, not checked here.
            Dim results() As Object = Me.Invoke("InsertNewDoc", New Object() {pSessionID, pIDOlimpoDoc, Descrizione, Tipo, pIDDocRif, pCodEnteInLinea, pCodAmbienteInLinea, pIDMovimento})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub InsertNewDocAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal Descrizione As String, ByVal Tipo As String, ByVal pIDDocRif As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDMovimento As Long)
            ' Passes Nothing as userState; all eight values keep their positions.
            Me.InsertNewDocAsync(pSessionID, pIDOlimpoDoc, Descrizione, Tipo, pIDDocRif, pCodEnteInLinea, pCodAmbienteInLinea, pIDMovimento, Nothing)
        End Sub
        
        Public Overloads Sub InsertNewDocAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal Descrizione As String, ByVal Tipo As String, ByVal pIDDocRif As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDMovimento As Long, ByVal userState As Object)
            If (Me.InsertNewDocOperationCompleted Is Nothing) Then
                Me.InsertNewDocOperationCompleted = AddressOf Me.OnInsertNewDocOperationCompleted
            End If
            ' The object array repeats the blocking method's order; it is matched to the SOAP
            ' description of InsertNewDoc by position.
            Me.InvokeAsync("InsertNewDoc", New Object() {pSessionID, pIDOlimpoDoc, Descrizione, Tipo, pIDDocRif, pCodEnteInLinea, pCodAmbienteInLinea, pIDMovimento}, Me.InsertNewDocOperationCompleted, userState)
        End Sub
        
        Private Sub OnInsertNewDocOperationCompleted(ByVal arg As Object)
            ' The String result, if any, reaches callers only through InsertNewDocCompleted.
            If (Not (Me.InsertNewDocCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InsertNewDocCompleted(Me, New InsertNewDocCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only the session and the two InLinea codes and returns a String.
        ''' GetFrasePDFAutomatizzato and ImpostaStatoClientAvviato_INI share this three-string
        ''' signature, so a wrong operation name passed to Invoke would still compile and call a
        ''' different remote operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GetScanParam", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetScanParam(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String
            ' The operation name string is the only thing that selects GetScanParam among the
            ' operations with identical signatures.
            Dim results() As Object = Me.Invoke("GetScanParam", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetScanParamAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.GetScanParamAsync(pSessionID, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same event-based pattern; the result arrives through GetScanParamCompleted on the
        ''' captured synchronization context.
        ''' </summary>
        Public Overloads Sub GetScanParamAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.GetScanParamOperationCompleted Is Nothing) Then
                Me.GetScanParamOperationCompleted = AddressOf Me.OnGetScanParamOperationCompleted
            End If
            Me.InvokeAsync("GetScanParam", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetScanParamOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetScanParamOperationCompleted(ByVal arg As Object)
            ' Skipped when no handler is attached to GetScanParamCompleted.
            If (Not (Me.GetScanParamCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetScanParamCompleted(Me, New GetScanParamCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three strings in, one String out; the operation name in the Invoke call below is what
        ''' distinguishes it from GetScanParam.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GetFrasePDFAutomatizzato", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFrasePDFAutomatizzato(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String
            ' Order is session ID, then pCodEnteInLinea, then pCodAmbienteInLinea, as in the other
            ' InLinea operations.
            Dim results() As Object = Me.Invoke("GetFrasePDFAutomatizzato", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFrasePDFAutomatizzatoAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.GetFrasePDFAutomatizzatoAsync(pSessionID, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back in the completed args; pass a distinct object for each concurrent
        ''' call.
        ''' </summary>
        Public Overloads Sub GetFrasePDFAutomatizzatoAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.GetFrasePDFAutomatizzatoOperationCompleted Is Nothing) Then
                Me.GetFrasePDFAutomatizzatoOperationCompleted = AddressOf Me.OnGetFrasePDFAutomatizzatoOperationCompleted
            End If
            Me.InvokeAsync("GetFrasePDFAutomatizzato", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetFrasePDFAutomatizzatoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFrasePDFAutomatizzatoOperationCompleted(ByVal arg As Object)
            ' Delivers the String result through GetFrasePDFAutomatizzatoCompleted only when
            ' someone listens.
            If (Not (Me.GetFrasePDFAutomatizzatoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFrasePDFAutomatizzatoCompleted(Me, New GetFrasePDFAutomatizzatoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a String array for a document ID, in the same four-argument layout as
        ''' GetDocFileList.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GetElencoFascDigitali", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetElencoFascDigitali(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            Dim results() As Object = Me.Invoke("GetElencoFascDigitali", New Object() {pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea})
            ' As with the other array results, a reply without a value gives Nothing rather than
            ' an empty array.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetElencoFascDigitaliAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.GetElencoFascDigitaliAsync(pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds OnGetElencoFascDigitaliOperationCompleted and starts the call; the method
        ''' returns before the server answers.
        ''' </summary>
        Public Overloads Sub GetElencoFascDigitaliAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.GetElencoFascDigitaliOperationCompleted Is Nothing) Then
                Me.GetElencoFascDigitaliOperationCompleted = AddressOf Me.OnGetElencoFascDigitaliOperationCompleted
            End If
            Me.InvokeAsync("GetElencoFascDigitali", New Object() {pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetElencoFascDigitaliOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetElencoFascDigitaliOperationCompleted(ByVal arg As Object)
            ' The array is wrapped, together with any error and the cancellation flag, into
            ' GetElencoFascDigitaliCompletedEventArgs.
            If (Not (Me.GetElencoFascDigitaliCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetElencoFascDigitaliCompleted(Me, New GetElencoFascDigitaliCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a document-file ID and returns the server's String answer; the proxy does not
        ''' interpret that answer, so callers decide from its content whether the deletion
        ''' succeeded.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/EliminaFile", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EliminaFile(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String
            ' Invoke throws on server or transport errors, so a returned String means the call
            ' itself completed.
            Dim results() As Object = Me.Invoke("EliminaFile", New Object() {pSessionID, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EliminaFileAsync(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.EliminaFileAsync(pSessionID, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' The async form reports errors through the Error member of EliminaFileCompletedEventArgs
        ''' instead of throwing.
        ''' </summary>
        Public Overloads Sub EliminaFileAsync(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.EliminaFileOperationCompleted Is Nothing) Then
                Me.EliminaFileOperationCompleted = AddressOf Me.OnEliminaFileOperationCompleted
            End If
            Me.InvokeAsync("EliminaFile", New Object() {pSessionID, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea}, Me.EliminaFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnEliminaFileOperationCompleted(ByVal arg As Object)
            ' No handler means no notification at all, including for a failed deletion.
            If (Not (Me.EliminaFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EliminaFileCompleted(Me, New EliminaFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a String array describing one document file, in the same argument layout as
        ''' TestaDocFileAperto.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GetDettagliFileAperto", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDettagliFileAperto(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            Dim results() As Object = Me.Invoke("GetDettagliFileAperto", New Object() {pSessionID, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea})
            ' The cast expects a String array; a reply of any other shape makes CType throw
            ' InvalidCastException here.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetDettagliFileApertoAsync(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.GetDettagliFileApertoAsync(pSessionID, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other operations: delegate bound once, call started, result
        ''' delivered by event.
        ''' </summary>
        Public Overloads Sub GetDettagliFileApertoAsync(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.GetDettagliFileApertoOperationCompleted Is Nothing) Then
                Me.GetDettagliFileApertoOperationCompleted = AddressOf Me.OnGetDettagliFileApertoOperationCompleted
            End If
            Me.InvokeAsync("GetDettagliFileAperto", New Object() {pSessionID, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetDettagliFileApertoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDettagliFileApertoOperationCompleted(ByVal arg As Object)
            ' Handler passes the base results through unchanged to GetDettagliFileApertoCompleted.
            If (Not (Me.GetDettagliFileApertoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDettagliFileApertoCompleted(Me, New GetDettagliFileApertoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Eleven arguments. pProgressivo is sent as a String, not a number, and two Long IDs
        ''' (pIDMittDest, pIDSedeMD) come after the file name and path, so the string arguments
        ''' before them must stay in exactly this order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/SetDettagliFileAperto", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetDettagliFileAperto(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pDescrizione As String, ByVal pProgressivo As String, ByVal pTipoTesto As String, ByVal pNomeFile As String, ByVal pPercorsoFile As String, ByVal pIDMittDest As Long, ByVal pIDSedeMD As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String
            ' The server path and file name are sent as separate strings; this proxy does not
            ' combine or check them.
            Dim results() As Object = Me.Invoke("SetDettagliFileAperto", New Object() {pSessionID, pIDOlimpoDocFile, pDescrizione, pProgressivo, pTipoTesto, pNomeFile, pPercorsoFile, pIDMittDest, pIDSedeMD, pCodEnteInLinea, pCodAmbienteInLinea})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SetDettagliFileApertoAsync(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pDescrizione As String, ByVal pProgressivo As String, ByVal pTipoTesto As String, ByVal pNomeFile As String, ByVal pPercorsoFile As String, ByVal pIDMittDest As Long, ByVal pIDSedeMD As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.SetDettagliFileApertoAsync(pSessionID, pIDOlimpoDocFile, pDescrizione, pProgressivo, pTipoTesto, pNomeFile, pPercorsoFile, pIDMittDest, pIDSedeMD, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Keeps the eleven data arguments in the blocking order and appends userState.
        ''' </summary>
        Public Overloads Sub SetDettagliFileApertoAsync(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pDescrizione As String, ByVal pProgressivo As String, ByVal pTipoTesto As String, ByVal pNomeFile As String, ByVal pPercorsoFile As String, ByVal pIDMittDest As Long, ByVal pIDSedeMD As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.SetDettagliFileApertoOperationCompleted Is Nothing) Then
                Me.SetDettagliFileApertoOperationCompleted = AddressOf Me.OnSetDettagliFileApertoOperationCompleted
            End If
            Me.InvokeAsync("SetDettagliFileAperto", New Object() {pSessionID, pIDOlimpoDocFile, pDescrizione, pProgressivo, pTipoTesto, pNomeFile, pPercorsoFile, pIDMittDest, pIDSedeMD, pCodEnteInLinea, pCodAmbienteInLinea}, Me.SetDettagliFileApertoOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetDettagliFileApertoOperationCompleted(ByVal arg As Object)
            ' Raises SetDettagliFileApertoCompleted only when a handler is attached.
            If (Not (Me.SetDettagliFileApertoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetDettagliFileApertoCompleted(Me, New SetDettagliFileApertoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends both a document-file ID and its document ID, plus the new position as the String
        ''' NuovoProgressivo; the two Long IDs are adjacent, so swapping them compiles but sends the
        ''' wrong values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/OrdinaFile", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OrdinaFile(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pIDOlimpoDoc As Long, ByVal NuovoProgressivo As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String
            ' Argument order: session, file ID, document ID, new position, then the two InLinea
            ' codes.
            Dim results() As Object = Me.Invoke("OrdinaFile", New Object() {pSessionID, pIDOlimpoDocFile, pIDOlimpoDoc, NuovoProgressivo, pCodEnteInLinea, pCodAmbienteInLinea})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub OrdinaFileAsync(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pIDOlimpoDoc As Long, ByVal NuovoProgressivo As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.OrdinaFileAsync(pSessionID, pIDOlimpoDocFile, pIDOlimpoDoc, NuovoProgressivo, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState travels with the call and comes back in OrdinaFileCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub OrdinaFileAsync(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pIDOlimpoDoc As Long, ByVal NuovoProgressivo As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.OrdinaFileOperationCompleted Is Nothing) Then
                Me.OrdinaFileOperationCompleted = AddressOf Me.OnOrdinaFileOperationCompleted
            End If
            Me.InvokeAsync("OrdinaFile", New Object() {pSessionID, pIDOlimpoDocFile, pIDOlimpoDoc, NuovoProgressivo, pCodEnteInLinea, pCodAmbienteInLinea}, Me.OrdinaFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnOrdinaFileOperationCompleted(ByVal arg As Object)
            ' Dropped silently if nobody handles OrdinaFileCompleted.
            If (Not (Me.OrdinaFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OrdinaFileCompleted(Me, New OrdinaFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a single String for a document ID, in the same four-argument layout as
        ''' GetDocFileList.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GetOlimpoDocumentiParam", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOlimpoDocumentiParam(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String
            ' Same serialization by position as every other call in this class.
            Dim results() As Object = Me.Invoke("GetOlimpoDocumentiParam", New Object() {pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetOlimpoDocumentiParamAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.GetOlimpoDocumentiParamAsync(pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns; the String arrives through
        ''' GetOlimpoDocumentiParamCompleted.
        ''' </summary>
        Public Overloads Sub GetOlimpoDocumentiParamAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.GetOlimpoDocumentiParamOperationCompleted Is Nothing) Then
                Me.GetOlimpoDocumentiParamOperationCompleted = AddressOf Me.OnGetOlimpoDocumentiParamOperationCompleted
            End If
            Me.InvokeAsync("GetOlimpoDocumentiParam", New Object() {pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetOlimpoDocumentiParamOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOlimpoDocumentiParamOperationCompleted(ByVal arg As Object)
            ' The Nothing test on the hidden event field avoids building event args when nobody
            ' listens.
            If (Not (Me.GetOlimpoDocumentiParamCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOlimpoDocumentiParamCompleted(Me, New GetOlimpoDocumentiParamCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a String array for the children of the item with ID pIDPadre; the argument
        ''' layout matches GetElencoFascDigitali apart from the meaning of the Long.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GetFigliFascDigitali", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFigliFascDigitali(ByVal pSessionID As String, ByVal pIDPadre As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            Dim results() As Object = Me.Invoke("GetFigliFascDigitali", New Object() {pSessionID, pIDPadre, pCodEnteInLinea, pCodAmbienteInLinea})
            ' Nothing here when the reply has no value, not an empty array.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetFigliFascDigitaliAsync(ByVal pSessionID As String, ByVal pIDPadre As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.GetFigliFascDigitaliAsync(pSessionID, pIDPadre, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds OnGetFigliFascDigitaliOperationCompleted before starting the call.
        ''' </summary>
        Public Overloads Sub GetFigliFascDigitaliAsync(ByVal pSessionID As String, ByVal pIDPadre As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.GetFigliFascDigitaliOperationCompleted Is Nothing) Then
                Me.GetFigliFascDigitaliOperationCompleted = AddressOf Me.OnGetFigliFascDigitaliOperationCompleted
            End If
            Me.InvokeAsync("GetFigliFascDigitali", New Object() {pSessionID, pIDPadre, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetFigliFascDigitaliOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFigliFascDigitaliOperationCompleted(ByVal arg As Object)
            ' Skipped when GetFigliFascDigitaliCompleted has no handler.
            If (Not (Me.GetFigliFascDigitaliCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFigliFascDigitaliCompleted(Me, New GetFigliFascDigitaliCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five arguments, including the Boolean pVediDatiOlimpoDocFile between the ID and the
        ''' InLinea codes; the proxy sends it as given and the server's reply, a String array, may
        ''' differ in content depending on it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GetDocCollegatiFascDigitali", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocCollegatiFascDigitali(ByVal pSessionID As String, ByVal pIDFascicoloDigitale As Long, ByVal pVediDatiOlimpoDocFile As Boolean, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            ' The Boolean is boxed into the object array and serialized as an XML boolean.
            Dim results() As Object = Me.Invoke("GetDocCollegatiFascDigitali", New Object() {pSessionID, pIDFascicoloDigitale, pVediDatiOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetDocCollegatiFascDigitaliAsync(ByVal pSessionID As String, ByVal pIDFascicoloDigitale As Long, ByVal pVediDatiOlimpoDocFile As Boolean, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.GetDocCollegatiFascDigitaliAsync(pSessionID, pIDFascicoloDigitale, pVediDatiOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same event-based pattern; the array reaches callers through
        ''' GetDocCollegatiFascDigitaliCompleted.
        ''' </summary>
        Public Overloads Sub GetDocCollegatiFascDigitaliAsync(ByVal pSessionID As String, ByVal pIDFascicoloDigitale As Long, ByVal pVediDatiOlimpoDocFile As Boolean, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.GetDocCollegatiFascDigitaliOperationCompleted Is Nothing) Then
                Me.GetDocCollegatiFascDigitaliOperationCompleted = AddressOf Me.OnGetDocCollegatiFascDigitaliOperationCompleted
            End If
            Me.InvokeAsync("GetDocCollegatiFascDigitali", New Object() {pSessionID, pIDFascicoloDigitale, pVediDatiOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetDocCollegatiFascDigitaliOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDocCollegatiFascDigitaliOperationCompleted(ByVal arg As Object)
            ' Base results are passed through unchanged.
            If (Not (Me.GetDocCollegatiFascDigitaliCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDocCollegatiFascDigitaliCompleted(Me, New GetDocCollegatiFascDigitaliCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses a different identity scheme from the InLinea operations: a String
        ''' pIDSessioneProcedura plus an operator ID and password, and the codes pCodEnte and
        ''' pCodAmbiente. The AuthenticationValue header is still attached, so both the header and
        ''' these arguments go out with each call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/NuovaEMail", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NuovaEMail(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreOlimpo As Long, ByVal pPasswordOlimpo As String, ByVal pDestinatari As String, ByVal pOggetto As String, ByVal pAllegati As String, ByVal pTestoMessaggio As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As String
            ' Nine values in declared order; pDestinatari and pAllegati are single strings, so any
            ' list they carry must already be packed into one string by the caller.
            Dim results() As Object = Me.Invoke("NuovaEMail", New Object() {pIDSessioneProcedura, pIDOperatoreOlimpo, pPasswordOlimpo, pDestinatari, pOggetto, pAllegati, pTestoMessaggio, pCodEnte, pCodAmbiente})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub NuovaEMailAsync(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreOlimpo As Long, ByVal pPasswordOlimpo As String, ByVal pDestinatari As String, ByVal pOggetto As String, ByVal pAllegati As String, ByVal pTestoMessaggio As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            Me.NuovaEMailAsync(pIDSessioneProcedura, pIDOperatoreOlimpo, pPasswordOlimpo, pDestinatari, pOggetto, pAllegati, pTestoMessaggio, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is returned in NuovaEMailCompletedEventArgs; the call itself returns before
        ''' the server replies.
        ''' </summary>
        Public Overloads Sub NuovaEMailAsync(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreOlimpo As Long, ByVal pPasswordOlimpo As String, ByVal pDestinatari As String, ByVal pOggetto As String, ByVal pAllegati As String, ByVal pTestoMessaggio As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            If (Me.NuovaEMailOperationCompleted Is Nothing) Then
                Me.NuovaEMailOperationCompleted = AddressOf Me.OnNuovaEMailOperationCompleted
            End If
            Me.InvokeAsync("NuovaEMail", New Object() {pIDSessioneProcedura, pIDOperatoreOlimpo, pPasswordOlimpo, pDestinatari, pOggetto, pAllegati, pTestoMessaggio, pCodEnte, pCodAmbiente}, Me.NuovaEMailOperationCompleted, userState)
        End Sub
        
        Private Sub OnNuovaEMailOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the server's answer to this request is discarded.
            If (Not (Me.NuovaEMailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NuovaEMailCompleted(Me, New NuovaEMailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The pProtocollo argument is a complex type, serialized by the XML serializer from its
        ''' public members, so changing that type's shape changes the request sent here. Like
        ''' NuovaEMail it identifies the caller with a procedure session ID, an operator ID and a
        ''' password.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/ProtocollaSuEgisto", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProtocollaSuEgisto(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreEgisto As Long, ByVal pPasswordEgisto As String, ByVal pProtocollo As Protocollo, ByVal pIDODG As String, ByVal pTipoAnagrafica As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As String
            ' Eight values in declared order; pProtocollo sits in the fourth position between the
            ' password and pIDODG.
            Dim results() As Object = Me.Invoke("ProtocollaSuEgisto", New Object() {pIDSessioneProcedura, pIDOperatoreEgisto, pPasswordEgisto, pProtocollo, pIDODG, pTipoAnagrafica, pCodEnte, pCodAmbiente})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ProtocollaSuEgistoAsync(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreEgisto As Long, ByVal pPasswordEgisto As String, ByVal pProtocollo As Protocollo, ByVal pIDODG As String, ByVal pTipoAnagrafica As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            Me.ProtocollaSuEgistoAsync(pIDSessioneProcedura, pIDOperatoreEgisto, pPasswordEgisto, pProtocollo, pIDODG, pTipoAnagrafica, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern: delegate bound once, InvokeAsync started, String result delivered through
        ''' ProtocollaSuEgistoCompleted.
        ''' </summary>
        Public Overloads Sub ProtocollaSuEgistoAsync(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreEgisto As Long, ByVal pPasswordEgisto As String, ByVal pProtocollo As Protocollo, ByVal pIDODG As String, ByVal pTipoAnagrafica As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            If (Me.ProtocollaSuEgistoOperationCompleted Is Nothing) Then
                Me.ProtocollaSuEgistoOperationCompleted = AddressOf Me.OnProtocollaSuEgistoOperationCompleted
            End If
            Me.InvokeAsync("ProtocollaSuEgisto", New Object() {pIDSessioneProcedura, pIDOperatoreEgisto, pPasswordEgisto, pProtocollo, pIDODG, pTipoAnagrafica, pCodEnte, pCodAmbiente}, Me.ProtocollaSuEgistoOperationCompleted, userState)
        End Sub
        
        Private Sub OnProtocollaSuEgistoOperationCompleted(ByVal arg As Object)
            ' Skipped when no handler is attached.
            If (Not (Me.ProtocollaSuEgistoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ProtocollaSuEgistoCompleted(Me, New ProtocollaSuEgistoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The largest call here, with 25 arguments: operator identity, procedure and document
        ''' descriptors, protocol year and number, counterpart data, file name, description, SHA
        ''' string and the file bytes as base64, then an existing document reference and the ente,
        ''' ambiente and conservation-type codes. Several neighbouring arguments share a type, so
        ''' positions must be kept exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/ArchiviaFileSuOlimpoPerConservaz", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ArchiviaFileSuOlimpoPerConservaz(ByVal pIDOperatoreOlimpo As Long, ByVal pOperatoreOlimpo As String, ByVal pPasswordOlimpo As String, ByVal pTipoProcedura As Integer, ByVal pTipoFunzione As String, ByVal pTipoDocumento As String, ByVal pCodProcedura As String, ByVal pOggetto As String, ByVal pTipoAPI As String, ByVal pNatura As Integer, ByVal pDocData As String, ByVal pProtAnno As Integer, ByVal pProtNum As Long, ByVal pAutore As String, ByVal pMDRagSociale As String, ByVal pMDPartitaIVA As String, ByVal pMDCodFiscale As String, ByVal pNomeFile As String, ByVal pDescrizioneFile As String, ByVal pFileSHA As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pFileBinario() As Byte, ByVal pIDDocRifEsistente As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pTipoConservazione As String) As String
            ' The array has 25 elements matching the 25 parameters one by one; pFileBinario is
            ' element 21 counting from 1, so inserting or removing an argument anywhere before it
            ' shifts everything that follows.
            Dim results() As Object = Me.Invoke("ArchiviaFileSuOlimpoPerConservaz", New Object() {pIDOperatoreOlimpo, pOperatoreOlimpo, pPasswordOlimpo, pTipoProcedura, pTipoFunzione, pTipoDocumento, pCodProcedura, pOggetto, pTipoAPI, pNatura, pDocData, pProtAnno, pProtNum, pAutore, pMDRagSociale, pMDPartitaIVA, pMDCodFiscale, pNomeFile, pDescrizioneFile, pFileSHA, pFileBinario, pIDDocRifEsistente, pCodEnte, pCodAmbiente, pTipoConservazione})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ArchiviaFileSuOlimpoPerConservazAsync(ByVal pIDOperatoreOlimpo As Long, ByVal pOperatoreOlimpo As String, ByVal pPasswordOlimpo As String, ByVal pTipoProcedura As Integer, ByVal pTipoFunzione As String, ByVal pTipoDocumento As String, ByVal pCodProcedura As String, ByVal pOggetto As String, ByVal pTipoAPI As String, ByVal pNatura As Integer, ByVal pDocData As String, ByVal pProtAnno As Integer, ByVal pProtNum As Long, ByVal pAutore As String, ByVal pMDRagSociale As String, ByVal pMDPartitaIVA As String, ByVal pMDCodFiscale As String, ByVal pNomeFile As String, ByVal pDescrizioneFile As String, ByVal pFileSHA As String, ByVal pFileBinario() As Byte, ByVal pIDDocRifEsistente As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pTipoConservazione As String)
            Me.ArchiviaFileSuOlimpoPerConservazAsync(pIDOperatoreOlimpo, pOperatoreOlimpo, pPasswordOlimpo, pTipoProcedura, pTipoFunzione, pTipoDocumento, pCodProcedura, pOggetto, pTipoAPI, pNatura, pDocData, pProtAnno, pProtNum, pAutore, pMDRagSociale, pMDPartitaIVA, pMDCodFiscale, pNomeFile, pDescrizioneFile, pFileSHA, pFileBinario, pIDDocRifEsistente, pCodEnte, pCodAmbiente, pTipoConservazione, Nothing)
        End Sub
        
        ''' <summary>
        ''' The async overloads declare pFileBinario without the base64 attribute; encoding still
        ''' follows the metadata of the blocking method named in InvokeAsync.
        ''' </summary>
        Public Overloads Sub ArchiviaFileSuOlimpoPerConservazAsync(ByVal pIDOperatoreOlimpo As Long, ByVal pOperatoreOlimpo As String, ByVal pPasswordOlimpo As String, ByVal pTipoProcedura As Integer, ByVal pTipoFunzione As String, ByVal pTipoDocumento As String, ByVal pCodProcedura As String, ByVal pOggetto As String, ByVal pTipoAPI As String, ByVal pNatura As Integer, ByVal pDocData As String, ByVal pProtAnno As Integer, ByVal pProtNum As Long, ByVal pAutore As String, ByVal pMDRagSociale As String, ByVal pMDPartitaIVA As String, ByVal pMDCodFiscale As String, ByVal pNomeFile As String, ByVal pDescrizioneFile As String, ByVal pFileSHA As String, ByVal pFileBinario() As Byte, ByVal pIDDocRifEsistente As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pTipoConservazione As String, ByVal userState As Object)
            If (Me.ArchiviaFileSuOlimpoPerConservazOperationCompleted Is Nothing) Then
                Me.ArchiviaFileSuOlimpoPerConservazOperationCompleted = AddressOf Me.OnArchiviaFileSuOlimpoPerConservazOperationCompleted
            End If
            Me.InvokeAsync("ArchiviaFileSuOlimpoPerConservaz", New Object() {pIDOperatoreOlimpo, pOperatoreOlimpo, pPasswordOlimpo, pTipoProcedura, pTipoFunzione, pTipoDocumento, pCodProcedura, pOggetto, pTipoAPI, pNatura, pDocData, pProtAnno, pProtNum, pAutore, pMDRagSociale, pMDPartitaIVA, pMDCodFiscale, pNomeFile, pDescrizioneFile, pFileSHA, pFileBinario, pIDDocRifEsistente, pCodEnte, pCodAmbiente, pTipoConservazione}, Me.ArchiviaFileSuOlimpoPerConservazOperationCompleted, userState)
        End Sub
        
        Private Sub OnArchiviaFileSuOlimpoPerConservazOperationCompleted(ByVal arg As Object)
            ' The String answer reaches callers only through
            ' ArchiviaFileSuOlimpoPerConservazCompleted.
            If (Not (Me.ArchiviaFileSuOlimpoPerConservazCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ArchiviaFileSuOlimpoPerConservazCompleted(Me, New ArchiviaFileSuOlimpoPerConservazCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Twelve arguments describing a batch: operator identity, ente and ambiente codes, the
        ''' ente's VAT and fiscal codes, the calling procedure and its operator, a Long count of
        ''' files sent, a description and a conservation document type. The count is whatever the
        ''' caller passes; it is not derived here from any upload call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/ScriviLottoArchiviazione", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ScriviLottoArchiviazione(ByVal pIDOperatoreOlimpo As Long, ByVal pOperatoreOlimpo As String, ByVal pPasswordOlimpo As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pEntePartitaIVA As String, ByVal pEnteCodFiscale As String, ByVal pNomeProceduraArrivo As String, ByVal pOperatoreProcedura As String, ByVal pTotDocFileInviati As Long, ByVal pDescrLotto As String, ByVal pTipoDocConservazione As String) As String
            ' Twelve values in declared order; pTotDocFileInviati is the only numeric one after
            ' the first.
            Dim results() As Object = Me.Invoke("ScriviLottoArchiviazione", New Object() {pIDOperatoreOlimpo, pOperatoreOlimpo, pPasswordOlimpo, pCodEnte, pCodAmbiente, pEntePartitaIVA, pEnteCodFiscale, pNomeProceduraArrivo, pOperatoreProcedura, pTotDocFileInviati, pDescrLotto, pTipoDocConservazione})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ScriviLottoArchiviazioneAsync(ByVal pIDOperatoreOlimpo As Long, ByVal pOperatoreOlimpo As String, ByVal pPasswordOlimpo As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pEntePartitaIVA As String, ByVal pEnteCodFiscale As String, ByVal pNomeProceduraArrivo As String, ByVal pOperatoreProcedura As String, ByVal pTotDocFileInviati As Long, ByVal pDescrLotto As String, ByVal pTipoDocConservazione As String)
            Me.ScriviLottoArchiviazioneAsync(pIDOperatoreOlimpo, pOperatoreOlimpo, pPasswordOlimpo, pCodEnte, pCodAmbiente, pEntePartitaIVA, pEnteCodFiscale, pNomeProceduraArrivo, pOperatoreProcedura, pTotDocFileInviati, pDescrLotto, pTipoDocConservazione, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other operations; the String result arrives by event.
        ''' </summary>
        Public Overloads Sub ScriviLottoArchiviazioneAsync(ByVal pIDOperatoreOlimpo As Long, ByVal pOperatoreOlimpo As String, ByVal pPasswordOlimpo As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pEntePartitaIVA As String, ByVal pEnteCodFiscale As String, ByVal pNomeProceduraArrivo As String, ByVal pOperatoreProcedura As String, ByVal pTotDocFileInviati As Long, ByVal pDescrLotto As String, ByVal pTipoDocConservazione As String, ByVal userState As Object)
            If (Me.ScriviLottoArchiviazioneOperationCompleted Is Nothing) Then
                Me.ScriviLottoArchiviazioneOperationCompleted = AddressOf Me.OnScriviLottoArchiviazioneOperationCompleted
            End If
            Me.InvokeAsync("ScriviLottoArchiviazione", New Object() {pIDOperatoreOlimpo, pOperatoreOlimpo, pPasswordOlimpo, pCodEnte, pCodAmbiente, pEntePartitaIVA, pEnteCodFiscale, pNomeProceduraArrivo, pOperatoreProcedura, pTotDocFileInviati, pDescrLotto, pTipoDocConservazione}, Me.ScriviLottoArchiviazioneOperationCompleted, userState)
        End Sub
        
        Private Sub OnScriviLottoArchiviazioneOperationCompleted(ByVal arg As Object)
            ' Dropped if nobody handles ScriviLottoArchiviazioneCompleted.
            If (Not (Me.ScriviLottoArchiviazioneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ScriviLottoArchiviazioneCompleted(Me, New ScriviLottoArchiviazioneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five arguments, operator identity plus ente and ambiente codes, and a String reply; it
        ''' shares its first five parameters with ScriviLottoArchiviazione and
        ''' ArchiviaFileSuOlimpoPerConservaz, so it exercises the same credentials with no data
        ''' attached.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/TestaFunzionamento", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TestaFunzionamento(ByVal pIDOperatoreOlimpo As Long, ByVal pOperatoreOlimpo As String, ByVal pPasswordOlimpo As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As String
            ' Server or transport errors are thrown from Invoke, so a caller probing the service
            ' should catch exceptions as well as read the returned String.
            Dim results() As Object = Me.Invoke("TestaFunzionamento", New Object() {pIDOperatoreOlimpo, pOperatoreOlimpo, pPasswordOlimpo, pCodEnte, pCodAmbiente})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TestaFunzionamentoAsync(ByVal pIDOperatoreOlimpo As Long, ByVal pOperatoreOlimpo As String, ByVal pPasswordOlimpo As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            Me.TestaFunzionamentoAsync(pIDOperatoreOlimpo, pOperatoreOlimpo, pPasswordOlimpo, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        ''' <summary>
        ''' In the async form the same errors arrive in the Error member of the event args.
        ''' </summary>
        Public Overloads Sub TestaFunzionamentoAsync(ByVal pIDOperatoreOlimpo As Long, ByVal pOperatoreOlimpo As String, ByVal pPasswordOlimpo As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            If (Me.TestaFunzionamentoOperationCompleted Is Nothing) Then
                Me.TestaFunzionamentoOperationCompleted = AddressOf Me.OnTestaFunzionamentoOperationCompleted
            End If
            Me.InvokeAsync("TestaFunzionamento", New Object() {pIDOperatoreOlimpo, pOperatoreOlimpo, pPasswordOlimpo, pCodEnte, pCodAmbiente}, Me.TestaFunzionamentoOperationCompleted, userState)
        End Sub
        
        Private Sub OnTestaFunzionamentoOperationCompleted(ByVal arg As Object)
            ' Raises TestaFunzionamentoCompleted only when a handler is attached.
            If (Not (Me.TestaFunzionamentoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TestaFunzionamentoCompleted(Me, New TestaFunzionamentoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three strings in, one String out; same signature as GetScanParam, told apart only by the
        ''' operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/ImpostaStatoClientAvviato_INI", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaStatoClientAvviato_INI(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String
            ' The name string here selects the remote operation; it must match the method name
            ' exactly, including the underscore.
            Dim results() As Object = Me.Invoke("ImpostaStatoClientAvviato_INI", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.ImpostaStatoClientAvviato_INIAsync(pSessionID, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns at once.
        ''' </summary>
        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.ImpostaStatoClientAvviato_INIOperationCompleted Is Nothing) Then
                Me.ImpostaStatoClientAvviato_INIOperationCompleted = AddressOf Me.OnImpostaStatoClientAvviato_INIOperationCompleted
            End If
            Me.InvokeAsync("ImpostaStatoClientAvviato_INI", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea}, Me.ImpostaStatoClientAvviato_INIOperationCompleted, userState)
        End Sub
        
        Private Sub OnImpostaStatoClientAvviato_INIOperationCompleted(ByVal arg As Object)
            ' Base results are passed to ImpostaStatoClientAvviato_INICompleted unchanged.
            If (Not (Me.ImpostaStatoClientAvviato_INICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImpostaStatoClientAvviato_INICompleted(Me, New ImpostaStatoClientAvviato_INICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Seven arguments: session, file name, Double size, SHA string, the bytes as base64 and
        ''' the two InLinea codes. Unlike UploadFileSuAmbienteProtetto it takes a file name instead
        ''' of a server path and has no document-file ID, auxiliary ID or text type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/UploadFileScansioniSuAmbienteProtetto", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFileScansioniSuAmbienteProtetto(ByVal pSessionID As String, ByVal pNomeFile As String, ByVal pDimensioneFile As Double, ByVal pSHA As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String
            ' As with the other upload, the request body holds the whole file as base64, about
            ' four thirds of its byte size.
            Dim results() As Object = Me.Invoke("UploadFileScansioniSuAmbienteProtetto", New Object() {pSessionID, pNomeFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UploadFileScansioniSuAmbienteProtettoAsync(ByVal pSessionID As String, ByVal pNomeFile As String, ByVal pDimensioneFile As Double, ByVal pSHA As String, ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.UploadFileScansioniSuAmbienteProtettoAsync(pSessionID, pNomeFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Encoding of FileBinario follows the blocking method's attribute, because InvokeAsync
        ''' serializes by operation name.
        ''' </summary>
        Public Overloads Sub UploadFileScansioniSuAmbienteProtettoAsync(ByVal pSessionID As String, ByVal pNomeFile As String, ByVal pDimensioneFile As Double, ByVal pSHA As String, ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.UploadFileScansioniSuAmbienteProtettoOperationCompleted Is Nothing) Then
                Me.UploadFileScansioniSuAmbienteProtettoOperationCompleted = AddressOf Me.OnUploadFileScansioniSuAmbienteProtettoOperationCompleted
            End If
            Me.InvokeAsync("UploadFileScansioniSuAmbienteProtetto", New Object() {pSessionID, pNomeFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea}, Me.UploadFileScansioniSuAmbienteProtettoOperationCompleted, userState)
        End Sub
        
        Private Sub OnUploadFileScansioniSuAmbienteProtettoOperationCompleted(ByVal arg As Object)
            ' The String answer is delivered only through
            ' UploadFileScansioniSuAmbienteProtettoCompleted.
            If (Not (Me.UploadFileScansioniSuAmbienteProtettoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UploadFileScansioniSuAmbienteProtettoCompleted(Me, New UploadFileScansioniSuAmbienteProtettoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Seven arguments returning a String array. pTipoTesto is an Integer here, while
        ''' UploadFileSuAmbienteProtetto takes a String with the same name, so values cannot be
        ''' passed between the two without conversion. It uses pCodEnte and pCodAmbiente rather than
        ''' the InLinea codes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GetCampiTestoBaseList", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCampiTestoBaseList(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As String()
            ' pVediTuttiCampi is a Boolean sent as given; the shape of the returned array is
            ' decided by the server.
            Dim results() As Object = Me.Invoke("GetCampiTestoBaseList", New Object() {pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnte, pCodAmbiente})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetCampiTestoBaseListAsync(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            Me.GetCampiTestoBaseListAsync(pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same event-based pattern; the array arrives through GetCampiTestoBaseListCompleted.
        ''' </summary>
        Public Overloads Sub GetCampiTestoBaseListAsync(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            If (Me.GetCampiTestoBaseListOperationCompleted Is Nothing) Then
                Me.GetCampiTestoBaseListOperationCompleted = AddressOf Me.OnGetCampiTestoBaseListOperationCompleted
            End If
            Me.InvokeAsync("GetCampiTestoBaseList", New Object() {pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnte, pCodAmbiente}, Me.GetCampiTestoBaseListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCampiTestoBaseListOperationCompleted(ByVal arg As Object)
            ' Skipped when no handler is attached.
            If (Not (Me.GetCampiTestoBaseListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCampiTestoBaseListCompleted(Me, New GetCampiTestoBaseListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only non-Gartevex operation returning a DataSet, rebuilt on the client from the
        ''' reply's schema and data. TopQuery is an Integer and RicercaStringa a Boolean; both are
        ''' sent as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/Selene_ElencoSoggettiRubrica", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Selene_ElencoSoggettiRubrica(ByVal pSessionID As String, ByVal DebitRagSocCognome As String, ByVal DebitNome As String, ByVal DebitCodFiscale As String, ByVal RicercaStringa As Boolean, ByVal TopQuery As Integer, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("Selene_ElencoSoggettiRubrica", New Object() {pSessionID, DebitRagSocCognome, DebitNome, DebitCodFiscale, RicercaStringa, TopQuery, pCodEnte, pCodAmbiente})
            ' A missing value gives Nothing, so callers should check before reading Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Selene_ElencoSoggettiRubricaAsync(ByVal pSessionID As String, ByVal DebitRagSocCognome As String, ByVal DebitNome As String, ByVal DebitCodFiscale As String, ByVal RicercaStringa As Boolean, ByVal TopQuery As Integer, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            Me.Selene_ElencoSoggettiRubricaAsync(pSessionID, DebitRagSocCognome, DebitNome, DebitCodFiscale, RicercaStringa, TopQuery, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        ''' <summary>
        ''' The DataSet arrives through Selene_ElencoSoggettiRubricaCompleted on the captured
        ''' synchronization context, so on a UI thread it can be bound to controls directly in the
        ''' handler.
        ''' </summary>
        Public Overloads Sub Selene_ElencoSoggettiRubricaAsync(ByVal pSessionID As String, ByVal DebitRagSocCognome As String, ByVal DebitNome As String, ByVal DebitCodFiscale As String, ByVal RicercaStringa As Boolean, ByVal TopQuery As Integer, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            If (Me.Selene_ElencoSoggettiRubricaOperationCompleted Is Nothing) Then
                Me.Selene_ElencoSoggettiRubricaOperationCompleted = AddressOf Me.OnSelene_ElencoSoggettiRubricaOperationCompleted
            End If
            Me.InvokeAsync("Selene_ElencoSoggettiRubrica", New Object() {pSessionID, DebitRagSocCognome, DebitNome, DebitCodFiscale, RicercaStringa, TopQuery, pCodEnte, pCodAmbiente}, Me.Selene_ElencoSoggettiRubricaOperationCompleted, userState)
        End Sub
        
        Private Sub OnSelene_ElencoSoggettiRubricaOperationCompleted(ByVal arg As Object)
            ' Base results are passed through unchanged.
            If (Not (Me.Selene_ElencoSoggettiRubricaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Selene_ElencoSoggettiRubricaCompleted(Me, New Selene_ElencoSoggettiRubricaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike every other operation with a session argument, pSessionID is a Long here, so a
        ''' String session ID used elsewhere cannot be passed without conversion. pUltimoAtto is a
        ''' Boolean sent as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/AggiornaDatePubblicazioneAtto", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AggiornaDatePubblicazioneAtto(ByVal pSessionID As Long, ByVal pFileIni As String, ByVal pUltimoAtto As Boolean, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As String
            ' Five values in declared order; the Long session comes first.
            Dim results() As Object = Me.Invoke("AggiornaDatePubblicazioneAtto", New Object() {pSessionID, pFileIni, pUltimoAtto, pCodEnte, pCodAmbiente})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub AggiornaDatePubblicazioneAttoAsync(ByVal pSessionID As Long, ByVal pFileIni As String, ByVal pUltimoAtto As Boolean, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            Me.AggiornaDatePubblicazioneAttoAsync(pSessionID, pFileIni, pUltimoAtto, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern: delegate bound once, call started, String result by event.
        ''' </summary>
        Public Overloads Sub AggiornaDatePubblicazioneAttoAsync(ByVal pSessionID As Long, ByVal pFileIni As String, ByVal pUltimoAtto As Boolean, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            If (Me.AggiornaDatePubblicazioneAttoOperationCompleted Is Nothing) Then
                Me.AggiornaDatePubblicazioneAttoOperationCompleted = AddressOf Me.OnAggiornaDatePubblicazioneAttoOperationCompleted
            End If
            Me.InvokeAsync("AggiornaDatePubblicazioneAtto", New Object() {pSessionID, pFileIni, pUltimoAtto, pCodEnte, pCodAmbiente}, Me.AggiornaDatePubblicazioneAttoOperationCompleted, userState)
        End Sub
        
        Private Sub OnAggiornaDatePubblicazioneAttoOperationCompleted(ByVal arg As Object)
            ' Dropped if nobody handles AggiornaDatePubblicazioneAttoCompleted.
            If (Not (Me.AggiornaDatePubblicazioneAttoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AggiornaDatePubblicazioneAttoCompleted(Me, New AggiornaDatePubblicazioneAttoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation without SoapHeaderAttribute, so AuthenticationValue is not sent with
        ''' this call even when it is set. FileSize is a String, so a numeric size must be converted
        ''' by the caller before the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/ControlloFileUpload", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ControlloFileUpload(ByVal NomeFile As String, ByVal FileSize As String) As String
            ' Two values: file name, then size text.
            Dim results() As Object = Me.Invoke("ControlloFileUpload", New Object() {NomeFile, FileSize})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ControlloFileUploadAsync(ByVal NomeFile As String, ByVal FileSize As String)
            Me.ControlloFileUploadAsync(NomeFile, FileSize, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate and InvokeAsync pattern as the header-bearing operations.
        ''' </summary>
        Public Overloads Sub ControlloFileUploadAsync(ByVal NomeFile As String, ByVal FileSize As String, ByVal userState As Object)
            If (Me.ControlloFileUploadOperationCompleted Is Nothing) Then
                Me.ControlloFileUploadOperationCompleted = AddressOf Me.OnControlloFileUploadOperationCompleted
            End If
            Me.InvokeAsync("ControlloFileUpload", New Object() {NomeFile, FileSize}, Me.ControlloFileUploadOperationCompleted, userState)
        End Sub
        
        Private Sub OnControlloFileUploadOperationCompleted(ByVal arg As Object)
            ' The String reply reaches callers only through ControlloFileUploadCompleted.
            If (Not (Me.ControlloFileUploadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ControlloFileUploadCompleted(Me, New ControlloFileUploadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The five GartevexConnecting operations share the same two parameters and differ only in
        ''' return type: String here, then Boolean, Byte(), DataSet and String(). The bytes are sent
        ''' as base64.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GartevexConnecting", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String
            ' Both values go out in this order, the bytes base64-encoded by the blocking method's
            ' parameter attribute.
            Dim results() As Object = Me.Invoke("GartevexConnecting", New Object() {pConnectingString, FileBinario})
            ' A reply without a value gives Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub GartevexConnectingAsync(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnectingAsync(pConnectingString, FileBinario, Nothing)
        End Sub
        
        ''' <summary>
        ''' The result string arrives through GartevexConnectingCompleted.
        ''' </summary>
        Public Overloads Sub GartevexConnectingAsync(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            ' Binds the completion delegate on first use; the four numbered variants each keep
            ' their own field and handler.
            If (Me.GartevexConnectingOperationCompleted Is Nothing) Then
                Me.GartevexConnectingOperationCompleted = AddressOf Me.OnGartevexConnectingOperationCompleted
            End If
            ' Selected by the exact operation name; the numbered variants differ from this one
            ' only in that string and in their return type.
            Me.InvokeAsync("GartevexConnecting", New Object() {pConnectingString, FileBinario}, Me.GartevexConnectingOperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnectingOperationCompleted(ByVal arg As Object)
            ' Skipped when GartevexConnectingCompleted has no handler.
            If (Not (Me.GartevexConnectingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnectingCompleted(Me, New GartevexConnectingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as GartevexConnecting, but the result is a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GartevexConnecting_1", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_1(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As Boolean
            ' Every variant sends the same two values in the same order.
            Dim results() As Object = Me.Invoke("GartevexConnecting_1", New Object() {pConnectingString, FileBinario})
            ' CType to Boolean on Nothing yields False, so a reply without a value cannot be told
            ' apart from a real False here.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub GartevexConnecting_1Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            ' Passes Nothing as userState, so the completed event will carry no state.
            Me.GartevexConnecting_1Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        ''' <summary>
        ''' The user state is handed back in GartevexConnecting_1Completed.
        ''' </summary>
        Public Overloads Sub GartevexConnecting_1Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_1OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_1OperationCompleted = AddressOf Me.OnGartevexConnecting_1OperationCompleted
            End If
            ' Named GartevexConnecting_1, so the reply is deserialized as a Boolean.
            Me.InvokeAsync("GartevexConnecting_1", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_1OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_1OperationCompleted(ByVal arg As Object)
            ' Raised only when a handler is attached.
            If (Not (Me.GartevexConnecting_1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_1Completed(Me, New GartevexConnecting_1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns bytes: the base64Binary attribute on the return value decodes the reply into a
        ''' Byte array, while the argument bytes are encoded the same way.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GartevexConnecting_2", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_2(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Both directions carry base64, so request and reply each grow to about four thirds of
            ' their byte counts.
            Dim results() As Object = Me.Invoke("GartevexConnecting_2", New Object() {pConnectingString, FileBinario})
            ' Nothing when the reply has no value.
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GartevexConnecting_2Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            ' Passes Nothing as userState.
            Me.GartevexConnecting_2Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        ''' <summary>
        ''' The returned bytes are delivered only through GartevexConnecting_2Completed.
        ''' </summary>
        Public Overloads Sub GartevexConnecting_2Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_2OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_2OperationCompleted = AddressOf Me.OnGartevexConnecting_2OperationCompleted
            End If
            ' The operation name selects the Byte array variant.
            Me.InvokeAsync("GartevexConnecting_2", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_2OperationCompleted(ByVal arg As Object)
            ' Dropped if GartevexConnecting_2Completed has no subscriber.
            If (Not (Me.GartevexConnecting_2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_2Completed(Me, New GartevexConnecting_2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GartevexConnecting_3", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_3(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As System.Data.DataSet
            ' Same two arguments; the reply is rebuilt as a DataSet.
            Dim results() As Object = Me.Invoke("GartevexConnecting_3", New Object() {pConnectingString, FileBinario})
            ' A reply without a value gives Nothing rather than an empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            ' Passes Nothing as userState.
            Me.GartevexConnecting_3Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        ''' <summary>
        ''' The DataSet arrives through GartevexConnecting_3Completed.
        ''' </summary>
        Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_3OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_3OperationCompleted = AddressOf Me.OnGartevexConnecting_3OperationCompleted
            End If
            ' The name GartevexConnecting_3 selects the DataSet variant.
            Me.InvokeAsync("GartevexConnecting_3", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_3OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_3OperationCompleted(ByVal arg As Object)
            ' Raised only when a handler is attached.
            If (Not (Me.GartevexConnecting_3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_3Completed(Me, New GartevexConnecting_3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GartevexConnecting_4", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_4(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String()
            ' Same two arguments; the reply is a String array.
            Dim results() As Object = Me.Invoke("GartevexConnecting_4", New Object() {pConnectingString, FileBinario})
            ' Nothing when the reply has no value, not an empty array.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GartevexConnecting_4Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            ' Passes Nothing as userState.
            Me.GartevexConnecting_4Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        ''' <summary>
        ''' The array arrives through GartevexConnecting_4Completed.
        ''' </summary>
        Public Overloads Sub GartevexConnecting_4Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_4OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_4OperationCompleted = AddressOf Me.OnGartevexConnecting_4OperationCompleted
            End If
            ' The name GartevexConnecting_4 selects the array variant.
            Me.InvokeAsync("GartevexConnecting_4", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_4OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_4OperationCompleted(ByVal arg As Object)
            ' Skipped when GartevexConnecting_4Completed has no subscriber.
            If (Not (Me.GartevexConnecting_4CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_4Completed(Me, New GartevexConnecting_4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which cancels the pending async call started with this
        ''' userState. Calls started through the short overloads carry Nothing and so cannot be
        ''' targeted individually here.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or String.Empty counts as not local and returns before a Uri is built, so
            ' the constructor and the Url setter can call this before any URL is set.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Throws UriFormatException for a relative or malformed string; callers do not catch
            ' it, so it reaches whoever assigned Url or built the proxy.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port 1024 itself counts as local; below it, including a default port 80 or 443
            ' filled in by Uri, the URL is treated as remote.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
