' Client proxy for a SOAP web service: each remote operation is exposed as a blocking function
' that hands the operation name and an argument array to Invoke, plus two Async overloads that
' call InvokeAsync and later raise a matching Completed event through a cached SendOrPostCallback.
' Every operation carries the AuthenticationValue property as a SOAP header, so setting it once
' covers every later call, sync or async. The constructor reads the endpoint from application
' settings. Url and UseDefaultCredentials share a flag so that default credentials turned on
' automatically for a localhost endpoint are turned off again when the endpoint moves elsewhere,
' unless the caller chose them.
Option Strict On
Option Explicit On


Namespace WebServiceAnanke
    
    ''' <summary>
    ''' WebServiceBindingAttribute names the SOAP binding the operations below belong to.
    ''' DebuggerStepThrough makes the debugger step over these members instead of into them, so
    ''' breakpoints inside the class are needed to stop here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceSoap", [Namespace]:="http://www.vendor.example/")>  _
    Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Backing store for AuthenticationValue; the header attribute on each operation reads it
        ''' through the property, not through this field.
        ''' </summary>
        Private authenticationValueField As Authentication
        
        ''' <summary>
        ''' One callback per operation, each created on the first async call of that operation and
        ''' reused for every later one, so no new delegate is built per request.
        ''' </summary>
        Private DownloadFileSuAmbienteLavoroTempOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DownloadFileSuAmbienteLetturaTempOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UploadFileSuAmbienteProtettoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImpostaStatoClientAvviato_INIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImpostaStatoClientAvviatoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDocFileListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Five callbacks for the GartevexConnecting family follow the same lazy, per-operation
        ''' pattern as those above.
        ''' </summary>
        Private GartevexConnectingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_4OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetComuniListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were switched on by the constructor because the
        ''' endpoint is local; any assignment through the UseDefaultCredentials property below sets
        ''' it True, and from then on Url changes leave the credentials untouched.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the endpoint from settings and decides on default credentials before any call can
        ''' be made, so the first request already uses the right credentials.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the Url property declared below, not straight to the base property, so
            ' its local-to-remote check also runs here.
            Me.Url = Global.PeldeRel.My.MySettings.Default.PeldeRel_WebServiceAnanke_WebService
            ' Example: a settings URL on localhost port 8080 counts as local, so default Windows
            ' credentials are used; a URL on any other host leaves them off.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the UseDefaultCredentials property below, which
                ' sets the flag True; the next line must come after it and put the flag back to
                ' False, or the credentials would be treated as the caller's choice and never
                ' cleared on a later Url change.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the current (unchanged) credential setting counts as
                ' explicit, so later Url changes never alter UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' The SoapHeaderAttribute on every operation names this member by its exact name, so
        ''' renaming it breaks header serialization for all calls. The object in place when a call
        ''' starts is the one written into that call's header.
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
        ''' Declared Overloads rather than Overrides, so the check in the setter runs only when the
        ''' URL is set through a reference of this class type; setting Url through a
        ''' SoapHttpClientProtocol reference reaches the base property directly and skips it.
        ''' </summary>
        Public Overloads Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Compares the old URL with the new one, so it has to run before the base URL is
                ' replaced. Example: old URL on localhost port 5000, flag False, new URL on
                ' another host: credentials are cleared. A new URL on localhost port 80 is also
                ' treated as non-local, since its port is below 1024. AndAlso evaluates the new
                ' value last, so a malformed new URL throws from the Uri constructor only when the
                ' first two conditions hold.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False; going through
                    ' this class's property would mark the choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any caller assignment, True or False, counts as explicit and stops the Url setter from
        ''' changing credentials afterwards. Like Url, this shadows the base member, so assignments
        ''' through a base-type reference do not set the flag.
        ''' </summary>
        Public Overloads Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Applied to the base first and then recorded, so the base holds the value before
                ' the flag says it was chosen.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' One event per operation, raised from the matching On...OperationCompleted callback. Each
        ''' carries the result, any error, the cancelled flag and the caller's userState.
        ''' </summary>
        Public Event DownloadFileSuAmbienteLavoroTempCompleted As DownloadFileSuAmbienteLavoroTempCompletedEventHandler
        
        Public Event DownloadFileSuAmbienteLetturaTempCompleted As DownloadFileSuAmbienteLetturaTempCompletedEventHandler
        
        Public Event UploadFileSuAmbienteProtettoCompleted As UploadFileSuAmbienteProtettoCompletedEventHandler
        
        Public Event ImpostaStatoClientAvviato_INICompleted As ImpostaStatoClientAvviato_INICompletedEventHandler
        
        Public Event ImpostaStatoClientAvviatoCompleted As ImpostaStatoClientAvviatoCompletedEventHandler
        
        Public Event GetDocFileListCompleted As GetDocFileListCompletedEventHandler
        
        Public Event GartevexConnectingCompleted As GartevexConnectingCompletedEventHandler
        
        Public Event GartevexConnecting_1Completed As GartevexConnecting_1CompletedEventHandler
        
        Public Event GartevexConnecting_2Completed As GartevexConnecting_2CompletedEventHandler
        
        Public Event GartevexConnecting_3Completed As GartevexConnecting_3CompletedEventHandler
        
        Public Event GartevexConnecting_4Completed As GartevexConnecting_4CompletedEventHandler
        
        Public Event GetComuniListCompleted As GetComuniListCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal wrapped SOAP call. The return value is declared base64Binary, so the
        ''' file bytes travel as base64 text in the response and come back here as a decoded byte
        ''' array. A SOAP fault from the server comes out of Invoke as a SoapException, not as a
        ''' return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/DownloadFileSuAmbienteLavoroTemp", RequestNamespace:="http://www.vendor.example/", ResponseNamespace:="http://www.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFileSuAmbienteLavoroTemp(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Invoke finds the method by the name given here and serializes the array against that
            ' method's parameters by position. The name must match this function and the array
            ' must keep the signature's parameter order. results(0) holds the return value.
            Dim results() As Object = Me.Invoke("DownloadFileSuAmbienteLavoroTemp", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea})
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. Calls started this way share one key, so a second one
        ''' issued while the first is still pending is rejected; concurrent calls need distinct
        ''' userState objects.
        ''' </summary>
        Public Overloads Sub DownloadFileSuAmbienteLavoroTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.DownloadFileSuAmbienteLavoroTempAsync(pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync captures the current synchronization context through AsyncOperationManager,
        ''' so the callback and the Completed event run on the thread context that started the call,
        ''' such as a UI thread.
        ''' </summary>
        Public Overloads Sub DownloadFileSuAmbienteLavoroTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.DownloadFileSuAmbienteLavoroTempOperationCompleted Is Nothing) Then
                Me.DownloadFileSuAmbienteLavoroTempOperationCompleted = AddressOf Me.OnDownloadFileSuAmbienteLavoroTempOperationCompleted
            End If
            Me.InvokeAsync("DownloadFileSuAmbienteLavoroTemp", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea}, Me.DownloadFileSuAmbienteLavoroTempOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Tests VB's implicit backing delegate of the event: with no subscriber the result is
        ''' dropped, including any error the call produced.
        ''' </summary>
        Private Sub OnDownloadFileSuAmbienteLavoroTempOperationCompleted(ByVal arg As Object)
            If (Not (Me.DownloadFileSuAmbienteLavoroTempCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards all four items from the completion arguments unchanged, so handlers
                ' must check Error and Cancelled before reading the result.
                RaiseEvent DownloadFileSuAmbienteLavoroTempCompleted(Me, New DownloadFileSuAmbienteLavoroTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern as the download above, with one fewer argument: there is no document-file
        ''' ID, so four values are sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/DownloadFileSuAmbienteLetturaTemp", RequestNamespace:="http://www.vendor.example/", ResponseNamespace:="http://www.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFileSuAmbienteLetturaTemp(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Four values, in signature order; results(0) is the base64-decoded file content.
            Dim results() As Object = Me.Invoke("DownloadFileSuAmbienteLetturaTemp", New Object() {pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub DownloadFileSuAmbienteLetturaTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.DownloadFileSuAmbienteLetturaTempAsync(pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub DownloadFileSuAmbienteLetturaTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.DownloadFileSuAmbienteLetturaTempOperationCompleted Is Nothing) Then
                Me.DownloadFileSuAmbienteLetturaTempOperationCompleted = AddressOf Me.OnDownloadFileSuAmbienteLetturaTempOperationCompleted
            End If
            Me.InvokeAsync("DownloadFileSuAmbienteLetturaTemp", New Object() {pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea}, Me.DownloadFileSuAmbienteLetturaTempOperationCompleted, userState)
        End Sub
        
        Private Sub OnDownloadFileSuAmbienteLetturaTempOperationCompleted(ByVal arg As Object)
            If (Not (Me.DownloadFileSuAmbienteLetturaTempCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DownloadFileSuAmbienteLetturaTempCompleted(Me, New DownloadFileSuAmbienteLetturaTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' FileBinario is marked base64Binary, so the whole byte array is encoded inline in the
        ''' request body. A 3 MB file grows to about 4 MB of base64 text, since every 3 bytes become
        ''' 4 characters, which is what counts against any request-size limit on the path.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/UploadFileSuAmbienteProtetto", RequestNamespace:="http://www.vendor.example/", ResponseNamespace:="http://www.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFileSuAmbienteProtetto(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String) As String
            ' Ten values, in the same order as the signature; the server's string reply is
            ' returned as is.
            Dim results() As Object = Me.Invoke("UploadFileSuAmbienteProtetto", New Object() {pSessionID, pPathFileServer, pIDDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Delegates with userState Nothing, so only one call of this kind can be pending at a
        ''' time.
        ''' </summary>
        Public Overloads Sub UploadFileSuAmbienteProtettoAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String)
            Me.UploadFileSuAmbienteProtettoAsync(pSessionID, pPathFileServer, pIDDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto, Nothing)
        End Sub
        
        ''' <summary>
        ''' The byte array is referenced by the argument array until the request is serialized, so
        ''' changing it right after this call returns may change what gets sent.
        ''' </summary>
        Public Overloads Sub UploadFileSuAmbienteProtettoAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String, ByVal userState As Object)
            If (Me.UploadFileSuAmbienteProtettoOperationCompleted Is Nothing) Then
                Me.UploadFileSuAmbienteProtettoOperationCompleted = AddressOf Me.OnUploadFileSuAmbienteProtettoOperationCompleted
            End If
            Me.InvokeAsync("UploadFileSuAmbienteProtetto", New Object() {pSessionID, pPathFileServer, pIDDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto}, Me.UploadFileSuAmbienteProtettoOperationCompleted, userState)
        End Sub
        
        Private Sub OnUploadFileSuAmbienteProtettoOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadFileSuAmbienteProtettoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UploadFileSuAmbienteProtettoCompleted(Me, New UploadFileSuAmbienteProtettoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes three strings and returns the server's string reply; the authentication header is
        ''' still attached even though a session identifier is also passed as a parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/ImpostaStatoClientAvviato_INI", RequestNamespace:="http://www.vendor.example/", ResponseNamespace:="http://www.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaStatoClientAvviato_INI(ByVal IDSessioneAnanke As String, ByVal DirEnteAnanke As String, ByVal pCodAmbienteInLinea As String) As String
            ' Three values, in signature order.
            Dim results() As Object = Me.Invoke("ImpostaStatoClientAvviato_INI", New Object() {IDSessioneAnanke, DirEnteAnanke, pCodAmbienteInLinea})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal IDSessioneAnanke As String, ByVal DirEnteAnanke As String, ByVal pCodAmbienteInLinea As String)
            Me.ImpostaStatoClientAvviato_INIAsync(IDSessioneAnanke, DirEnteAnanke, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal IDSessioneAnanke As String, ByVal DirEnteAnanke As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.ImpostaStatoClientAvviato_INIOperationCompleted Is Nothing) Then
                Me.ImpostaStatoClientAvviato_INIOperationCompleted = AddressOf Me.OnImpostaStatoClientAvviato_INIOperationCompleted
            End If
            Me.InvokeAsync("ImpostaStatoClientAvviato_INI", New Object() {IDSessioneAnanke, DirEnteAnanke, pCodAmbienteInLinea}, Me.ImpostaStatoClientAvviato_INIOperationCompleted, userState)
        End Sub
        
        Private Sub OnImpostaStatoClientAvviato_INIOperationCompleted(ByVal arg As Object)
            If (Not (Me.ImpostaStatoClientAvviato_INICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImpostaStatoClientAvviato_INICompleted(Me, New ImpostaStatoClientAvviato_INICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation; the only data sent besides the operation name is the
        ''' authentication header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/ImpostaStatoClientAvviato", RequestNamespace:="http://www.vendor.example/", ResponseNamespace:="http://www.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaStatoClientAvviato() As String
            ' New Object(-1) {} is an empty array: a VB upper bound of -1 gives zero elements,
            ' which matches the empty parameter list.
            Dim results() As Object = Me.Invoke("ImpostaStatoClientAvviato", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ImpostaStatoClientAvviatoAsync()
            Me.ImpostaStatoClientAvviatoAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Sends the same empty argument array as the synchronous call.
        ''' </summary>
        Public Overloads Sub ImpostaStatoClientAvviatoAsync(ByVal userState As Object)
            If (Me.ImpostaStatoClientAvviatoOperationCompleted Is Nothing) Then
                Me.ImpostaStatoClientAvviatoOperationCompleted = AddressOf Me.OnImpostaStatoClientAvviatoOperationCompleted
            End If
            Me.InvokeAsync("ImpostaStatoClientAvviato", New Object(-1) {}, Me.ImpostaStatoClientAvviatoOperationCompleted, userState)
        End Sub
        
        Private Sub OnImpostaStatoClientAvviatoOperationCompleted(ByVal arg As Object)
            If (Not (Me.ImpostaStatoClientAvviatoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImpostaStatoClientAvviatoCompleted(Me, New ImpostaStatoClientAvviatoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the server's list as a string array, read from results(0).
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GetDocFileList", RequestNamespace:="http://www.vendor.example/", ResponseNamespace:="http://www.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocFileList(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            ' Four values, in signature order; the Long is serialized as an XML integer.
            Dim results() As Object = Me.Invoke("GetDocFileList", New Object() {pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetDocFileListAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.GetDocFileListAsync(pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub GetDocFileListAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.GetDocFileListOperationCompleted Is Nothing) Then
                Me.GetDocFileListOperationCompleted = AddressOf Me.OnGetDocFileListOperationCompleted
            End If
            Me.InvokeAsync("GetDocFileList", New Object() {pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetDocFileListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDocFileListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDocFileListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDocFileListCompleted(Me, New GetDocFileListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' First of five operations that take the same two arguments, a string and a base64 byte
        ''' array, and differ only in what they return: String here, then Boolean, Byte(), DataSet
        ''' and String() for _1 to _4.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GartevexConnecting", RequestNamespace:="http://www.vendor.example/", ResponseNamespace:="http://www.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String
            ' Two values, string first, then the bytes.
            Dim results() As Object = Me.Invoke("GartevexConnecting", New Object() {pConnectingString, FileBinario})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GartevexConnectingAsync(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnectingAsync(pConnectingString, FileBinario, Nothing)
        End Sub
        
        Public Overloads Sub GartevexConnectingAsync(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnectingOperationCompleted Is Nothing) Then
                Me.GartevexConnectingOperationCompleted = AddressOf Me.OnGartevexConnectingOperationCompleted
            End If
            Me.InvokeAsync("GartevexConnecting", New Object() {pConnectingString, FileBinario}, Me.GartevexConnectingOperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnectingOperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnectingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnectingCompleted(Me, New GartevexConnectingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request shape as GartevexConnecting; the reply is read as a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GartevexConnecting_1", RequestNamespace:="http://www.vendor.example/", ResponseNamespace:="http://www.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_1(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As Boolean
            Dim results() As Object = Me.Invoke("GartevexConnecting_1", New Object() {pConnectingString, FileBinario})
            ' Under Option Strict On, CType from Object to Boolean converts through the VB
            ' runtime, which turns Nothing into False. A missing value therefore reads the same as
            ' a False reply.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub GartevexConnecting_1Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_1Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        Public Overloads Sub GartevexConnecting_1Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_1OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_1OperationCompleted = AddressOf Me.OnGartevexConnecting_1OperationCompleted
            End If
            Me.InvokeAsync("GartevexConnecting_1", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_1OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_1OperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnecting_1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_1Completed(Me, New GartevexConnecting_1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both request and reply bytes are base64 in the XML; the returned array is the decoded
        ''' reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GartevexConnecting_2", RequestNamespace:="http://www.vendor.example/", ResponseNamespace:="http://www.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_2(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("GartevexConnecting_2", New Object() {pConnectingString, FileBinario})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GartevexConnecting_2Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_2Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        Public Overloads Sub GartevexConnecting_2Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_2OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_2OperationCompleted = AddressOf Me.OnGartevexConnecting_2OperationCompleted
            End If
            Me.InvokeAsync("GartevexConnecting_2", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnecting_2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_2Completed(Me, New GartevexConnecting_2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The reply is a DataSet that the XML serializer rebuilds from the response, so its tables
        ''' and schema are whatever the server sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GartevexConnecting_3", RequestNamespace:="http://www.vendor.example/", ResponseNamespace:="http://www.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_3(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GartevexConnecting_3", New Object() {pConnectingString, FileBinario})
            ' The cast fails with an InvalidCastException if results(0) is not a DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_3Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_3OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_3OperationCompleted = AddressOf Me.OnGartevexConnecting_3OperationCompleted
            End If
            Me.InvokeAsync("GartevexConnecting_3", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_3OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_3OperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnecting_3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_3Completed(Me, New GartevexConnecting_3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request as the other GartevexConnecting calls; the reply is a string array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GartevexConnecting_4", RequestNamespace:="http://www.vendor.example/", ResponseNamespace:="http://www.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_4(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String()
            Dim results() As Object = Me.Invoke("GartevexConnecting_4", New Object() {pConnectingString, FileBinario})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GartevexConnecting_4Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_4Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        Public Overloads Sub GartevexConnecting_4Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_4OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_4OperationCompleted = AddressOf Me.OnGartevexConnecting_4OperationCompleted
            End If
            Me.InvokeAsync("GartevexConnecting_4", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_4OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_4OperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnecting_4CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_4Completed(Me, New GartevexConnecting_4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-argument lookup by prefixText. It takes no session or environment codes, but the
        ''' authentication header still goes with it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GetComuniList", RequestNamespace:="http://www.vendor.example/", ResponseNamespace:="http://www.vendor.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetComuniList(ByVal prefixText As String) As String()
            ' One-element argument array.
            Dim results() As Object = Me.Invoke("GetComuniList", New Object() {prefixText})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetComuniListAsync(ByVal prefixText As String)
            Me.GetComuniListAsync(prefixText, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each keystroke-style repeated call needs a distinct userState if an earlier one may
        ''' still be pending, or InvokeAsync rejects it.
        ''' </summary>
        Public Overloads Sub GetComuniListAsync(ByVal prefixText As String, ByVal userState As Object)
            If (Me.GetComuniListOperationCompleted Is Nothing) Then
                Me.GetComuniListOperationCompleted = AddressOf Me.OnGetComuniListOperationCompleted
            End If
            Me.InvokeAsync("GetComuniList", New Object() {prefixText}, Me.GetComuniListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetComuniListCompleted only when at least one handler is attached.
        ''' </summary>
        Private Sub OnGetComuniListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetComuniListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetComuniListCompleted(Me, New GetComuniListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending async call that was started with this same userState object; calls
        ''' started with Nothing are reached by passing Nothing. Declared Shadows, so it runs only
        ''' through a reference of this class type.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for text that is not an absolute URI,
            ' so a malformed endpoint fails here, in the constructor or in the Url setter, before
            ' any request is sent.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is the explicit port or the scheme's default when none is written, so a
            ' localhost URL with no port is never treated as local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
