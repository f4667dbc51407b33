' Client proxy that calls the operations of a SOAP web service over HTTP, each in blocking and
' event-based asynchronous form. A blocking method passes its arguments to the base class Invoke
' and casts the first element of the returned array to its result type. Each Async overload
' creates a per-operation completion delegate on first use and hands it to InvokeAsync. When the
' call ends, that delegate wraps the outcome into typed event arguments and raises the matching
' Completed event. The shadowed Url and UseDefaultCredentials properties share one flag that
' decides whether Windows credentials stay on when the endpoint moves off localhost. Every
' operation except ImpostaStatoClientAvviato sends AuthenticationValue as a SOAP header, so assign
' it before calling them.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceTombal
    
    ''' <summary>
    ''' WebServiceBinding names the SOAP binding this proxy speaks, and its Namespace must equal the
    ''' RequestNamespace and ResponseNamespace on each method for messages to match the server.
    ''' DebuggerStepThrough keeps the debugger from stepping into these members.
    ''' DesignerCategory("code") keeps the designer from opening the class as a component surface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceSoap", [Namespace]:="http://www.talvazo.eu")>  _
    Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Backing store for AuthenticationValue. The header attributes name that property, not
        ''' this field, so the framework reaches the value through the public property at each call.
        ''' </summary>
        Private authenticationValueField As Authentication
        
        ''' <summary>
        ''' Each OperationCompleted field caches the callback for one operation. It stays Nothing
        ''' until the first Async call for that operation, and later calls on the same instance
        ''' reuse that one delegate.
        ''' </summary>
        Private LeggiDaOlimpoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DownloadFileSuAmbienteLavoroTempOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DownloadFileSuAmbienteLetturaTempOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UploadFileSuAmbienteProtettoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImpostaStatoClientAvviatoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImpostaStatoClientAvviato_INIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCampiTestoBaseListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTestiBaseListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Registra_IUVOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImportaVersamentiPagoPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnectingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_4OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor switched default credentials on by itself for a
        ''' localhost URL. The UseDefaultCredentials setter sets it True, and so does the
        ''' constructor when the URL is not local. The Url setter reads it to decide whether that
        ''' automatic choice may be undone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Connects to the endpoint stored in the application settings and picks default
        ''' credentials from it. The base constructor leaves UseDefaultCredentials False, so only
        ''' the localhost branch changes it.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning Me.Url goes through the shadowing setter. MyBase.Url is still unset at
            ' that point, so the setter's check finds no local URL and only stores the value.
            Me.Url = My.MySettings.Default.PeldeRel_WebServiceTombal_WebService
            ' Example: a setting pointing at localhost on port 8080 takes the first branch. One
            ' pointing at a named server on the default HTTP port 80 takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowing property, whose setter also sets the flag to
                ' True.
                Me.UseDefaultCredentials = true
                ' Must follow the assignment above. It resets the flag that the setter just
                ' raised, marking the credential choice as automatic rather than the caller's.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local, empty or missing URL counts as an explicit choice. The Url setter
                ' therefore never touches credentials for a client created this way.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Sent as a SOAP header with every call to a method tagged
        ''' SoapHeaderAttribute("AuthenticationValue"). The value is read at call time, so a change
        ''' affects only calls started afterwards.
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
        ''' Shadows, not Overrides: code that holds this object through a base-class reference sets
        ''' the base Url directly and skips the credential check below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three tests must hold. The current URL is local, the credentials were
                ' switched on automatically, and the new URL is not local. The test reads
                ' MyBase.Url before the assignment below replaces it. Example: moving from
                ' localhost on port 5000 to a remote host clears default credentials. Moving
                ' between two localhost ports leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Goes through MyBase so the flag stays False. Nothing sets the credentials
                    ' True again, so moving back to localhost later does not restore them.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment here, True or False, marks the choice as the caller's. The Url setter
        ''' then leaves credentials alone from that point on.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised only from its private On...OperationCompleted handler.
        ''' InvokeAsync posts the callback through the synchronization context captured when the
        ''' call started, so in a UI application handlers run on the thread that began the call.
        ''' </summary>
        Public Event LeggiDaOlimpoCompleted As LeggiDaOlimpoCompletedEventHandler
        
        Public Event DownloadFileSuAmbienteLavoroTempCompleted As DownloadFileSuAmbienteLavoroTempCompletedEventHandler
        
        Public Event DownloadFileSuAmbienteLetturaTempCompleted As DownloadFileSuAmbienteLetturaTempCompletedEventHandler
        
        Public Event UploadFileSuAmbienteProtettoCompleted As UploadFileSuAmbienteProtettoCompletedEventHandler
        
        Public Event ImpostaStatoClientAvviatoCompleted As ImpostaStatoClientAvviatoCompletedEventHandler
        
        Public Event ImpostaStatoClientAvviato_INICompleted As ImpostaStatoClientAvviato_INICompletedEventHandler
        
        Public Event GetCampiTestoBaseListCompleted As GetCampiTestoBaseListCompletedEventHandler
        
        Public Event GetTestiBaseListCompleted As GetTestiBaseListCompletedEventHandler
        
        Public Event Registra_IUVCompleted As Registra_IUVCompletedEventHandler
        
        Public Event ImportaVersamentiPagoPACompleted As ImportaVersamentiPagoPACompletedEventHandler
        
        Public Event GartevexConnectingCompleted As GartevexConnectingCompletedEventHandler
        
        Public Event GartevexConnecting_1Completed As GartevexConnecting_1CompletedEventHandler
        
        Public Event GartevexConnecting_2Completed As GartevexConnecting_2CompletedEventHandler
        
        Public Event GartevexConnecting_3Completed As GartevexConnecting_3CompletedEventHandler
        
        Public Event GartevexConnecting_4Completed As GartevexConnecting_4CompletedEventHandler
        
        ''' <summary>
        ''' The header attribute names the AuthenticationValue property. The document attribute
        ''' gives the SOAPAction and the literal, wrapped message form, where arguments become child
        ''' elements of one element named after the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/LeggiDaOlimpo", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LeggiDaOlimpo(ByVal IDSessionTombal As Long, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal XmlOlimpo() As Byte, ByVal GartevexMasterParam As String, ByVal CodEnte As String) As String
            ' Invoke looks up this method by the name string and serializes the array in parameter
            ' order. Renaming the method or reordering the array breaks the request. The byte
            ' array travels as base64 text. A SOAP fault or HTTP error is thrown here instead of
            ' being returned.
            Dim results() As Object = Me.Invoke("LeggiDaOlimpo", New Object() {IDSessionTombal, XmlOlimpo, GartevexMasterParam, CodEnte})
            ' The response's return value is element 0. CType of Nothing to String yields Nothing
            ' if the service returns no value.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the Completed handler sees Nothing in UserState and
        ''' cannot tell overlapping calls apart.
        ''' </summary>
        Public Overloads Sub LeggiDaOlimpoAsync(ByVal IDSessionTombal As Long, ByVal XmlOlimpo() As Byte, ByVal GartevexMasterParam As String, ByVal CodEnte As String)
            Me.LeggiDaOlimpoAsync(IDSessionTombal, XmlOlimpo, GartevexMasterParam, CodEnte, Nothing)
        End Sub
        
        Public Overloads Sub LeggiDaOlimpoAsync(ByVal IDSessionTombal As Long, ByVal XmlOlimpo() As Byte, ByVal GartevexMasterParam As String, ByVal CodEnte As String, ByVal userState As Object)
            ' The delegate is created once per instance and kept in the field for later calls.
            If (Me.LeggiDaOlimpoOperationCompleted Is Nothing) Then
                Me.LeggiDaOlimpoOperationCompleted = AddressOf Me.OnLeggiDaOlimpoOperationCompleted
            End If
            ' Returns at once. The same four arguments in the same order as the blocking form go
            ' on the wire, and the outcome arrives later through the cached callback.
            Me.InvokeAsync("LeggiDaOlimpo", New Object() {IDSessionTombal, XmlOlimpo, GartevexMasterParam, CodEnte}, Me.LeggiDaOlimpoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous call ends, whether it succeeded, failed or was cancelled. The
        ''' argument is always an InvokeCompletedEventArgs from the base class.
        ''' </summary>
        Private Sub OnLeggiDaOlimpoOperationCompleted(ByVal arg As Object)
            ' LeggiDaOlimpoCompletedEvent is the hidden delegate field Visual Basic creates for
            ' the event. Testing it skips building arguments when nobody has subscribed, in which
            ' case the result is dropped.
            If (Not (Me.LeggiDaOlimpoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, Error, Cancelled and UserState through unchanged. Subscribers
                ' must check Error and Cancelled before using the result.
                RaiseEvent LeggiDaOlimpoCompleted(Me, New LeggiDaOlimpoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/DownloadFileSuAmbienteLavoroTemp", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFileSuAmbienteLavoroTemp(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Five arguments, in the order of the signature, including the Long document
            ' identifier. The result comes back as base64 and is decoded to bytes by the
            ' serializer.
            Dim results() As Object = Me.Invoke("DownloadFileSuAmbienteLavoroTemp", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea})
            ' Element 0 is the file content. CType gives Nothing when the response carries no
            ' value.
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub DownloadFileSuAmbienteLavoroTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' Forwards with a Nothing userState, as in every short Async overload here.
            Me.DownloadFileSuAmbienteLavoroTempAsync(pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub DownloadFileSuAmbienteLavoroTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' Same lazy, once-per-instance creation of the completion delegate.
            If (Me.DownloadFileSuAmbienteLavoroTempOperationCompleted Is Nothing) Then
                Me.DownloadFileSuAmbienteLavoroTempOperationCompleted = AddressOf Me.OnDownloadFileSuAmbienteLavoroTempOperationCompleted
            End If
            ' The argument array must match the blocking method's order, because both send to the
            ' same operation.
            Me.InvokeAsync("DownloadFileSuAmbienteLavoroTemp", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea}, Me.DownloadFileSuAmbienteLavoroTempOperationCompleted, userState)
        End Sub
        
        Private Sub OnDownloadFileSuAmbienteLavoroTempOperationCompleted(ByVal arg As Object)
            ' Checks the event's hidden backing field so that nothing is built when there are no
            ' subscribers.
            If (Not (Me.DownloadFileSuAmbienteLavoroTempCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DownloadFileSuAmbienteLavoroTempCompleted(Me, New DownloadFileSuAmbienteLavoroTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/DownloadFileSuAmbienteLetturaTemp", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFileSuAmbienteLetturaTemp(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Unlike DownloadFileSuAmbienteLavoroTemp, this operation takes no document
            ' identifier, only four strings.
            Dim results() As Object = Me.Invoke("DownloadFileSuAmbienteLetturaTemp", New Object() {pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea})
            ' Returns the decoded byte array from element 0, or Nothing if absent.
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub DownloadFileSuAmbienteLetturaTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.DownloadFileSuAmbienteLetturaTempAsync(pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub DownloadFileSuAmbienteLetturaTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' Caches the callback for this operation on first use.
            If (Me.DownloadFileSuAmbienteLetturaTempOperationCompleted Is Nothing) Then
                Me.DownloadFileSuAmbienteLetturaTempOperationCompleted = AddressOf Me.OnDownloadFileSuAmbienteLetturaTempOperationCompleted
            End If
            ' Four arguments, in the same order as the blocking call.
            Me.InvokeAsync("DownloadFileSuAmbienteLetturaTemp", New Object() {pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea}, Me.DownloadFileSuAmbienteLetturaTempOperationCompleted, userState)
        End Sub
        
        Private Sub OnDownloadFileSuAmbienteLetturaTempOperationCompleted(ByVal arg As Object)
            ' Skips raising when there are no subscribers.
            If (Not (Me.DownloadFileSuAmbienteLetturaTempCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DownloadFileSuAmbienteLetturaTempCompleted(Me, New DownloadFileSuAmbienteLetturaTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/UploadFileSuAmbienteProtetto", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFileSuAmbienteProtetto(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String) As String
            ' Ten arguments, in signature order. FileBinario is sent base64-encoded alongside the
            ' Double size and the pSHA string. Whether these agree with the bytes is checked by
            ' nothing here; values go out as given.
            Dim results() As Object = Me.Invoke("UploadFileSuAmbienteProtetto", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto})
            ' The service's reply is a String in element 0.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UploadFileSuAmbienteProtettoAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String)
            ' Short overload, forwarding a Nothing userState.
            Me.UploadFileSuAmbienteProtettoAsync(pSessionID, pPathFileServer, pIDOlimpoDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto, Nothing)
        End Sub
        
        Public Overloads Sub UploadFileSuAmbienteProtettoAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String, ByVal userState As Object)
            ' Completion delegate created once, then reused.
            If (Me.UploadFileSuAmbienteProtettoOperationCompleted Is Nothing) Then
                Me.UploadFileSuAmbienteProtettoOperationCompleted = AddressOf Me.OnUploadFileSuAmbienteProtettoOperationCompleted
            End If
            ' The ten-element array mirrors the blocking call. Adding or reordering a parameter
            ' means changing both places and the signature.
            Me.InvokeAsync("UploadFileSuAmbienteProtetto", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto}, Me.UploadFileSuAmbienteProtettoOperationCompleted, userState)
        End Sub
        
        Private Sub OnUploadFileSuAmbienteProtettoOperationCompleted(ByVal arg As Object)
            ' Raised only if a handler is attached.
            If (Not (Me.UploadFileSuAmbienteProtettoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UploadFileSuAmbienteProtettoCompleted(Me, New UploadFileSuAmbienteProtettoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This method has no SoapHeaderAttribute, so AuthenticationValue is not sent with it, even
        ''' when set.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/ImpostaStatoClientAvviato", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaStatoClientAvviato() As String
            ' New Object(-1) {} is an empty array: an upper bound of -1 gives zero elements,
            ' matching a call with no parameters.
            Dim results() As Object = Me.Invoke("ImpostaStatoClientAvviato", New Object(-1) {})
            ' The String reply is in element 0.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ImpostaStatoClientAvviatoAsync()
            ' Forwards with Nothing as userState.
            Me.ImpostaStatoClientAvviatoAsync(Nothing)
        End Sub
        
        Public Overloads Sub ImpostaStatoClientAvviatoAsync(ByVal userState As Object)
            ' Creates and caches the completion delegate on the first asynchronous call.
            If (Me.ImpostaStatoClientAvviatoOperationCompleted Is Nothing) Then
                Me.ImpostaStatoClientAvviatoOperationCompleted = AddressOf Me.OnImpostaStatoClientAvviatoOperationCompleted
            End If
            ' Also sends an empty argument array and no authentication header.
            Me.InvokeAsync("ImpostaStatoClientAvviato", New Object(-1) {}, Me.ImpostaStatoClientAvviatoOperationCompleted, userState)
        End Sub
        
        Private Sub OnImpostaStatoClientAvviatoOperationCompleted(ByVal arg As Object)
            ' No subscribers means no event arguments are built.
            If (Not (Me.ImpostaStatoClientAvviatoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImpostaStatoClientAvviatoCompleted(Me, New ImpostaStatoClientAvviatoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/ImpostaStatoClientAvviato_INI", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaStatoClientAvviato_INI(ByVal pSessionID As String, ByVal pCodEnte As String, ByVal pCodAmbienteInLinea As String) As String
            ' Unlike ImpostaStatoClientAvviato, this one carries the authentication header and
            ' three string arguments.
            Dim results() As Object = Me.Invoke("ImpostaStatoClientAvviato_INI", New Object() {pSessionID, pCodEnte, pCodAmbienteInLinea})
            ' Returns the String in element 0.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal pSessionID As String, ByVal pCodEnte As String, ByVal pCodAmbienteInLinea As String)
            ' Nothing as userState.
            Me.ImpostaStatoClientAvviato_INIAsync(pSessionID, pCodEnte, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal pSessionID As String, ByVal pCodEnte As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' Completion delegate created lazily.
            If (Me.ImpostaStatoClientAvviato_INIOperationCompleted Is Nothing) Then
                Me.ImpostaStatoClientAvviato_INIOperationCompleted = AddressOf Me.OnImpostaStatoClientAvviato_INIOperationCompleted
            End If
            ' Three arguments, in the blocking call's order.
            Me.InvokeAsync("ImpostaStatoClientAvviato_INI", New Object() {pSessionID, pCodEnte, pCodAmbienteInLinea}, Me.ImpostaStatoClientAvviato_INIOperationCompleted, userState)
        End Sub
        
        Private Sub OnImpostaStatoClientAvviato_INIOperationCompleted(ByVal arg As Object)
            ' Guarded by the event's backing field.
            If (Not (Me.ImpostaStatoClientAvviato_INICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImpostaStatoClientAvviato_INICompleted(Me, New ImpostaStatoClientAvviato_INICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GetCampiTestoBaseList", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCampiTestoBaseList(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            ' Seven arguments. pTipoTesto is an Integer here but a String in
            ' UploadFileSuAmbienteProtetto, so values cannot be passed between the two unchanged.
            Dim results() As Object = Me.Invoke("GetCampiTestoBaseList", New Object() {pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnteInLinea, pCodAmbienteInLinea})
            ' Returns the String array from element 0. It is Nothing if the response has no array.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetCampiTestoBaseListAsync(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' Short overload with Nothing userState.
            Me.GetCampiTestoBaseListAsync(pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub GetCampiTestoBaseListAsync(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' Lazy, once-only creation of the callback.
            If (Me.GetCampiTestoBaseListOperationCompleted Is Nothing) Then
                Me.GetCampiTestoBaseListOperationCompleted = AddressOf Me.OnGetCampiTestoBaseListOperationCompleted
            End If
            ' Seven arguments, matching the blocking form.
            Me.InvokeAsync("GetCampiTestoBaseList", New Object() {pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetCampiTestoBaseListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCampiTestoBaseListOperationCompleted(ByVal arg As Object)
            ' Raised only when subscribed.
            If (Not (Me.GetCampiTestoBaseListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCampiTestoBaseListCompleted(Me, New GetCampiTestoBaseListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GetTestiBaseList", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTestiBaseList(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            ' Three strings. The reply is an array of strings.
            Dim results() As Object = Me.Invoke("GetTestiBaseList", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea})
            ' CType to String() gives Nothing when element 0 is Nothing.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetTestiBaseListAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' Nothing as userState.
            Me.GetTestiBaseListAsync(pSessionID, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub GetTestiBaseListAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' Callback cached on first use.
            If (Me.GetTestiBaseListOperationCompleted Is Nothing) Then
                Me.GetTestiBaseListOperationCompleted = AddressOf Me.OnGetTestiBaseListOperationCompleted
            End If
            ' Same three arguments in the same order.
            Me.InvokeAsync("GetTestiBaseList", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetTestiBaseListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTestiBaseListOperationCompleted(ByVal arg As Object)
            ' Skips raising when there are no handlers.
            If (Not (Me.GetTestiBaseListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTestiBaseListCompleted(Me, New GetTestiBaseListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/Registra_IUV", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Registra_IUV(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String) As Boolean
            ' Six arguments. The XML file goes base64-encoded in the fourth position, and the last
            ' string travels in the message body like the others.
            Dim results() As Object = Me.Invoke("Registra_IUV", New Object() {pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster})
            ' Visual Basic converts Nothing to False here, so a missing return value looks the
            ' same as a False reply.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub Registra_IUVAsync(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String)
            ' Short overload with Nothing userState.
            Me.Registra_IUVAsync(pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster, Nothing)
        End Sub
        
        Public Overloads Sub Registra_IUVAsync(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String, ByVal userState As Object)
            ' Callback created once per instance.
            If (Me.Registra_IUVOperationCompleted Is Nothing) Then
                Me.Registra_IUVOperationCompleted = AddressOf Me.OnRegistra_IUVOperationCompleted
            End If
            ' Six arguments, matching the blocking call.
            Me.InvokeAsync("Registra_IUV", New Object() {pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster}, Me.Registra_IUVOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegistra_IUVOperationCompleted(ByVal arg As Object)
            ' Only raised if something listens.
            If (Not (Me.Registra_IUVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Registra_IUVCompleted(Me, New Registra_IUVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/ImportaVersamentiPagoPA", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImportaVersamentiPagoPA(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Same six arguments as Registra_IUV. The reply here is a byte array rather than a
            ' Boolean.
            Dim results() As Object = Me.Invoke("ImportaVersamentiPagoPA", New Object() {pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster})
            ' Decoded bytes from element 0, or Nothing.
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub ImportaVersamentiPagoPAAsync(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String)
            ' Forwards a Nothing userState.
            Me.ImportaVersamentiPagoPAAsync(pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster, Nothing)
        End Sub
        
        Public Overloads Sub ImportaVersamentiPagoPAAsync(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String, ByVal userState As Object)
            ' Completion delegate created lazily.
            If (Me.ImportaVersamentiPagoPAOperationCompleted Is Nothing) Then
                Me.ImportaVersamentiPagoPAOperationCompleted = AddressOf Me.OnImportaVersamentiPagoPAOperationCompleted
            End If
            ' Same argument order as the blocking form.
            Me.InvokeAsync("ImportaVersamentiPagoPA", New Object() {pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster}, Me.ImportaVersamentiPagoPAOperationCompleted, userState)
        End Sub
        
        Private Sub OnImportaVersamentiPagoPAOperationCompleted(ByVal arg As Object)
            ' Guarded by the backing delegate field.
            If (Not (Me.ImportaVersamentiPagoPACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImportaVersamentiPagoPACompleted(Me, New ImportaVersamentiPagoPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GartevexConnecting", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String
            ' GartevexConnecting and its _1 to _4 variants take the same two arguments. They
            ' differ only in return type: String, Boolean, Byte(), DataSet and String(). Pick the
            ' variant by the result shape you need.
            Dim results() As Object = Me.Invoke("GartevexConnecting", New Object() {pConnectingString, FileBinario})
            ' The String reply from element 0.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GartevexConnectingAsync(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            ' Short form with Nothing userState.
            Me.GartevexConnectingAsync(pConnectingString, FileBinario, Nothing)
        End Sub
        
        Public Overloads Sub GartevexConnectingAsync(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            ' Each GartevexConnecting variant keeps its own cached callback and its own Completed
            ' event.
            If (Me.GartevexConnectingOperationCompleted Is Nothing) Then
                Me.GartevexConnectingOperationCompleted = AddressOf Me.OnGartevexConnectingOperationCompleted
            End If
            ' Two arguments. The byte array is sent base64-encoded.
            Me.InvokeAsync("GartevexConnecting", New Object() {pConnectingString, FileBinario}, Me.GartevexConnectingOperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnectingOperationCompleted(ByVal arg As Object)
            ' Skips raising when nobody is subscribed.
            If (Not (Me.GartevexConnectingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnectingCompleted(Me, New GartevexConnectingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GartevexConnecting_1", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_1(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As Boolean
            ' Same two arguments, sent to the operation named GartevexConnecting_1.
            Dim results() As Object = Me.Invoke("GartevexConnecting_1", New Object() {pConnectingString, FileBinario})
            ' A missing value converts to False, the same as a False reply.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub GartevexConnecting_1Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            ' Nothing as userState.
            Me.GartevexConnecting_1Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        Public Overloads Sub GartevexConnecting_1Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            ' Separate callback field for this variant.
            If (Me.GartevexConnecting_1OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_1OperationCompleted = AddressOf Me.OnGartevexConnecting_1OperationCompleted
            End If
            ' Two arguments, as in the blocking call.
            Me.InvokeAsync("GartevexConnecting_1", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_1OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_1OperationCompleted(ByVal arg As Object)
            ' Raised only with subscribers.
            If (Not (Me.GartevexConnecting_1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_1Completed(Me, New GartevexConnecting_1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GartevexConnecting_2", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_2(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' The reply is base64 in the message and arrives here already decoded to bytes.
            Dim results() As Object = Me.Invoke("GartevexConnecting_2", New Object() {pConnectingString, FileBinario})
            ' Element 0 holds the bytes, or Nothing.
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GartevexConnecting_2Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            ' Forwards a Nothing userState.
            Me.GartevexConnecting_2Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        Public Overloads Sub GartevexConnecting_2Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            ' Callback cached on first use.
            If (Me.GartevexConnecting_2OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_2OperationCompleted = AddressOf Me.OnGartevexConnecting_2OperationCompleted
            End If
            ' Two arguments, in the same order.
            Me.InvokeAsync("GartevexConnecting_2", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_2OperationCompleted(ByVal arg As Object)
            ' Guarded by the event's backing field.
            If (Not (Me.GartevexConnecting_2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_2Completed(Me, New GartevexConnecting_2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GartevexConnecting_3", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_3(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As DataSet
            ' The DataSet reply is rebuilt by the XML serializer from the schema and data carried
            ' in the response.
            Dim results() As Object = Me.Invoke("GartevexConnecting_3", New Object() {pConnectingString, FileBinario})
            ' CType gives Nothing if element 0 is Nothing.
            Return CType(results(0),DataSet)
        End Function
        
        Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            ' Short overload with Nothing userState.
            Me.GartevexConnecting_3Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            ' Separate lazily created callback.
            If (Me.GartevexConnecting_3OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_3OperationCompleted = AddressOf Me.OnGartevexConnecting_3OperationCompleted
            End If
            ' Two arguments, in the same order.
            Me.InvokeAsync("GartevexConnecting_3", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_3OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_3OperationCompleted(ByVal arg As Object)
            ' Only raised if handled.
            If (Not (Me.GartevexConnecting_3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_3Completed(Me, New GartevexConnecting_3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GartevexConnecting_4", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_4(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String()
            ' Same two arguments. The reply is an array of strings.
            Dim results() As Object = Me.Invoke("GartevexConnecting_4", New Object() {pConnectingString, FileBinario})
            ' Returns the array from element 0, or Nothing.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GartevexConnecting_4Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            ' Nothing as userState.
            Me.GartevexConnecting_4Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        Public Overloads Sub GartevexConnecting_4Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            ' Callback cached on first use.
            If (Me.GartevexConnecting_4OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_4OperationCompleted = AddressOf Me.OnGartevexConnecting_4OperationCompleted
            End If
            ' Two arguments, matching the blocking call.
            Me.InvokeAsync("GartevexConnecting_4", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_4OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_4OperationCompleted(ByVal arg As Object)
            ' Skips raising when nobody listens.
            If (Not (Me.GartevexConnecting_4CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_4Completed(Me, New GartevexConnecting_4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call started with this userState. Its Completed event
        ''' then reports Cancelled as True. Calls started through a short overload carry Nothing as
        ''' their state.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL points at a service on this machine. The constructor and the Url
        ''' setter use it to switch default credentials on or off.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or an empty string counts as not local, so the constructor treats an unset
            ' URL as an explicit choice.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed string. A
            ' bad URL in the settings therefore makes the proxy's constructor throw.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Any other host or a low port falls through to False.
            Return false
        End Function
    End Class
    
End Namespace
