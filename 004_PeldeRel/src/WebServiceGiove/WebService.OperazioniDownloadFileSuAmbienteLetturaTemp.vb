Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceGiove
    
    Partial Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' When several asynchronous calls are outstanding on one instance at the same time, each
        ''' needs its own userState. Passing one that is still pending makes InvokeAsync throw.
        ''' </summary>
        Public Overloads Sub DownloadFileSuAmbienteLavoroTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' The callback delegate is built on the first asynchronous call and reused by every
            ' later one on this instance.
            If (Me.DownloadFileSuAmbienteLavoroTempOperationCompleted Is Nothing) Then
                Me.DownloadFileSuAmbienteLavoroTempOperationCompleted = AddressOf Me.OnDownloadFileSuAmbienteLavoroTempOperationCompleted
            End If
            ' InvokeAsync serializes this array by position against the parameters of the method
            ' named in its first argument. The array must keep that method's count and order. The
            ' Long id sits third here, between the path and the two codes.
            Me.InvokeAsync("DownloadFileSuAmbienteLavoroTemp", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea}, Me.DownloadFileSuAmbienteLavoroTempOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This runs when the request ends, whether it succeeded, failed or was cancelled. With the
        ''' event-based pattern it is raised on the context that was current when the call started,
        ''' so a call begun on the Windows Forms UI thread completes there.
        ''' </summary>
        Private Sub OnDownloadFileSuAmbienteLavoroTempOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the outcome is discarded without notice, including any
            ' error.
            If (Not (Me.DownloadFileSuAmbienteLavoroTempCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync hands its callback an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error and Cancelled are passed through unchanged. Handlers must look at
                ' Error and Cancelled before reading the result.
                RaiseEvent DownloadFileSuAmbienteLavoroTempCompleted(Me, New DownloadFileSuAmbienteLavoroTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' With Wrapped literal style the SOAP action, the request and response namespaces and
        ''' every parameter name go on the wire as written. Renaming a parameter or changing either
        ''' URI changes the message the service receives. The header comes from the member named
        ''' AuthenticationValue at call time, so that member must be set before the call and must
        ''' keep that name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/DownloadFileSuAmbienteLetturaTemp", RequestNamespace:="http://www.talvazo2001.it/", ResponseNamespace:="http://www.talvazo2001.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFileSuAmbienteLetturaTemp(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' This blocks the calling thread until the response arrives or the proxy's Timeout
            ' expires, so a call made on the UI thread freezes the form meanwhile. A SOAP fault
            ' from the service surfaces as a SoapException.
            Dim results() As Object = Me.Invoke("DownloadFileSuAmbienteLetturaTemp", New Object() {pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea})
            ' The serializer decodes the base64 text of the single return element into this array
            ' before the cast.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Forwards to the five-argument overload with Nothing as userState. The completion handler
        ''' then gets no token with which to tell overlapping calls of this kind apart.
        ''' </summary>
        Public Overloads Sub DownloadFileSuAmbienteLetturaTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.DownloadFileSuAmbienteLetturaTempAsync(pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the non-blocking form of the read-area download and returns at once. The byte
        ''' array arrives later through DownloadFileSuAmbienteLetturaTempCompleted, not as a return
        ''' value. The four arguments match the synchronous method above in count and order, with no
        ''' Long id between the path and the codes.
        ''' </summary>
        Public Overloads Sub DownloadFileSuAmbienteLetturaTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' The field is Nothing until the first asynchronous call on this instance, so the
            ' delegate is bound once and reused by every later call of this operation.
            If (Me.DownloadFileSuAmbienteLetturaTempOperationCompleted Is Nothing) Then
                Me.DownloadFileSuAmbienteLetturaTempOperationCompleted = AddressOf Me.OnDownloadFileSuAmbienteLetturaTempOperationCompleted
            End If
            ' InvokeAsync uses the operation name string to find the synchronous method of that
            ' name and read its SOAP attributes, so the string must match that method's name
            ' exactly. A misspelling compiles and only fails at run time.
            Me.InvokeAsync("DownloadFileSuAmbienteLetturaTemp", New Object() {pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea}, Me.DownloadFileSuAmbienteLetturaTempOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync calls this target when the request ends. It turns the framework's generic
        ''' completion data into this operation's own typed event.
        ''' </summary>
        Private Sub OnDownloadFileSuAmbienteLetturaTempOperationCompleted(ByVal arg As Object)
            ' DownloadFileSuAmbienteLetturaTempCompletedEvent is the hidden delegate field Visual
            ' Basic creates for the event. It stays Nothing until a handler is attached with
            ' AddHandler or Handles.
            If (Not (Me.DownloadFileSuAmbienteLetturaTempCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' invokeArgs.Results is the whole result array, whose first slot holds the Byte()
                ' reply. It is passed on together with the error, the cancel flag and the caller's
                ' userState, so a handler can match the event to the call that started it.
                RaiseEvent DownloadFileSuAmbienteLetturaTempCompleted(Me, New DownloadFileSuAmbienteLetturaTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one whole file in a single request. FileBinario is held in memory and goes out as
        ''' base64 text of about four characters per three bytes, so a 3,000,000-byte file travels
        ''' as roughly 4,000,000 characters and must arrive within the proxy's Timeout. The reply is
        ''' a String that this method hands back unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/UploadFileSuAmbienteProtetto", RequestNamespace:="http://www.talvazo2001.it/", ResponseNamespace:="http://www.talvazo2001.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFileSuAmbienteProtetto(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String) As String
            ' pDimensioneFile and pSHA go out exactly as passed. Nothing here derives them from
            ' FileBinario or compares them with it, so keeping the three values consistent is up
            ' to the caller. This method also does no check on FileBinario for Nothing or length
            ' before sending.
            Dim results() As Object = Me.Invoke("UploadFileSuAmbienteProtetto", New Object() {pSessionID, pPathFileServer, pIDDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto})
            ' Invoke returns one slot for the return value plus one per ByRef parameter. With no
            ' ByRef parameters, slot 0 is the only one. If that slot is Nothing, CType passes
            ' Nothing through rather than throwing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This overload carries no serialization attributes. The base64 encoding and the SOAP
        ''' action come from the synchronous method of the same operation name, which InvokeAsync
        ''' looks up.
        ''' </summary>
        Public Overloads Sub UploadFileSuAmbienteProtettoAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String)
            ' Forwards with Nothing as userState. The ten values keep the synchronous order
            ' unchanged.
            Me.UploadFileSuAmbienteProtettoAsync(pSessionID, pPathFileServer, pIDDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto, Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes the same ten values as the blocking upload plus userState. The String reply comes
        ''' back later through UploadFileSuAmbienteProtettoCompleted, not from this Sub.
        ''' </summary>
        Public Overloads Sub UploadFileSuAmbienteProtettoAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String, ByVal userState As Object)
            ' Binding the callback lazily means an instance that only ever uploads synchronously
            ' never creates this delegate.
            If (Me.UploadFileSuAmbienteProtettoOperationCompleted Is Nothing) Then
                Me.UploadFileSuAmbienteProtettoOperationCompleted = AddressOf Me.OnUploadFileSuAmbienteProtettoOperationCompleted
            End If
            ' The ten arguments must stay in the synchronous signature's order. pIDDocFile and
            ' pIDAus are both Long, so swapping them compiles but sends each value in the other's
            ' element.
            Me.InvokeAsync("UploadFileSuAmbienteProtetto", New Object() {pSessionID, pPathFileServer, pIDDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto}, Me.UploadFileSuAmbienteProtettoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished upload request, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnUploadFileSuAmbienteProtettoOperationCompleted(ByVal arg As Object)
            ' UploadFileSuAmbienteProtettoCompletedEvent is the compiler-made backing field of the
            ' event. Testing it avoids building event args that no handler would read.
            If (Not (Me.UploadFileSuAmbienteProtettoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The upload's String reply stays inside Results, at index 0, when it is handed to
                ' the typed event args.
                RaiseEvent UploadFileSuAmbienteProtettoCompleted(Me, New UploadFileSuAmbienteProtettoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no parameters from the caller. Beyond the operation element, the
        ''' AuthenticationValue header is the only data the request carries.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/ImpostaStatoClientAvviato", RequestNamespace:="http://www.talvazo2001.it/", ResponseNamespace:="http://www.talvazo2001.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaStatoClientAvviato() As String
            ' New Object(-1) {} declares an upper bound of -1, which is an array with zero
            ' elements. The request body therefore carries the operation element with no children.
            Dim results() As Object = Me.Invoke("ImpostaStatoClientAvviato", New Object(-1) {})
            ' The empty request still yields a one-slot result array, and slot 0 is the String the
            ' service returned.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passing Nothing as userState keeps this parameterless form compatible with the overload
        ''' that takes a token.
        ''' </summary>
        Public Overloads Sub ImpostaStatoClientAvviatoAsync()
            Me.ImpostaStatoClientAvviatoAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The token passed here comes back unchanged in the completed event's args. It is the only
        ''' link between this call and its completion.
        ''' </summary>
        Public Overloads Sub ImpostaStatoClientAvviatoAsync(ByVal userState As Object)
            ' The check-then-assign runs on the calling thread before InvokeAsync, so the callback
            ' exists by the time the request can finish.
            If (Me.ImpostaStatoClientAvviatoOperationCompleted Is Nothing) Then
                Me.ImpostaStatoClientAvviatoOperationCompleted = AddressOf Me.OnImpostaStatoClientAvviatoOperationCompleted
            End If
            ' This is the same empty argument array as the synchronous call, so both paths send an
            ' identical request.
            Me.InvokeAsync("ImpostaStatoClientAvviato", New Object(-1) {}, Me.ImpostaStatoClientAvviatoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unwraps the completion data for the parameterless status call and raises the typed
        ''' event.
        ''' </summary>
        Private Sub OnImpostaStatoClientAvviatoOperationCompleted(ByVal arg As Object)
            ' With no subscriber, no event args are built for this completion.
            If (Not (Me.ImpostaStatoClientAvviatoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries the String reply at index 0. Error and Cancelled are copied as
                ' they are, with no retry or translation.
                RaiseEvent ImpostaStatoClientAvviatoCompleted(Me, New ImpostaStatoClientAvviatoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the parameterless form above, this operation sends three String values under
        ''' their own element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/ImpostaStatoClientAvviato_INI", RequestNamespace:="http://www.talvazo2001.it/", ResponseNamespace:="http://www.talvazo2001.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaStatoClientAvviato_INI(ByVal IDSessioneGiove As String, ByVal DirEnteGiove As String, ByVal pCodAmbienteInLinea As String) As String
            ' All three arguments are String, so reordering the array compiles yet sends each
            ' value under the wrong element. The order must stay IDSessioneGiove, DirEnteGiove,
            ' pCodAmbienteInLinea.
            Dim results() As Object = Me.Invoke("ImpostaStatoClientAvviato_INI", New Object() {IDSessioneGiove, DirEnteGiove, pCodAmbienteInLinea})
            ' Slot 0 holds the String reply. A Nothing slot comes back as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState, so completions from several such calls cannot be told
        ''' apart by token.
        ''' </summary>
        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal IDSessioneGiove As String, ByVal DirEnteGiove As String, ByVal pCodAmbienteInLinea As String)
            Me.ImpostaStatoClientAvviato_INIAsync(IDSessioneGiove, DirEnteGiove, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same three Strings, in the same order, as the blocking call, followed by the caller's
        ''' token.
        ''' </summary>
        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal IDSessioneGiove As String, ByVal DirEnteGiove As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.ImpostaStatoClientAvviato_INIOperationCompleted Is Nothing) Then
                Me.ImpostaStatoClientAvviato_INIOperationCompleted = AddressOf Me.OnImpostaStatoClientAvviato_INIOperationCompleted
            End If
            ' The operation name string ties this call to the synchronous method's attributes,
            ' including its SOAP action and namespaces.
            Me.InvokeAsync("ImpostaStatoClientAvviato_INI", New Object() {IDSessioneGiove, DirEnteGiove, pCodAmbienteInLinea}, Me.ImpostaStatoClientAvviato_INIOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ImpostaStatoClientAvviato_INICompleted for the finished request.
        ''' </summary>
        Private Sub OnImpostaStatoClientAvviato_INIOperationCompleted(ByVal arg As Object)
            If (Not (Me.ImpostaStatoClientAvviato_INICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply String sits in Results at index 0 and reaches the handler through the
                ' typed args.
                RaiseEvent ImpostaStatoClientAvviato_INICompleted(Me, New ImpostaStatoClientAvviato_INICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a String array read from the single return element of the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GetDocFileList", RequestNamespace:="http://www.talvazo2001.it/", ResponseNamespace:="http://www.talvazo2001.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocFileList(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            ' pIDOlimpoDoc is a Long and goes out as an integer element named exactly
            ' pIDOlimpoDoc. The wire name comes from the parameter name written here.
            Dim results() As Object = Me.Invoke("GetDocFileList", New Object() {pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea})
            ' The cast needs slot 0 to be a String array. If the slot is Nothing the result is
            ' Nothing, so a caller that loops over the list should check for Nothing first.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Forwards the four values with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetDocFileListAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.GetDocFileListAsync(pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the list request and returns at once. The array is delivered through
        ''' GetDocFileListCompleted.
        ''' </summary>
        Public Overloads Sub GetDocFileListAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' The delegate is made once per instance and shared by every later GetDocFileList
            ' asynchronous call.
            If (Me.GetDocFileListOperationCompleted Is Nothing) Then
                Me.GetDocFileListOperationCompleted = AddressOf Me.OnGetDocFileListOperationCompleted
            End If
            ' The argument array mirrors the synchronous signature, with the Long id second, after
            ' pSessionID.
            Me.InvokeAsync("GetDocFileList", New Object() {pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetDocFileListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the generic completion data for the list request into GetDocFileListCompleted.
        ''' </summary>
        Private Sub OnGetDocFileListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDocFileListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String() reply stays inside Results, at index 0.
                RaiseEvent GetDocFileListCompleted(Me, New GetDocFileListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here IDSessioneGiove is a Long and comes after DirEnteGiove.
        ''' ImpostaStatoClientAvviato_INI takes IDSessioneGiove as a String and puts it first. Each
        ''' element's type follows its own method signature, so a session id held as "42" for that
        ''' call must be passed as 42 here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/ImpostaStatoFirmatoDocumentoSiopePLUS_INI", RequestNamespace:="http://www.talvazo2001.it/", ResponseNamespace:="http://www.talvazo2001.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaStatoFirmatoDocumentoSiopePLUS_INI(ByVal DirEnteGiove As String, ByVal IDSessioneGiove As Long) As String
            ' The order DirEnteGiove then IDSessioneGiove must match the signature, because
            ' InvokeAsync and Invoke map values by position.
            Dim results() As Object = Me.Invoke("ImpostaStatoFirmatoDocumentoSiopePLUS_INI", New Object() {DirEnteGiove, IDSessioneGiove})
            ' The reply String is returned unchanged. Interpreting it is left to the caller.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub ImpostaStatoFirmatoDocumentoSiopePLUS_INIAsync(ByVal DirEnteGiove As String, ByVal IDSessioneGiove As Long)
            Me.ImpostaStatoFirmatoDocumentoSiopePLUS_INIAsync(DirEnteGiove, IDSessioneGiove, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same two values, in the same order, as the blocking form, followed by the caller's
        ''' token.
        ''' </summary>
        Public Overloads Sub ImpostaStatoFirmatoDocumentoSiopePLUS_INIAsync(ByVal DirEnteGiove As String, ByVal IDSessioneGiove As Long, ByVal userState As Object)
            If (Me.ImpostaStatoFirmatoDocumentoSiopePLUS_INIOperationCompleted Is Nothing) Then
                Me.ImpostaStatoFirmatoDocumentoSiopePLUS_INIOperationCompleted = AddressOf Me.OnImpostaStatoFirmatoDocumentoSiopePLUS_INIOperationCompleted
            End If
            ' The Long IDSessioneGiove is boxed into the Object array and serialized as an integer
            ' element.
            Me.InvokeAsync("ImpostaStatoFirmatoDocumentoSiopePLUS_INI", New Object() {DirEnteGiove, IDSessioneGiove}, Me.ImpostaStatoFirmatoDocumentoSiopePLUS_INIOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ImpostaStatoFirmatoDocumentoSiopePLUS_INICompleted once the request ends.
        ''' </summary>
        Private Sub OnImpostaStatoFirmatoDocumentoSiopePLUS_INIOperationCompleted(ByVal arg As Object)
            If (Not (Me.ImpostaStatoFirmatoDocumentoSiopePLUS_INICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are copied through, so a handler must check them before
                ' reading the reply.
                RaiseEvent ImpostaStatoFirmatoDocumentoSiopePLUS_INICompleted(Me, New ImpostaStatoFirmatoDocumentoSiopePLUS_INICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' XML is an ordinary String parameter. Its markup is serialized as text, with characters
        ''' such as &lt; and &amp; escaped, not as nested elements. The service receives it back as
        ''' the same string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/RichiamaDaGeoSoggetti", RequestNamespace:="http://www.talvazo2001.it/", ResponseNamespace:="http://www.talvazo2001.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RichiamaDaGeoSoggetti(ByVal Token As String, ByVal XML As String) As String
            ' Token comes first and XML second. Both are String, so swapping them compiles but
            ' sends each under the other's element name.
            Dim results() As Object = Me.Invoke("RichiamaDaGeoSoggetti", New Object() {Token, XML})
            ' Slot 0 holds the String reply, passed back without parsing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Token and XML with Nothing as userState.
        ''' </summary>
        Public Overloads Sub RichiamaDaGeoSoggettiAsync(ByVal Token As String, ByVal XML As String)
            Me.RichiamaDaGeoSoggettiAsync(Token, XML, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the request without blocking. The reply is delivered through
        ''' RichiamaDaGeoSoggettiCompleted.
        ''' </summary>
        Public Overloads Sub RichiamaDaGeoSoggettiAsync(ByVal Token As String, ByVal XML As String, ByVal userState As Object)
            If (Me.RichiamaDaGeoSoggettiOperationCompleted Is Nothing) Then
                Me.RichiamaDaGeoSoggettiOperationCompleted = AddressOf Me.OnRichiamaDaGeoSoggettiOperationCompleted
            End If
            ' The two strings go out in the same order as the blocking call.
            Me.InvokeAsync("RichiamaDaGeoSoggetti", New Object() {Token, XML}, Me.RichiamaDaGeoSoggettiOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the completion of RichiamaDaGeoSoggetti in its typed event.
        ''' </summary>
        Private Sub OnRichiamaDaGeoSoggettiOperationCompleted(ByVal arg As Object)
            If (Not (Me.RichiamaDaGeoSoggettiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler gets the reply inside Results, along with any error and the token.
                RaiseEvent RichiamaDaGeoSoggettiCompleted(Me, New RichiamaDaGeoSoggettiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Testo leads the three arguments. DirEnteGiove is second and the Long IDSessioneGiove
        ''' third.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/ElencoCertificatoSiopePLUS_INI", RequestNamespace:="http://www.talvazo2001.it/", ResponseNamespace:="http://www.talvazo2001.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ElencoCertificatoSiopePLUS_INI(ByVal Testo As String, ByVal DirEnteGiove As String, ByVal IDSessioneGiove As Long) As String
            ' Testo and DirEnteGiove are both String, so swapping them would compile and send each
            ' under the wrong element name.
            Dim results() As Object = Me.Invoke("ElencoCertificatoSiopePLUS_INI", New Object() {Testo, DirEnteGiove, IDSessioneGiove})
            ' The reply String is handed back as received.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub ElencoCertificatoSiopePLUS_INIAsync(ByVal Testo As String, ByVal DirEnteGiove As String, ByVal IDSessioneGiove As Long)
            Me.ElencoCertificatoSiopePLUS_INIAsync(Testo, DirEnteGiove, IDSessioneGiove, Nothing)
        End Sub
        
        ''' <summary>
        ''' The same three values as the blocking call, in the same order, followed by the token.
        ''' </summary>
        Public Overloads Sub ElencoCertificatoSiopePLUS_INIAsync(ByVal Testo As String, ByVal DirEnteGiove As String, ByVal IDSessioneGiove As Long, ByVal userState As Object)
            If (Me.ElencoCertificatoSiopePLUS_INIOperationCompleted Is Nothing) Then
                Me.ElencoCertificatoSiopePLUS_INIOperationCompleted = AddressOf Me.OnElencoCertificatoSiopePLUS_INIOperationCompleted
            End If
            ' The operation name string must match ElencoCertificatoSiopePLUS_INI exactly for
            ' InvokeAsync to find its attributes.
            Me.InvokeAsync("ElencoCertificatoSiopePLUS_INI", New Object() {Testo, DirEnteGiove, IDSessioneGiove}, Me.ElencoCertificatoSiopePLUS_INIOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ElencoCertificatoSiopePLUS_INICompleted for the finished request.
        ''' </summary>
        Private Sub OnElencoCertificatoSiopePLUS_INIOperationCompleted(ByVal arg As Object)
            If (Not (Me.ElencoCertificatoSiopePLUS_INICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply is at Results index 0. Error and Cancelled are copied through
                ' unchanged.
                RaiseEvent ElencoCertificatoSiopePLUS_INICompleted(Me, New ElencoCertificatoSiopePLUS_INICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' LiquidazioneChiusa, LiquidazioneEliminabile and EliminaLiquidazione share the same
        ''' four-parameter list. They differ only in the operation name and SOAP action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/LiquidazioneChiusa", RequestNamespace:="http://www.talvazo2001.it/", ResponseNamespace:="http://www.talvazo2001.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LiquidazioneChiusa(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal IDDocOlimpo As Long, ByVal VenereIDDetermina As Long) As String
            ' AnnoGestione, IDDocOlimpo and VenereIDDetermina are all Long. Passing an IDDocOlimpo
            ' value in the AnnoGestione position compiles, but the document id would then travel
            ' in the AnnoGestione element.
            Dim results() As Object = Me.Invoke("LiquidazioneChiusa", New Object() {DirEnteGiove, AnnoGestione, IDDocOlimpo, VenereIDDetermina})
            ' The String reply is returned unchanged, and Nothing stays Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the four values with Nothing as userState.
        ''' </summary>
        Public Overloads Sub LiquidazioneChiusaAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal IDDocOlimpo As Long, ByVal VenereIDDetermina As Long)
            Me.LiquidazioneChiusaAsync(DirEnteGiove, AnnoGestione, IDDocOlimpo, VenereIDDetermina, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts LiquidazioneChiusa without blocking. The String reply arrives through
        ''' LiquidazioneChiusaCompleted.
        ''' </summary>
        Public Overloads Sub LiquidazioneChiusaAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal IDDocOlimpo As Long, ByVal VenereIDDetermina As Long, ByVal userState As Object)
            If (Me.LiquidazioneChiusaOperationCompleted Is Nothing) Then
                Me.LiquidazioneChiusaOperationCompleted = AddressOf Me.OnLiquidazioneChiusaOperationCompleted
            End If
            ' The array repeats the blocking call's order: DirEnteGiove, then the three Longs.
            Me.InvokeAsync("LiquidazioneChiusa", New Object() {DirEnteGiove, AnnoGestione, IDDocOlimpo, VenereIDDetermina}, Me.LiquidazioneChiusaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the LiquidazioneChiusa completion into its typed event.
        ''' </summary>
        Private Sub OnLiquidazioneChiusaOperationCompleted(ByVal arg As Object)
            If (Not (Me.LiquidazioneChiusaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the reply at Results index 0, together with the error, the
                ' cancel flag and the token.
                RaiseEvent LiquidazioneChiusaCompleted(Me, New LiquidazioneChiusaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters and order as LiquidazioneChiusa. Only the operation name and SOAP action
        ''' differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/LiquidazioneEliminabile", RequestNamespace:="http://www.talvazo2001.it/", ResponseNamespace:="http://www.talvazo2001.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LiquidazioneEliminabile(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal IDDocOlimpo As Long, ByVal VenereIDDetermina As Long) As String
            ' The three Long values must keep this order, because a swap is not caught at compile
            ' time.
            Dim results() As Object = Me.Invoke("LiquidazioneEliminabile", New Object() {DirEnteGiove, AnnoGestione, IDDocOlimpo, VenereIDDetermina})
            ' Slot 0 holds the String the service returned.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub LiquidazioneEliminabileAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal IDDocOlimpo As Long, ByVal VenereIDDetermina As Long)
            Me.LiquidazioneEliminabileAsync(DirEnteGiove, AnnoGestione, IDDocOlimpo, VenereIDDetermina, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same four values as the blocking LiquidazioneEliminabile call, plus the token.
        ''' </summary>
        Public Overloads Sub LiquidazioneEliminabileAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal IDDocOlimpo As Long, ByVal VenereIDDetermina As Long, ByVal userState As Object)
            If (Me.LiquidazioneEliminabileOperationCompleted Is Nothing) Then
                Me.LiquidazioneEliminabileOperationCompleted = AddressOf Me.OnLiquidazioneEliminabileOperationCompleted
            End If
            ' The operation name string selects the synchronous method whose SOAP attributes apply
            ' to this request.
            Me.InvokeAsync("LiquidazioneEliminabile", New Object() {DirEnteGiove, AnnoGestione, IDDocOlimpo, VenereIDDetermina}, Me.LiquidazioneEliminabileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises LiquidazioneEliminabileCompleted when the request ends.
        ''' </summary>
        Private Sub OnLiquidazioneEliminabileOperationCompleted(ByVal arg As Object)
            If (Not (Me.LiquidazioneEliminabileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries the reply at index 0 and is passed through as a whole.
                RaiseEvent LiquidazioneEliminabileCompleted(Me, New LiquidazioneEliminabileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Deletes through the same four-value message shape as the two operations above. It is
        ''' told apart from them only by its operation name and SOAP action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/EliminaLiquidazione", RequestNamespace:="http://www.talvazo2001.it/", ResponseNamespace:="http://www.talvazo2001.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EliminaLiquidazione(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal IDDocOlimpo As Long, ByVal VenereIDDetermina As Long) As String
            ' This sends the same four values as the two checks above. The returned String is
            ' handed back unchanged, so reading it as success or failure is left to the caller.
            Dim results() As Object = Me.Invoke("EliminaLiquidazione", New Object() {DirEnteGiove, AnnoGestione, IDDocOlimpo, VenereIDDetermina})
            ' Slot 0 holds the String reply. A Nothing slot stays Nothing after the cast.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub EliminaLiquidazioneAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal IDDocOlimpo As Long, ByVal VenereIDDetermina As Long)
            Me.EliminaLiquidazioneAsync(DirEnteGiove, AnnoGestione, IDDocOlimpo, VenereIDDetermina, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts EliminaLiquidazione without blocking. The outcome is known only when
        ''' EliminaLiquidazioneCompleted is raised.
        ''' </summary>
        Public Overloads Sub EliminaLiquidazioneAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal IDDocOlimpo As Long, ByVal VenereIDDetermina As Long, ByVal userState As Object)
            If (Me.EliminaLiquidazioneOperationCompleted Is Nothing) Then
                Me.EliminaLiquidazioneOperationCompleted = AddressOf Me.OnEliminaLiquidazioneOperationCompleted
            End If
            ' The four values go out in the same order as the blocking call.
            Me.InvokeAsync("EliminaLiquidazione", New Object() {DirEnteGiove, AnnoGestione, IDDocOlimpo, VenereIDDetermina}, Me.EliminaLiquidazioneOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the EliminaLiquidazione completion in its typed event.
        ''' </summary>
        Private Sub OnEliminaLiquidazioneOperationCompleted(ByVal arg As Object)
            If (Not (Me.EliminaLiquidazioneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are copied through, so a handler must check them before
                ' reading the reply at Results index 0.
                RaiseEvent EliminaLiquidazioneCompleted(Me, New EliminaLiquidazioneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes five Long parameters, AnnoGestione through AnnoImpegnoAccertamento. Swapping any
        ''' two of them compiles but sends each value under the other's element; passing
        ''' AnnoImpegnoAccertamento in the AnnoGestione position, for example, sends one year in the
        ''' other's element. The last String, NomeUtenteVenerePerSalvarloNeiLOG, is sent as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/AnnullaImpegnoAccertamento", RequestNamespace:="http://www.talvazo2001.it/", ResponseNamespace:="http://www.talvazo2001.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AnnullaImpegnoAccertamento(ByVal TipoMovimentoEQ As String, ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal IDImpegnoAccertamento As Long, ByVal NumeroImpegnoAccertamento As Long, ByVal NumeroSubImpegnoAccertamento As Long, ByVal AnnoImpegnoAccertamento As Long, ByVal NomeUtenteVenerePerSalvarloNeiLOG As String) As String
            ' All eight arguments go out in a single request. TipoMovimentoEQ leads the array,
            ' ahead of DirEnteGiove, unlike the settlement operations, which start with
            ' DirEnteGiove.
            Dim results() As Object = Me.Invoke("AnnullaImpegnoAccertamento", New Object() {TipoMovimentoEQ, DirEnteGiove, AnnoGestione, IDImpegnoAccertamento, NumeroImpegnoAccertamento, NumeroSubImpegnoAccertamento, AnnoImpegnoAccertamento, NomeUtenteVenerePerSalvarloNeiLOG})
            ' Slot 0 holds the String reply, which is returned without interpretation.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
