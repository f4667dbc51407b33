' Wraps a remote SOAP service as a client class. Each remote operation gets a blocking method that
' packs its arguments into an object array for Invoke and casts the first returned value to the
' declared type. Each operation also gets a pair of Async overloads and a private callback that
' turns the finished call into a typed Completed event. Every operation except
' ImpostaStatoClientAvviato sends the AuthenticationValue object as a SOAP header, so callers
' assign that property before calling. The endpoint is read from application settings when the
' client is built. The Url and UseDefaultCredentials properties share one flag that decides
' whether default Windows credentials are switched off when the client moves from a local port to
' another host.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceUrano
    
    ''' <summary>
    ''' The binding attribute gives the binding name and XML namespace that every SoapDocumentMethod
    ''' attribute below repeats in its action and request and response namespaces. If the server's
    ''' namespace changes, all of these must change together, or requests will not match the
    ''' server's operations. DebuggerStepThrough makes the debugger step over these members when
    ''' stepping into a call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Backing store for AuthenticationValue. Each method marked with
        ''' SoapHeader("AuthenticationValue") reads this member when it builds its request. A value
        ''' assigned here therefore applies to every later call on this instance, synchronous or
        ''' asynchronous, until it is replaced.
        ''' </summary>
        Private authenticationValueField As Authentication
        
        ''' <summary>
        ''' Each operation has one callback field of this kind. It stays Nothing until that
        ''' operation's first Async call creates it, and the same delegate is then reused for every
        ''' later Async call of that operation on this instance.
        ''' </summary>
        Private Registra_IUVOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImportaVersamentiPagoPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImportaVersamentiPagoPA_TESTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LeggiDaOlimpoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DownloadFileSuAmbienteLavoroTempOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DownloadFileSuAmbienteLetturaTempOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UploadFileSuAmbienteProtettoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImpostaStatoClientAvviatoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImpostaStatoClientAvviato_INIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCampiTestoBaseListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTestiBaseListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnectingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_4OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials counts as chosen on purpose. It is False only when
        ''' the constructor found a local endpoint and no caller has since assigned
        ''' UseDefaultCredentials through this class. Only in that state may the Url setter turn
        ''' default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Builds the client against the endpoint stored in settings. Default Windows credentials
        ''' are enabled only when that endpoint is a local port, as tested by
        ''' IsLocalFileSystemWebService.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The assignment goes through the shadowing Url setter below, not the base property. A
            ' settings value that is not an absolute URI makes IsLocalFileSystemWebService throw,
            ' either here or on the next line, so a bad setting fails at construction.
            Me.Url = My.MySettings.Default.PeldeRel_WebServiceUrano_WebService
            ' For a local endpoint, credentials are switched on by default but the flag stays
            ' False. This marks them as implicit, so a later move to a remote Url can undo them.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint, nothing is changed on the base credentials. The flag is
                ' set True so the Url setter will never touch UseDefaultCredentials for this
                ' instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Holds the header object sent with the authenticated operations. If no value is assigned,
        ''' the field stays Nothing.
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
        ''' Shadows the base Url so that changing the endpoint can also reset credentials the
        ''' constructor enabled implicitly. Shadows is not an override: code that holds this object
        ''' as a SoapHttpClientProtocol and sets Url there bypasses this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three tests must hold: the current address is local, credentials were never
                ' set explicitly, and the new address is not local. Example: built with a
                ' localhost address on port 8080, then assigned an address on another host,
                ' default credentials are cleared before the switch. Assigning another localhost
                ' address on port 9000 keeps them. If a caller had set UseDefaultCredentials
                ' itself, they are always kept. The new value is tested before it is stored, so an
                ' invalid string throws here and the old Url stays in place.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so the explicit flag stays False. Going
                    ' through the shadowing property would set it True.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base Url is replaced only after the credential decision, because that
                ' decision needs the old address in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment made through this class marks the
        ''' choice as explicit. After that, a later Url change will not switch the credentials off.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' The flag is set even when the assigned value equals the current one. The mere
                ' act of assigning pins the setting.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' The Completed events are raised only from the private On...OperationCompleted callbacks
        ''' after an Async call finishes. A handler must be attached before the call completes, or
        ''' the result is dropped without notice.
        ''' </summary>
        Public Event Registra_IUVCompleted As Registra_IUVCompletedEventHandler
        
        Public Event ImportaVersamentiPagoPACompleted As ImportaVersamentiPagoPACompletedEventHandler
        
        Public Event ImportaVersamentiPagoPA_TESTCompleted As ImportaVersamentiPagoPA_TESTCompletedEventHandler
        
        Public Event LeggiDaOlimpoCompleted As LeggiDaOlimpoCompletedEventHandler
        
        Public Event DownloadFileSuAmbienteLavoroTempCompleted As DownloadFileSuAmbienteLavoroTempCompletedEventHandler
        
        Public Event DownloadFileSuAmbienteLetturaTempCompleted As DownloadFileSuAmbienteLetturaTempCompletedEventHandler
        
        Public Event UploadFileSuAmbienteProtettoCompleted As UploadFileSuAmbienteProtettoCompletedEventHandler
        
        Public Event ImpostaStatoClientAvviatoCompleted As ImpostaStatoClientAvviatoCompletedEventHandler
        
        Public Event ImpostaStatoClientAvviato_INICompleted As ImpostaStatoClientAvviato_INICompletedEventHandler
        
        Public Event GetCampiTestoBaseListCompleted As GetCampiTestoBaseListCompletedEventHandler
        
        Public Event GetTestiBaseListCompleted As GetTestiBaseListCompletedEventHandler
        
        Public Event GartevexConnectingCompleted As GartevexConnectingCompletedEventHandler
        
        Public Event GartevexConnecting_1Completed As GartevexConnecting_1CompletedEventHandler
        
        Public Event GartevexConnecting_2Completed As GartevexConnecting_2CompletedEventHandler
        
        Public Event GartevexConnecting_3Completed As GartevexConnecting_3CompletedEventHandler
        
        Public Event GartevexConnecting_4Completed As GartevexConnecting_4CompletedEventHandler
        
        ''' <summary>
        ''' The SoapHeader attribute makes the framework add the AuthenticationValue member to the
        ''' request. The document/literal wrapped style sends the parameters as child elements of a
        ''' wrapper element named after the operation, in the service namespace. The base64Binary
        ''' element attribute makes pFileXML travel as base64 text inside that element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Registra_IUV", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Registra_IUV(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String) As Boolean
            ' Invoke finds this method by name to read its attributes. It serializes the array
            ' items in the same order as the method's parameters, so the array order must always
            ' match the signature. A SOAP fault from the server surfaces as a SoapException from
            ' this call, not as a False result.
            Dim results() As Object = Me.Invoke("Registra_IUV", New Object() {pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster})
            ' Index 0 holds the return value. Because VB converts Nothing to the type's default,
            ' an empty reply element would come back as False, indistinguishable from a real
            ' False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Convenience overload that starts the call with no user state. Calls started this way
        ''' cannot be told apart from each other in the Completed event or targeted by CancelAsync.
        ''' </summary>
        Public Overloads Sub Registra_IUVAsync(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String)
            Me.Registra_IUVAsync(pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the request and returns at once. The outcome arrives later through
        ''' Registra_IUVCompleted. The base class tracks pending calls by userState, so two
        ''' overlapping calls given the same non-null state object are refused.
        ''' </summary>
        Public Overloads Sub Registra_IUVAsync(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String, ByVal userState As Object)
            ' The callback delegate is created once and cached in its field. Later calls of this
            ' operation then share a single delegate instance instead of allocating one each time.
            If (Me.Registra_IUVOperationCompleted Is Nothing) Then
                Me.Registra_IUVOperationCompleted = AddressOf Me.OnRegistra_IUVOperationCompleted
            End If
            ' The argument array follows the same positional rule as the synchronous Invoke. The
            ' base class runs the call in the background and posts the cached callback back
            ' through the synchronization context captured when the call began, so in a UI
            ' application the event is raised on the starting thread.
            Me.InvokeAsync("Registra_IUV", New Object() {pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster}, Me.Registra_IUVOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion posted by InvokeAsync. The arg parameter is an
        ''' InvokeCompletedEventArgs carrying the raw results array, any exception, the cancelled
        ''' flag and the caller's userState.
        ''' </summary>
        Private Sub OnRegistra_IUVOperationCompleted(ByVal arg As Object)
            ' Registra_IUVCompletedEvent is the hidden delegate field that VB creates for the
            ' event. When it is Nothing, no handler is attached, so the event arguments are not
            ' built at all.
            If (Not (Me.Registra_IUVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors are not thrown here. A failed or cancelled call is reported only through
                ' the Error and Cancelled values passed into the event arguments, so handlers must
                ' check them before reading a result.
                RaiseEvent Registra_IUVCompleted(Me, New Registra_IUVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same authenticated, wrapped literal form as Registra_IUV, with the same six parameters
        ''' in the same order. The difference is that the reply is a base64-encoded byte array
        ''' instead of a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ImportaVersamentiPagoPA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImportaVersamentiPagoPA(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' The request body is built from the six arguments in signature order, so a parameter
            ' added to the signature must also be added at the same position here and in the Async
            ' overload.
            Dim results() As Object = Me.Invoke("ImportaVersamentiPagoPA", New Object() {pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster})
            ' For an array type, an empty reply element leaves results(0) as Nothing, so callers
            ' must handle a Nothing return as well as an empty array.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state, so completions of overlapping calls cannot be
        ''' matched to their starts.
        ''' </summary>
        Public Overloads Sub ImportaVersamentiPagoPAAsync(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String)
            Me.ImportaVersamentiPagoPAAsync(pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster, Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares the pattern of Registra_IUVAsync: the callback is created lazily and reused, and
        ''' the outcome is delivered only through ImportaVersamentiPagoPACompleted.
        ''' </summary>
        Public Overloads Sub ImportaVersamentiPagoPAAsync(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String, ByVal userState As Object)
            If (Me.ImportaVersamentiPagoPAOperationCompleted Is Nothing) Then
                Me.ImportaVersamentiPagoPAOperationCompleted = AddressOf Me.OnImportaVersamentiPagoPAOperationCompleted
            End If
            Me.InvokeAsync("ImportaVersamentiPagoPA", New Object() {pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster}, Me.ImportaVersamentiPagoPAOperationCompleted, userState)
        End Sub
        
        Private Sub OnImportaVersamentiPagoPAOperationCompleted(ByVal arg As Object)
            ' Skips building the event arguments when no handler is attached to
            ' ImportaVersamentiPagoPACompleted.
            If (Not (Me.ImportaVersamentiPagoPACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImportaVersamentiPagoPACompleted(Me, New ImportaVersamentiPagoPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation sends no arguments but still carries the AuthenticationValue header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ImportaVersamentiPagoPA_TEST", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImportaVersamentiPagoPA_TEST() As Object
            ' New Object(-1) {} is an empty array. Its zero length matches the method's empty
            ' parameter list, as Invoke requires.
            Dim results() As Object = Me.Invoke("ImportaVersamentiPagoPA_TEST", New Object(-1) {})
            ' The result is passed back without any conversion, so callers receive whatever object
            ' the serializer produced for the reply and must test its type themselves.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Starts the parameterless call with no user state.
        ''' </summary>
        Public Overloads Sub ImportaVersamentiPagoPA_TESTAsync()
            Me.ImportaVersamentiPagoPA_TESTAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The empty argument array is passed here too, and the callback field is filled on first
        ''' use like the other operations.
        ''' </summary>
        Public Overloads Sub ImportaVersamentiPagoPA_TESTAsync(ByVal userState As Object)
            If (Me.ImportaVersamentiPagoPA_TESTOperationCompleted Is Nothing) Then
                Me.ImportaVersamentiPagoPA_TESTOperationCompleted = AddressOf Me.OnImportaVersamentiPagoPA_TESTOperationCompleted
            End If
            Me.InvokeAsync("ImportaVersamentiPagoPA_TEST", New Object(-1) {}, Me.ImportaVersamentiPagoPA_TESTOperationCompleted, userState)
        End Sub
        
        Private Sub OnImportaVersamentiPagoPA_TESTOperationCompleted(ByVal arg As Object)
            ' Raises ImportaVersamentiPagoPA_TESTCompleted only when a handler is attached.
            If (Not (Me.ImportaVersamentiPagoPA_TESTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImportaVersamentiPagoPA_TESTCompleted(Me, New ImportaVersamentiPagoPA_TESTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike most operations here, the session identifier is a Long named IDSessionUrano
        ''' rather than a String. The XML payload is sent as base64 bytes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LeggiDaOlimpo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LeggiDaOlimpo(ByVal IDSessionUrano As Long, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal XmlOlimpo() As Byte, ByVal GartevexMasterParam As String, ByVal CodEnte As String) As String
            ' The four values are sent in signature order: session, XML bytes,
            ' GartevexMasterParam, then CodEnte.
            Dim results() As Object = Me.Invoke("LeggiDaOlimpo", New Object() {IDSessionUrano, XmlOlimpo, GartevexMasterParam, CodEnte})
            ' The reply is a string. An absent value comes back as Nothing rather than an empty
            ' string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without user state. It forwards to the full overload below.
        ''' </summary>
        Public Overloads Sub LeggiDaOlimpoAsync(ByVal IDSessionUrano As Long, ByVal XmlOlimpo() As Byte, ByVal GartevexMasterParam As String, ByVal CodEnte As String)
            Me.LeggiDaOlimpoAsync(IDSessionUrano, XmlOlimpo, GartevexMasterParam, CodEnte, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same four arguments, in the same order as the synchronous call. The outcome is reported
        ''' through LeggiDaOlimpoCompleted.
        ''' </summary>
        Public Overloads Sub LeggiDaOlimpoAsync(ByVal IDSessionUrano As Long, ByVal XmlOlimpo() As Byte, ByVal GartevexMasterParam As String, ByVal CodEnte As String, ByVal userState As Object)
            If (Me.LeggiDaOlimpoOperationCompleted Is Nothing) Then
                Me.LeggiDaOlimpoOperationCompleted = AddressOf Me.OnLeggiDaOlimpoOperationCompleted
            End If
            Me.InvokeAsync("LeggiDaOlimpo", New Object() {IDSessionUrano, XmlOlimpo, GartevexMasterParam, CodEnte}, Me.LeggiDaOlimpoOperationCompleted, userState)
        End Sub
        
        Private Sub OnLeggiDaOlimpoOperationCompleted(ByVal arg As Object)
            ' No handler attached means the completion is ignored without error.
            If (Not (Me.LeggiDaOlimpoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LeggiDaOlimpoCompleted(Me, New LeggiDaOlimpoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Asks the server for a file's bytes. The reply is a base64 array, so the whole file is
        ''' held in memory on both the request and the response side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DownloadFileSuAmbienteLavoroTemp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFileSuAmbienteLavoroTemp(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' pIDOlimpoDocFile is a Long and sits third, between the path and the entity code. Its
            ' position must stay the same in this array and in the Async variant.
            Dim results() As Object = Me.Invoke("DownloadFileSuAmbienteLavoroTemp", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea})
            ' A missing file content comes back as Nothing, not as a zero-length array.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub DownloadFileSuAmbienteLavoroTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.DownloadFileSuAmbienteLavoroTempAsync(pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Packs the same five values as the synchronous call before handing them to InvokeAsync.
        ''' </summary>
        Public Overloads Sub DownloadFileSuAmbienteLavoroTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.DownloadFileSuAmbienteLavoroTempOperationCompleted Is Nothing) Then
                Me.DownloadFileSuAmbienteLavoroTempOperationCompleted = AddressOf Me.OnDownloadFileSuAmbienteLavoroTempOperationCompleted
            End If
            Me.InvokeAsync("DownloadFileSuAmbienteLavoroTemp", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea}, Me.DownloadFileSuAmbienteLavoroTempOperationCompleted, userState)
        End Sub
        
        Private Sub OnDownloadFileSuAmbienteLavoroTempOperationCompleted(ByVal arg As Object)
            ' Raises DownloadFileSuAmbienteLavoroTempCompleted only when a handler exists.
            If (Not (Me.DownloadFileSuAmbienteLavoroTempCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DownloadFileSuAmbienteLavoroTempCompleted(Me, New DownloadFileSuAmbienteLavoroTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same shape as DownloadFileSuAmbienteLavoroTemp but without the Long document
        ''' identifier, so it takes four arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DownloadFileSuAmbienteLetturaTemp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFileSuAmbienteLetturaTemp(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Four positional arguments in signature order.
            Dim results() As Object = Me.Invoke("DownloadFileSuAmbienteLetturaTemp", New Object() {pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea})
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Overload without user state.
        ''' </summary>
        Public Overloads Sub DownloadFileSuAmbienteLetturaTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.DownloadFileSuAmbienteLetturaTempAsync(pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the four-argument download and reports it through
        ''' DownloadFileSuAmbienteLetturaTempCompleted.
        ''' </summary>
        Public Overloads Sub DownloadFileSuAmbienteLetturaTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.DownloadFileSuAmbienteLetturaTempOperationCompleted Is Nothing) Then
                Me.DownloadFileSuAmbienteLetturaTempOperationCompleted = AddressOf Me.OnDownloadFileSuAmbienteLetturaTempOperationCompleted
            End If
            Me.InvokeAsync("DownloadFileSuAmbienteLetturaTemp", New Object() {pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea}, Me.DownloadFileSuAmbienteLetturaTempOperationCompleted, userState)
        End Sub
        
        Private Sub OnDownloadFileSuAmbienteLetturaTempOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing field before building arguments.
            If (Not (Me.DownloadFileSuAmbienteLetturaTempCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DownloadFileSuAmbienteLetturaTempCompleted(Me, New DownloadFileSuAmbienteLetturaTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a whole file in one request. FileBinario is base64-encoded, and pDimensioneFile
        ''' and pSHA travel beside it as separate values. Nothing on the client checks that the size
        ''' or hash matches the bytes; they are passed through exactly as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadFileSuAmbienteProtetto", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFileSuAmbienteProtetto(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String) As String
            ' Ten values are sent strictly in signature order. Several neighbours share a type
            ' (two Longs, several Strings), so swapping two of them would still compile but send
            ' wrong data.
            Dim results() As Object = Me.Invoke("UploadFileSuAmbienteProtetto", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto})
            ' The server's reply is returned as a string, or Nothing if the reply element is
            ' empty.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all ten values with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub UploadFileSuAmbienteProtettoAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String)
            Me.UploadFileSuAmbienteProtettoAsync(pSessionID, pPathFileServer, pIDOlimpoDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument array here must mirror the one in the synchronous method exactly, because
        ''' both are serialized against the same signature.
        ''' </summary>
        Public Overloads Sub UploadFileSuAmbienteProtettoAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String, ByVal userState As Object)
            If (Me.UploadFileSuAmbienteProtettoOperationCompleted Is Nothing) Then
                Me.UploadFileSuAmbienteProtettoOperationCompleted = AddressOf Me.OnUploadFileSuAmbienteProtettoOperationCompleted
            End If
            Me.InvokeAsync("UploadFileSuAmbienteProtetto", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto}, Me.UploadFileSuAmbienteProtettoOperationCompleted, userState)
        End Sub
        
        Private Sub OnUploadFileSuAmbienteProtettoOperationCompleted(ByVal arg As Object)
            ' Raises UploadFileSuAmbienteProtettoCompleted only if a handler is attached.
            If (Not (Me.UploadFileSuAmbienteProtettoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UploadFileSuAmbienteProtettoCompleted(Me, New UploadFileSuAmbienteProtettoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the one operation without a SoapHeader attribute. AuthenticationValue is never
        ''' sent with it, whatever that property holds.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ImpostaStatoClientAvviato", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaStatoClientAvviato() As String
            ' Invoked with an empty argument array, to match the empty parameter list.
            Dim results() As Object = Me.Invoke("ImpostaStatoClientAvviato", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the headerless call with no user state.
        ''' </summary>
        Public Overloads Sub ImpostaStatoClientAvviatoAsync()
            Me.ImpostaStatoClientAvviatoAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates and reuses this operation's callback, like the others.
        ''' </summary>
        Public Overloads Sub ImpostaStatoClientAvviatoAsync(ByVal userState As Object)
            If (Me.ImpostaStatoClientAvviatoOperationCompleted Is Nothing) Then
                Me.ImpostaStatoClientAvviatoOperationCompleted = AddressOf Me.OnImpostaStatoClientAvviatoOperationCompleted
            End If
            Me.InvokeAsync("ImpostaStatoClientAvviato", New Object(-1) {}, Me.ImpostaStatoClientAvviatoOperationCompleted, userState)
        End Sub
        
        Private Sub OnImpostaStatoClientAvviatoOperationCompleted(ByVal arg As Object)
            ' Raises ImpostaStatoClientAvviatoCompleted only when a handler exists.
            If (Not (Me.ImpostaStatoClientAvviatoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImpostaStatoClientAvviatoCompleted(Me, New ImpostaStatoClientAvviatoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes session, entity and environment codes. Unlike ImpostaStatoClientAvviato, it does
        ''' send the AuthenticationValue header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ImpostaStatoClientAvviato_INI", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaStatoClientAvviato_INI(ByVal pSessionID As String, ByVal pCodEnte As String, ByVal pCodAmbienteInLinea As String) As String
            ' Three positional arguments in signature order.
            Dim results() As Object = Me.Invoke("ImpostaStatoClientAvviato_INI", New Object() {pSessionID, pCodEnte, pCodAmbienteInLinea})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without user state.
        ''' </summary>
        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal pSessionID As String, ByVal pCodEnte As String, ByVal pCodAmbienteInLinea As String)
            Me.ImpostaStatoClientAvviato_INIAsync(pSessionID, pCodEnte, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Forwards the three values and reports through ImpostaStatoClientAvviato_INICompleted.
        ''' </summary>
        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal pSessionID As String, ByVal pCodEnte As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.ImpostaStatoClientAvviato_INIOperationCompleted Is Nothing) Then
                Me.ImpostaStatoClientAvviato_INIOperationCompleted = AddressOf Me.OnImpostaStatoClientAvviato_INIOperationCompleted
            End If
            Me.InvokeAsync("ImpostaStatoClientAvviato_INI", New Object() {pSessionID, pCodEnte, pCodAmbienteInLinea}, Me.ImpostaStatoClientAvviato_INIOperationCompleted, userState)
        End Sub
        
        Private Sub OnImpostaStatoClientAvviato_INIOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is attached.
            If (Not (Me.ImpostaStatoClientAvviato_INICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImpostaStatoClientAvviato_INICompleted(Me, New ImpostaStatoClientAvviato_INICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends seven values mixing String, Integer, Long and Boolean, and receives a string
        ''' array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCampiTestoBaseList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCampiTestoBaseList(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            ' Integer pTipoTesto and Long pIDAtto are positions 3 and 4. The Boolean
            ' pVediTuttiCampi follows them, and the order must match the signature.
            Dim results() As Object = Me.Invoke("GetCampiTestoBaseList", New Object() {pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnteInLinea, pCodAmbienteInLinea})
            ' A missing list arrives as Nothing rather than as an empty array, so loops over the
            ' result need a Nothing check.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Forwards the seven values without user state.
        ''' </summary>
        Public Overloads Sub GetCampiTestoBaseListAsync(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.GetCampiTestoBaseListAsync(pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same seven values in the same order, reported through GetCampiTestoBaseListCompleted.
        ''' </summary>
        Public Overloads Sub GetCampiTestoBaseListAsync(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.GetCampiTestoBaseListOperationCompleted Is Nothing) Then
                Me.GetCampiTestoBaseListOperationCompleted = AddressOf Me.OnGetCampiTestoBaseListOperationCompleted
            End If
            Me.InvokeAsync("GetCampiTestoBaseList", New Object() {pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetCampiTestoBaseListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCampiTestoBaseListOperationCompleted(ByVal arg As Object)
            ' Checks for subscribers before building event arguments.
            If (Not (Me.GetCampiTestoBaseListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCampiTestoBaseListCompleted(Me, New GetCampiTestoBaseListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes session, entity and environment codes and receives a string array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetTestiBaseList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTestiBaseList(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            ' The argument order matches ImpostaStatoClientAvviato_INI, but this is a separate
            ' SOAP action.
            Dim results() As Object = Me.Invoke("GetTestiBaseList", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea})
            ' As with the other array results, Nothing is possible when the reply carries no list.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Overload without user state.
        ''' </summary>
        Public Overloads Sub GetTestiBaseListAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.GetTestiBaseListAsync(pSessionID, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reports through GetTestiBaseListCompleted.
        ''' </summary>
        Public Overloads Sub GetTestiBaseListAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.GetTestiBaseListOperationCompleted Is Nothing) Then
                Me.GetTestiBaseListOperationCompleted = AddressOf Me.OnGetTestiBaseListOperationCompleted
            End If
            Me.InvokeAsync("GetTestiBaseList", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetTestiBaseListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTestiBaseListOperationCompleted(ByVal arg As Object)
            ' Raises only when a handler is attached.
            If (Not (Me.GetTestiBaseListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTestiBaseListCompleted(Me, New GetTestiBaseListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The five GartevexConnecting operations take the same two arguments and differ only in
        ''' return type: String here, then Boolean, Byte(), DataSet and String() for _1 to _4. Each
        ''' has its own SOAP action, so choosing the method chooses the server operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GartevexConnecting", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String
            ' pConnectingString and FileBinario are the only two values sent. FileBinario is
            ' base64-encoded, and its XmlElement attribute must stay in step with the server's
            ' schema.
            Dim results() As Object = Me.Invoke("GartevexConnecting", New Object() {pConnectingString, FileBinario})
            ' Casts the reply to String. The other variants cast index 0 to their own return type.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without user state.
        ''' </summary>
        Public Overloads Sub GartevexConnectingAsync(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnectingAsync(pConnectingString, FileBinario, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each GartevexConnecting variant has its own callback field and event, so overlapping
        ''' calls to different variants do not interfere.
        ''' </summary>
        Public Overloads Sub GartevexConnectingAsync(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnectingOperationCompleted Is Nothing) Then
                Me.GartevexConnectingOperationCompleted = AddressOf Me.OnGartevexConnectingOperationCompleted
            End If
            Me.InvokeAsync("GartevexConnecting", New Object() {pConnectingString, FileBinario}, Me.GartevexConnectingOperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnectingOperationCompleted(ByVal arg As Object)
            ' Raises GartevexConnectingCompleted only when a handler exists.
            If (Not (Me.GartevexConnectingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnectingCompleted(Me, New GartevexConnectingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GartevexConnecting_1", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_1(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As Boolean
            ' Same two positional arguments, sent under the _1 action.
            Dim results() As Object = Me.Invoke("GartevexConnecting_1", New Object() {pConnectingString, FileBinario})
            ' An empty reply converts to False, because VB turns Nothing into the Boolean default.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub GartevexConnecting_1Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_1Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reports through GartevexConnecting_1Completed, with its own cached callback.
        ''' </summary>
        Public Overloads Sub GartevexConnecting_1Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_1OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_1OperationCompleted = AddressOf Me.OnGartevexConnecting_1OperationCompleted
            End If
            Me.InvokeAsync("GartevexConnecting_1", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_1OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_1OperationCompleted(ByVal arg As Object)
            ' Checks the _1 event's backing field.
            If (Not (Me.GartevexConnecting_1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_1Completed(Me, New GartevexConnecting_1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GartevexConnecting_2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_2(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Sends the same pair under the _2 action. The reply is a base64 byte array.
            Dim results() As Object = Me.Invoke("GartevexConnecting_2", New Object() {pConnectingString, FileBinario})
            ' Returns Nothing, not an empty array, when the reply has no content.
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GartevexConnecting_2Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_2Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reports through GartevexConnecting_2Completed.
        ''' </summary>
        Public Overloads Sub GartevexConnecting_2Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_2OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_2OperationCompleted = AddressOf Me.OnGartevexConnecting_2OperationCompleted
            End If
            Me.InvokeAsync("GartevexConnecting_2", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_2OperationCompleted(ByVal arg As Object)
            ' Raises only when a handler is attached.
            If (Not (Me.GartevexConnecting_2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_2Completed(Me, New GartevexConnecting_2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GartevexConnecting_3", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_3(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As System.Data.DataSet
            ' Sends the pair under the _3 action. The reply is deserialized into a DataSet.
            Dim results() As Object = Me.Invoke("GartevexConnecting_3", New Object() {pConnectingString, FileBinario})
            ' The DataSet is rebuilt locally from the reply XML, so edits to it stay on the client
            ' unless they are sent back through another call.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_3Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reports through GartevexConnecting_3Completed.
        ''' </summary>
        Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_3OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_3OperationCompleted = AddressOf Me.OnGartevexConnecting_3OperationCompleted
            End If
            Me.InvokeAsync("GartevexConnecting_3", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_3OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_3OperationCompleted(ByVal arg As Object)
            ' Checks for subscribers before building the event arguments.
            If (Not (Me.GartevexConnecting_3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_3Completed(Me, New GartevexConnecting_3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GartevexConnecting_4", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_4(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String()
            ' Sends the pair under the _4 action. The reply is a string array.
            Dim results() As Object = Me.Invoke("GartevexConnecting_4", New Object() {pConnectingString, FileBinario})
            ' May return Nothing when the reply carries no array.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GartevexConnecting_4Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_4Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reports through GartevexConnecting_4Completed.
        ''' </summary>
        Public Overloads Sub GartevexConnecting_4Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_4OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_4OperationCompleted = AddressOf Me.OnGartevexConnecting_4OperationCompleted
            End If
            Me.InvokeAsync("GartevexConnecting_4", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_4OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_4OperationCompleted(ByVal arg As Object)
            ' Raises only when a handler is attached.
            If (Not (Me.GartevexConnecting_4CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_4Completed(Me, New GartevexConnecting_4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Hands cancellation straight to the base class. A call can be targeted only if it was
        ''' started with a userState object, and the same object must be passed here. The
        ''' cancellation is then seen through the Cancelled flag of that operation's Completed event
        ''' arguments.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an address as a local port when its host is the name localhost and its port is
        ''' 1024 or higher. Both the constructor and the Url setter rely on this test to decide
        ''' about default credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL is treated as not local, so a Nothing value does not cause an
            ' exception here.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws on a relative or malformed string, so the constructor and
            ' the Url setter fail when given such a value.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Any address failing either test, port or host name, is not treated as local.
            Return false
        End Function
    End Class
    
End Namespace
