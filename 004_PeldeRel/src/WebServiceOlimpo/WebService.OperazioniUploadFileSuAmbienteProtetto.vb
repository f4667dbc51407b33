' Client-side SOAP proxy calls for a document and file service: upload a file's bytes with size
' and hash, list a document's files, check and edit an open file, create documents, reorder and
' delete files, and read several parameter strings. Each operation has a blocking method that
' passes its arguments to the base class Invoke and casts the first result. A pair of Async
' overloads starts the same call through InvokeAsync with a lazily cached callback delegate. That
' callback wraps the base class result in an operation-specific args object and raises the
' matching Completed event. Every request is a wrapped document/literal message that carries the
' AuthenticationValue member as a SOAP header, so whatever that member holds when a call starts is
' what is sent.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceOlimpo
    
    Partial Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for the DownloadFileSuAmbienteLetturaTemp asynchronous call; the
        ''' base class calls it with an InvokeCompletedEventArgs once a response, a fault or a
        ''' cancellation has arrived.
        ''' </summary>
        Private Sub OnDownloadFileSuAmbienteLetturaTempOperationCompleted(ByVal arg As Object)
            ' By a Visual Basic rule, an event's hidden backing field is the event name plus
            ' Event; testing it for Nothing tells whether any handler is attached, and with none
            ' the result is dropped without building an args object.
            If (Not (Me.DownloadFileSuAmbienteLetturaTempCompletedEvent) Is Nothing) Then
                ' The callback signature only offers Object, so the cast is required; an argument
                ' of any other type would throw InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged, so a failed or
                ' cancelled call still raises the event and handlers must check Error and
                ' Cancelled before reading a result.
                RaiseEvent DownloadFileSuAmbienteLetturaTempCompleted(Me, New DownloadFileSuAmbienteLetturaTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/UploadFileSuAmbienteProtetto", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFileSuAmbienteProtetto(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario As Byte(), ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String) As String
            ' Invoke pairs these values by position with this method's parameters, so the array
            ' order must match the signature exactly. FileBinario is sent as base64 text because
            ' of its attribute, which makes it about a third larger: a 3,000-byte file becomes
            ' 4,000 characters. The calling thread blocks until the reply arrives, and a SOAP
            ' fault or transport error surfaces as an exception.
            Dim results() As Object = Me.Invoke("UploadFileSuAmbienteProtetto", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto})
            ' The wrapped reply holds a single return element, so index 0 is the string result; if
            ' the reply carries no value, this returns Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UploadFileSuAmbienteProtettoAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, ByVal FileBinario As Byte(), ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String)
            ' Starts the upload with Nothing as user state, so handlers cannot tell concurrent
            ' uploads apart by their UserState.
            Me.UploadFileSuAmbienteProtettoAsync(pSessionID, pPathFileServer, pIDOlimpoDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UploadFileSuAmbienteProtettoAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, ByVal FileBinario As Byte(), ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String, ByVal userState As Object)
            ' The delegate is created on first use and then reused, so later async calls share one
            ' callback instead of allocating a new one each time.
            If (Me.UploadFileSuAmbienteProtettoOperationCompleted Is Nothing) Then
                Me.UploadFileSuAmbienteProtettoOperationCompleted = AddressOf Me.OnUploadFileSuAmbienteProtettoOperationCompleted
            End If
            ' InvokeAsync returns at once. It finds the serialization rules by operation name, so
            ' the base64 rule declared on the blocking method's FileBinario parameter applies here
            ' too, even though this overload's parameter has no attribute. userState travels with
            ' the call and comes back in the completion args.
            Me.InvokeAsync("UploadFileSuAmbienteProtetto", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto}, Me.UploadFileSuAmbienteProtettoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class posts this callback through its asynchronous operation, so on a thread
        ''' with a synchronization context, such as a UI thread, handlers run on that context rather
        ''' than on a network thread.
        ''' </summary>
        Private Sub OnUploadFileSuAmbienteProtettoOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadFileSuAmbienteProtettoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole results array goes to the args object; the upload's string reply sits
                ' at its index 0, as in the blocking method.
                RaiseEvent UploadFileSuAmbienteProtettoCompleted(Me, New UploadFileSuAmbienteProtettoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/GetDocFileList", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocFileList(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            ' Four values go out: the session, the document id and the two codes. Their order must
            ' follow the signature, because the base class matches them to parameters by position.
            Dim results() As Object = Me.Invoke("GetDocFileList", New Object() {pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea})
            ' The reply is read as an array of strings. If the reply carries no value, results(0)
            ' is Nothing and so is the array returned here, so callers should check for it before
            ' looping.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDocFileListAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' Passes Nothing as state, so the listing's outcome reaches only subscribers of
            ' GetDocFileListCompleted, with no state to tell calls apart.
            Me.GetDocFileListAsync(pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDocFileListAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' If two threads start the first call at the same moment, both may assign this field;
            ' both point at the same method, so either delegate works.
            If (Me.GetDocFileListOperationCompleted Is Nothing) Then
                Me.GetDocFileListOperationCompleted = AddressOf Me.OnGetDocFileListOperationCompleted
            End If
            ' Several listings may be in flight at once; they all share this one callback and are
            ' told apart only by the userState each one carries back.
            Me.InvokeAsync("GetDocFileList", New Object() {pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetDocFileListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetDocFileListCompleted with an args object built from the base class result, so
        ''' subscribers get this operation's args type rather than the raw callback argument.
        ''' </summary>
        Private Sub OnGetDocFileListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDocFileListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised even when the call failed or was cancelled; in those cases Error or
                ' Cancelled is set and the results array may hold nothing usable.
                RaiseEvent GetDocFileListCompleted(Me, New GetDocFileListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/TestaDocFileAperto", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TestaDocFileAperto(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pByPassaSeApertoDaMe As Boolean) As String
            ' pByPassaSeApertoDaMe is serialized as an xs:boolean element, true or false, and sits
            ' fifth in the array as it does in the signature.
            Dim results() As Object = Me.Invoke("TestaDocFileAperto", New Object() {pSessionID, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea, pByPassaSeApertoDaMe})
            ' The outcome of the check comes back as a string rather than a Boolean, so callers
            ' must interpret its text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TestaDocFileApertoAsync(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pByPassaSeApertoDaMe As Boolean)
            ' Forwards to the state-taking overload with Nothing, so there is one code path for
            ' starting the check.
            Me.TestaDocFileApertoAsync(pSessionID, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea, pByPassaSeApertoDaMe, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TestaDocFileApertoAsync(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pByPassaSeApertoDaMe As Boolean, ByVal userState As Object)
            ' Because the field keeps its delegate, a single subscription to
            ' TestaDocFileApertoCompleted covers every later call on this proxy instance.
            If (Me.TestaDocFileApertoOperationCompleted Is Nothing) Then
                Me.TestaDocFileApertoOperationCompleted = AddressOf Me.OnTestaDocFileApertoOperationCompleted
            End If
            ' The callback passed here is the field's value, which the lines above have just
            ' ensured is not Nothing.
            Me.InvokeAsync("TestaDocFileAperto", New Object() {pSessionID, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea, pByPassaSeApertoDaMe}, Me.TestaDocFileApertoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the raw callback argument into TestaDocFileApertoCompletedEventArgs, but only
        ''' when someone is listening.
        ''' </summary>
        Private Sub OnTestaDocFileApertoOperationCompleted(ByVal arg As Object)
            If (Not (Me.TestaDocFileApertoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four values are copied in the same order as in the other completion
                ' handlers, so the args object sees the base class outcome unchanged.
                RaiseEvent TestaDocFileApertoCompleted(Me, New TestaDocFileApertoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/InsertNewDoc", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InsertNewDoc(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal Descrizione As String, ByVal Tipo As String, ByVal pIDDocRif As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDMittDest As Long, ByVal pIDSedeMD As Long) As String
            ' Nine values, mixing Long ids and strings. Swapping two Long values in the array,
            ' such as pIDDocRif and pIDMittDest, would still compile and serialize, but each id
            ' would travel under the other's element name.
            Dim results() As Object = Me.Invoke("InsertNewDoc", New Object() {pSessionID, pIDOlimpoDoc, Descrizione, Tipo, pIDDocRif, pCodEnteInLinea, pCodAmbienteInLinea, pIDMittDest, pIDSedeMD})
            ' The created document is reported back only as a string; this method does not parse
            ' it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub InsertNewDocAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal Descrizione As String, ByVal Tipo As String, ByVal pIDDocRif As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDMittDest As Long, ByVal pIDSedeMD As Long)
            ' Nothing as state means a handler cannot match a reply to the particular insert that
            ' caused it when several run at once.
            Me.InsertNewDocAsync(pSessionID, pIDOlimpoDoc, Descrizione, Tipo, pIDDocRif, pCodEnteInLinea, pCodAmbienteInLinea, pIDMittDest, pIDSedeMD, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InsertNewDocAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal Descrizione As String, ByVal Tipo As String, ByVal pIDDocRif As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDMittDest As Long, ByVal pIDSedeMD As Long, ByVal userState As Object)
            ' Set at most once per instance in normal use; later inserts skip this branch and
            ' reuse the stored delegate.
            If (Me.InsertNewDocOperationCompleted Is Nothing) Then
                Me.InsertNewDocOperationCompleted = AddressOf Me.OnInsertNewDocOperationCompleted
            End If
            ' The same nine values go out in the same order as in the blocking InsertNewDoc, so
            ' both paths send identical requests.
            Me.InvokeAsync("InsertNewDoc", New Object() {pSessionID, pIDOlimpoDoc, Descrizione, Tipo, pIDDocRif, pCodEnteInLinea, pCodAmbienteInLinea, pIDMittDest, pIDSedeMD}, Me.InsertNewDocOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handler for the insert's completion; it does nothing if InsertNewDocCompleted has no
        ''' subscribers.
        ''' </summary>
        Private Sub OnInsertNewDocOperationCompleted(ByVal arg As Object)
            If (Not (Me.InsertNewDocCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args carry the untouched results array, so the string reply is still at its
                ' index 0.
                RaiseEvent InsertNewDocCompleted(Me, New InsertNewDocCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/GetScanParam", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetScanParam(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String
            ' The request carries only the session and the two codes, with no document or file id.
            Dim results() As Object = Me.Invoke("GetScanParam", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea})
            ' The parameters come back as one string; any structure inside it is left to the
            ' caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetScanParamAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' Forwards with Nothing as state, so the event's UserState is Nothing.
            Me.GetScanParamAsync(pSessionID, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetScanParamAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' The cached delegate targets OnGetScanParamOperationCompleted, which ties every
            ' completion of this operation to the GetScanParamCompleted event.
            If (Me.GetScanParamOperationCompleted Is Nothing) Then
                Me.GetScanParamOperationCompleted = AddressOf Me.OnGetScanParamOperationCompleted
            End If
            ' The operation name passed here must equal the blocking method's name, because the
            ' base class uses it to find the SOAP action and the message layout.
            Me.InvokeAsync("GetScanParam", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetScanParamOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished GetScanParam call, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnGetScanParamOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetScanParamCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds GetScanParamCompletedEventArgs from the four base class values and raises
                ' the event with this proxy as sender.
                RaiseEvent GetScanParamCompleted(Me, New GetScanParamCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/GetFrasePDFAutomatizzato", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFrasePDFAutomatizzato(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String
            ' Same three inputs as GetScanParam, but a different SOAP action, so the service
            ' answers with another string.
            Dim results() As Object = Me.Invoke("GetFrasePDFAutomatizzato", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea})
            ' The first and only return element is cast to String; a reply with no value gives
            ' Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFrasePDFAutomatizzatoAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' State-free shortcut for the async request; it adds no behavior of its own.
            Me.GetFrasePDFAutomatizzatoAsync(pSessionID, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFrasePDFAutomatizzatoAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' Each operation keeps its own delegate field, so this operation's completions cannot
            ' reach another operation's event.
            If (Me.GetFrasePDFAutomatizzatoOperationCompleted Is Nothing) Then
                Me.GetFrasePDFAutomatizzatoOperationCompleted = AddressOf Me.OnGetFrasePDFAutomatizzatoOperationCompleted
            End If
            ' Returns before the reply arrives; the outcome is reported only through
            ' GetFrasePDFAutomatizzatoCompleted.
            Me.InvokeAsync("GetFrasePDFAutomatizzato", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetFrasePDFAutomatizzatoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Translates the finished call into GetFrasePDFAutomatizzatoCompletedEventArgs for
        ''' subscribers.
        ''' </summary>
        Private Sub OnGetFrasePDFAutomatizzatoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFrasePDFAutomatizzatoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Sender is this proxy, so one handler shared by several proxy instances can tell
                ' them apart.
                RaiseEvent GetFrasePDFAutomatizzatoCompleted(Me, New GetFrasePDFAutomatizzatoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/GetElencoFascDigitali", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetElencoFascDigitali(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            ' The request has the same shape as GetDocFileList (session, document id and the two
            ' codes) but targets a different SOAP action.
            Dim results() As Object = Me.Invoke("GetElencoFascDigitali", New Object() {pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea})
            ' As with the other list calls, an absent reply value gives Nothing rather than an
            ' empty array.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetElencoFascDigitaliAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' Nothing as userState; completion is signalled only through
            ' GetElencoFascDigitaliCompleted.
            Me.GetElencoFascDigitaliAsync(pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetElencoFascDigitaliAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' The delegate is created on first use only; reassigning it is unnecessary because it
            ' always points at the same method.
            If (Me.GetElencoFascDigitaliOperationCompleted Is Nothing) Then
                Me.GetElencoFascDigitaliOperationCompleted = AddressOf Me.OnGetElencoFascDigitaliOperationCompleted
            End If
            ' userState is returned unchanged in the args, so callers can attach any object to
            ' recognise their own reply.
            Me.InvokeAsync("GetElencoFascDigitali", New Object() {pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetElencoFascDigitaliOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the base class outcome for GetElencoFascDigitaliCompleted subscribers.
        ''' </summary>
        Private Sub OnGetElencoFascDigitaliOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetElencoFascDigitaliCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array goes into the args as it is; the string array sits at index 0.
                RaiseEvent GetElencoFascDigitaliCompleted(Me, New GetElencoFascDigitaliCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/EliminaFile", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EliminaFile(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String
            ' Deletion is addressed by a file id, not a document id, together with the session and
            ' the two codes.
            Dim results() As Object = Me.Invoke("EliminaFile", New Object() {pSessionID, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea})
            ' The service's reply to the deletion comes back as a plain string, and no exception
            ' is raised for it unless the call itself faults.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub EliminaFileAsync(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' Forwards with Nothing as state, which leaves the deletion indistinguishable from
            ' others in flight.
            Me.EliminaFileAsync(pSessionID, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EliminaFileAsync(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' Ensures a callback exists before InvokeAsync is called, because the base class needs
            ' one to report the outcome.
            If (Me.EliminaFileOperationCompleted Is Nothing) Then
                Me.EliminaFileOperationCompleted = AddressOf Me.OnEliminaFileOperationCompleted
            End If
            ' The four values are in signature order; a different order would send each value
            ' under another parameter's element name.
            Me.InvokeAsync("EliminaFile", New Object() {pSessionID, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea}, Me.EliminaFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for EliminaFile; it skips all work when no handler is attached.
        ''' </summary>
        Private Sub OnEliminaFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.EliminaFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EliminaFileCompleted(Me, New EliminaFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/GetDettagliFileAperto", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDettagliFileAperto(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            ' Reads details for one file by its file id; the request matches EliminaFile in shape
            ' but not in action.
            Dim results() As Object = Me.Invoke("GetDettagliFileAperto", New Object() {pSessionID, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea})
            ' The details come back as an array of strings whose layout is set by the service, not
            ' by this proxy.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDettagliFileApertoAsync(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' Starts the async read with Nothing as state.
            Me.GetDettagliFileApertoAsync(pSessionID, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDettagliFileApertoAsync(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' The field is filled once and then reused, so
            ' OnGetDettagliFileApertoOperationCompleted handles every completion of this
            ' operation.
            If (Me.GetDettagliFileApertoOperationCompleted Is Nothing) Then
                Me.GetDettagliFileApertoOperationCompleted = AddressOf Me.OnGetDettagliFileApertoOperationCompleted
            End If
            ' The same four values as the blocking method, in the same order.
            Me.InvokeAsync("GetDettagliFileAperto", New Object() {pSessionID, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetDettagliFileApertoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Hands the finished read to GetDettagliFileApertoCompleted subscribers through a typed
        ''' args object.
        ''' </summary>
        Private Sub OnGetDettagliFileApertoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDettagliFileApertoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDettagliFileApertoCompleted(Me, New GetDettagliFileApertoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/SetDettagliFileAperto", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetDettagliFileAperto(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pDescrizione As String, ByVal pProgressivo As String, ByVal pTipoTesto As String, ByVal pNomeFile As String, ByVal pPercorsoFile As String, ByVal pIDMittDest As Long, ByVal pIDSedeMD As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String
            ' Eleven values: the file id, text fields including pProgressivo as a string, two Long
            ' ids and the two codes. Their order must stay aligned with the signature, because the
            ' base class matches values to parameters by position only.
            Dim results() As Object = Me.Invoke("SetDettagliFileAperto", New Object() {pSessionID, pIDOlimpoDocFile, pDescrizione, pProgressivo, pTipoTesto, pNomeFile, pPercorsoFile, pIDMittDest, pIDSedeMD, pCodEnteInLinea, pCodAmbienteInLinea})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetDettagliFileApertoAsync(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pDescrizione As String, ByVal pProgressivo As String, ByVal pTipoTesto As String, ByVal pNomeFile As String, ByVal pPercorsoFile As String, ByVal pIDMittDest As Long, ByVal pIDSedeMD As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' Forwards all eleven values plus Nothing as state to the full overload.
            Me.SetDettagliFileApertoAsync(pSessionID, pIDOlimpoDocFile, pDescrizione, pProgressivo, pTipoTesto, pNomeFile, pPercorsoFile, pIDMittDest, pIDSedeMD, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetDettagliFileApertoAsync(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pDescrizione As String, ByVal pProgressivo As String, ByVal pTipoTesto As String, ByVal pNomeFile As String, ByVal pPercorsoFile As String, ByVal pIDMittDest As Long, ByVal pIDSedeMD As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' The callback is created on the first async write and reused for later ones.
            If (Me.SetDettagliFileApertoOperationCompleted Is Nothing) Then
                Me.SetDettagliFileApertoOperationCompleted = AddressOf Me.OnSetDettagliFileApertoOperationCompleted
            End If
            ' The argument array repeats the blocking method's order exactly, so both paths
            ' produce the same request.
            Me.InvokeAsync("SetDettagliFileAperto", New Object() {pSessionID, pIDOlimpoDocFile, pDescrizione, pProgressivo, pTipoTesto, pNomeFile, pPercorsoFile, pIDMittDest, pIDSedeMD, pCodEnteInLinea, pCodAmbienteInLinea}, Me.SetDettagliFileApertoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Reports the finished write to SetDettagliFileApertoCompleted subscribers, including
        ''' failures through Error.
        ''' </summary>
        Private Sub OnSetDettagliFileApertoOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetDettagliFileApertoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetDettagliFileApertoCompleted(Me, New SetDettagliFileApertoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/OrdinaFile", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OrdinaFile(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pIDOlimpoDoc As Long, ByVal NuovoProgressivo As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String
            ' Both the file id and its document id are sent, and the new position travels as the
            ' string NuovoProgressivo, not as a number.
            Dim results() As Object = Me.Invoke("OrdinaFile", New Object() {pSessionID, pIDOlimpoDocFile, pIDOlimpoDoc, NuovoProgressivo, pCodEnteInLinea, pCodAmbienteInLinea})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OrdinaFileAsync(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pIDOlimpoDoc As Long, ByVal NuovoProgressivo As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' Shortcut that passes Nothing as state to the full OrdinaFileAsync.
            Me.OrdinaFileAsync(pSessionID, pIDOlimpoDocFile, pIDOlimpoDoc, NuovoProgressivo, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OrdinaFileAsync(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pIDOlimpoDoc As Long, ByVal NuovoProgressivo As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' The cached delegate routes every reorder completion to OrdinaFileCompleted.
            If (Me.OrdinaFileOperationCompleted Is Nothing) Then
                Me.OrdinaFileOperationCompleted = AddressOf Me.OnOrdinaFileOperationCompleted
            End If
            ' Six values in signature order; the call returns at once and the reply arrives
            ' through the callback.
            Me.InvokeAsync("OrdinaFile", New Object() {pSessionID, pIDOlimpoDocFile, pIDOlimpoDoc, NuovoProgressivo, pCodEnteInLinea, pCodAmbienteInLinea}, Me.OrdinaFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the reorder outcome for OrdinaFileCompleted subscribers.
        ''' </summary>
        Private Sub OnOrdinaFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.OrdinaFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OrdinaFileCompleted(Me, New OrdinaFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/GetOlimpoDocumentiParam", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOlimpoDocumentiParam(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String
            ' Asks for parameters tied to one document id, sent with the session and the two codes
            ' in signature order.
            Dim results() As Object = Me.Invoke("GetOlimpoDocumentiParam", New Object() {pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea})
            ' The reply is a single string taken from index 0; if it carries no value, this
            ' returns Nothing.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
