' Wraps a remote SOAP service so the program can call its operations either synchronously or
' asynchronously. Each synchronous method passes its arguments to the base class Invoke and casts
' the single returned value to the expected type. Each Async method passes the same arguments to
' InvokeAsync with a cached per-operation callback, and that callback raises the matching
' Completed event. Every operation sends the header held in AuthenticationValue, so it has to be
' set before the first call. The Url and UseDefaultCredentials shadows share one flag that decides
' whether moving away from a localhost endpoint switches default credentials off.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceSaturnNoti

    ''' <summary>
    ''' Client proxy bound to the WebServiceSoap binding; the base SoapHttpClientProtocol builds
    ''' each request from the attributes on the methods below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceSoap", [Namespace]:="http://www.provider.example")>  _
    Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Backing store for the header that every call sends; it stays Nothing until a caller
        ''' assigns AuthenticationValue.
        ''' </summary>
        Private authenticationValueField As Authentication

        ''' <summary>
        ''' Created on the first async call to this operation and reused by every later async call;
        ''' the other OperationCompleted fields follow the same rule for their own operations.
        ''' </summary>
        Private RichiamaDaOlimpoOperationCompleted As System.Threading.SendOrPostCallback

        Private GartevexConnectingOperationCompleted As System.Threading.SendOrPostCallback

        Private GartevexConnecting_1OperationCompleted As System.Threading.SendOrPostCallback

        Private GartevexConnecting_2OperationCompleted As System.Threading.SendOrPostCallback

        Private GartevexConnecting_3OperationCompleted As System.Threading.SendOrPostCallback

        Private GartevexConnecting_4OperationCompleted As System.Threading.SendOrPostCallback

        Private ImpostaStatoClientAvviato_INIOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' False only while the constructor has turned on default credentials for a localhost URL;
        ''' any explicit credential setting, or a non-local starting URL, sets it to True and stops
        ''' the Url setter from touching credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' Goes through the shadowing Url setter below, which can reset credentials only when
            ' the previous base URL was already local.
            Me.Url = My.MySettings.Default.PeldeRel_WebServiceSaturnNoti_WebService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must come after the assignment above, because the UseDefaultCredentials setter
                ' has just forced the flag to True; clearing it lets a later move to a remote URL
                ' turn default credentials off again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Default credentials are left at the base value, and later Url changes will never
                ' alter them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' The SoapHeaderAttribute on every web method refers to this property by name, so renaming
        ''' it breaks the header lookup for all operations.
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
        ''' Declared with Shadows rather than Overrides, so the credential check runs only when the
        ''' object is used through a WebService reference; assigning through a base-class reference
        ''' skips it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so that the flag stays False and this
                    ' reset is not recorded as an explicit choice.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property

        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even of the current value, counts as a deliberate choice and
                ' prevents the Url setter from overriding it later.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        Public Event RichiamaDaOlimpoCompleted As RichiamaDaOlimpoCompletedEventHandler

        Public Event GartevexConnectingCompleted As GartevexConnectingCompletedEventHandler

        Public Event GartevexConnecting_1Completed As GartevexConnecting_1CompletedEventHandler

        Public Event GartevexConnecting_2Completed As GartevexConnecting_2CompletedEventHandler

        Public Event GartevexConnecting_3Completed As GartevexConnecting_3CompletedEventHandler

        Public Event GartevexConnecting_4Completed As GartevexConnecting_4CompletedEventHandler

        Public Event ImpostaStatoClientAvviato_INICompleted As ImpostaStatoClientAvviato_INICompletedEventHandler

        ''' <summary>
        ''' Document-literal, wrapped call: the parameters become child elements of one request
        ''' element, and AuthenticationValue is added as a SOAP header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.provider.example/RichiamaDaOlimpo", RequestNamespace:="http://www.provider.example", ResponseNamespace:="http://www.provider.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RichiamaDaOlimpo(ByVal pIDUtenteSaturnNoti As Long, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pFileXML() As Byte, ByVal pCodEnteVenere As String, ByVal pCodAmbienteInLinea As String) As String
            ' Invoke finds this method's metadata by the name string, so the string and the method
            ' name must stay equal, and the array order must match the parameter list. A SOAP
            ' fault is raised here as an exception.
            Dim results() As Object = Me.Invoke("RichiamaDaOlimpo", New Object() {pIDUtenteSaturnNoti, pFileXML, pCodEnteVenere, pCodAmbienteInLinea})
            ' The wrapped response carries one return value, always at index 0.
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Shorthand that starts the call with no user state, so the Completed handler cannot tell
        ''' apart several calls started this way.
        ''' </summary>
        Public Overloads Sub RichiamaDaOlimpoAsync(ByVal pIDUtenteSaturnNoti As Long, ByVal pFileXML() As Byte, ByVal pCodEnteVenere As String, ByVal pCodAmbienteInLinea As String)
            Me.RichiamaDaOlimpoAsync(pIDUtenteSaturnNoti, pFileXML, pCodEnteVenere, pCodAmbienteInLinea, Nothing)
        End Sub

        Public Overloads Sub RichiamaDaOlimpoAsync(ByVal pIDUtenteSaturnNoti As Long, ByVal pFileXML() As Byte, ByVal pCodEnteVenere As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' Lazy creation keeps one delegate instance per operation for the life of the proxy.
            If (Me.RichiamaDaOlimpoOperationCompleted Is Nothing) Then
                Me.RichiamaDaOlimpoOperationCompleted = AddressOf Me.OnRichiamaDaOlimpoOperationCompleted
            End If
            ' Returns at once; when the response arrives, the base class calls the cached callback
            ' through the event-based async pattern, normally on the caller's synchronization
            ' context.
            Me.InvokeAsync("RichiamaDaOlimpo", New Object() {pIDUtenteSaturnNoti, pFileXML, pCodEnteVenere, pCodAmbienteInLinea}, Me.RichiamaDaOlimpoOperationCompleted, userState)
        End Sub

        Private Sub OnRichiamaDaOlimpoOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the result and any error of the async call are dropped
            ' without notice.
            If (Not (Me.RichiamaDaOlimpoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are carried over so that reading Result on the event args
                ' rethrows the failure instead of returning a value.
                RaiseEvent RichiamaDaOlimpoCompleted(Me, New RichiamaDaOlimpoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.provider.example/GartevexConnecting", RequestNamespace:="http://www.provider.example", ResponseNamespace:="http://www.provider.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String
            ' Same argument order as the other GartevexConnecting calls; only the result type
            ' differs between them.
            Dim results() As Object = Me.Invoke("GartevexConnecting", New Object() {pConnectingString, FileBinario})
            ' A String result; the variants below send the same two arguments but cast index 0 to
            ' Boolean, Byte(), DataSet or String() as their signatures require.
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Async form with no user state; it forwards to the overload below.
        ''' </summary>
        Public Overloads Sub GartevexConnectingAsync(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnectingAsync(pConnectingString, FileBinario, Nothing)
        End Sub

        Public Overloads Sub GartevexConnectingAsync(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            ' Same lazy caching as for RichiamaDaOlimpo, kept separately for this operation.
            If (Me.GartevexConnectingOperationCompleted Is Nothing) Then
                Me.GartevexConnectingOperationCompleted = AddressOf Me.OnGartevexConnectingOperationCompleted
            End If
            Me.InvokeAsync("GartevexConnecting", New Object() {pConnectingString, FileBinario}, Me.GartevexConnectingOperationCompleted, userState)
        End Sub

        Private Sub OnGartevexConnectingOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is attached; otherwise the outcome is
            ' discarded.
            If (Not (Me.GartevexConnectingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnectingCompleted(Me, New GartevexConnectingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.provider.example/GartevexConnecting_1", RequestNamespace:="http://www.provider.example", ResponseNamespace:="http://www.provider.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_1(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As Boolean
            Dim results() As Object = Me.Invoke("GartevexConnecting_1", New Object() {pConnectingString, FileBinario})
            ' CType converts Nothing to False, so a missing return value reads as False rather
            ' than raising an error.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub GartevexConnecting_1Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_1Async(pConnectingString, FileBinario, Nothing)
        End Sub

        Public Overloads Sub GartevexConnecting_1Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_1OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_1OperationCompleted = AddressOf Me.OnGartevexConnecting_1OperationCompleted
            End If
            ' Result and errors reach callers only through GartevexConnecting_1Completed.
            Me.InvokeAsync("GartevexConnecting_1", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_1OperationCompleted, userState)
        End Sub

        Private Sub OnGartevexConnecting_1OperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnecting_1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_1Completed(Me, New GartevexConnecting_1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.provider.example/GartevexConnecting_2", RequestNamespace:="http://www.provider.example", ResponseNamespace:="http://www.provider.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_2(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("GartevexConnecting_2", New Object() {pConnectingString, FileBinario})
            ' The response element is base64 text, which the serializer decodes back into the byte
            ' array returned here.
            Return CType(results(0),Byte())
        End Function

        Public Overloads Sub GartevexConnecting_2Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_2Async(pConnectingString, FileBinario, Nothing)
        End Sub

        Public Overloads Sub GartevexConnecting_2Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_2OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_2OperationCompleted = AddressOf Me.OnGartevexConnecting_2OperationCompleted
            End If
            ' Same request as the synchronous form; the decoded bytes arrive through
            ' GartevexConnecting_2Completed.
            Me.InvokeAsync("GartevexConnecting_2", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_2OperationCompleted, userState)
        End Sub

        Private Sub OnGartevexConnecting_2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnecting_2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_2Completed(Me, New GartevexConnecting_2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.provider.example/GartevexConnecting_3", RequestNamespace:="http://www.provider.example", ResponseNamespace:="http://www.provider.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_3(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GartevexConnecting_3", New Object() {pConnectingString, FileBinario})
            ' The DataSet is rebuilt from the XML in the response before it is returned.
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_3Async(pConnectingString, FileBinario, Nothing)
        End Sub

        Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_3OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_3OperationCompleted = AddressOf Me.OnGartevexConnecting_3OperationCompleted
            End If
            ' The rebuilt DataSet is delivered through GartevexConnecting_3Completed.
            Me.InvokeAsync("GartevexConnecting_3", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_3OperationCompleted, userState)
        End Sub

        Private Sub OnGartevexConnecting_3OperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnecting_3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_3Completed(Me, New GartevexConnecting_3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.provider.example/GartevexConnecting_4", RequestNamespace:="http://www.provider.example", ResponseNamespace:="http://www.provider.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_4(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String()
            Dim results() As Object = Me.Invoke("GartevexConnecting_4", New Object() {pConnectingString, FileBinario})
            ' Each array entry comes from a repeated element in the response.
            Return CType(results(0),String())
        End Function

        Public Overloads Sub GartevexConnecting_4Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_4Async(pConnectingString, FileBinario, Nothing)
        End Sub

        Public Overloads Sub GartevexConnecting_4Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_4OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_4OperationCompleted = AddressOf Me.OnGartevexConnecting_4OperationCompleted
            End If
            ' The string array is delivered through GartevexConnecting_4Completed.
            Me.InvokeAsync("GartevexConnecting_4", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_4OperationCompleted, userState)
        End Sub

        Private Sub OnGartevexConnecting_4OperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnecting_4CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_4Completed(Me, New GartevexConnecting_4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.provider.example/ImpostaStatoClientAvviato_INI", RequestNamespace:="http://www.provider.example", ResponseNamespace:="http://www.provider.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaStatoClientAvviato_INI(ByVal pIDUtenteSaturnNoti As String, ByVal pCodEnteVenere As String, ByVal pCodAmbienteInLinea As String) As String
            Dim results() As Object = Me.Invoke("ImpostaStatoClientAvviato_INI", New Object() {pIDUtenteSaturnNoti, pCodEnteVenere, pCodAmbienteInLinea})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal pIDUtenteSaturnNoti As String, ByVal pCodEnteVenere As String, ByVal pCodAmbienteInLinea As String)
            Me.ImpostaStatoClientAvviato_INIAsync(pIDUtenteSaturnNoti, pCodEnteVenere, pCodAmbienteInLinea, Nothing)
        End Sub

        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal pIDUtenteSaturnNoti As String, ByVal pCodEnteVenere As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.ImpostaStatoClientAvviato_INIOperationCompleted Is Nothing) Then
                Me.ImpostaStatoClientAvviato_INIOperationCompleted = AddressOf Me.OnImpostaStatoClientAvviato_INIOperationCompleted
            End If
            ' The three arguments are sent in declaration order, as in the synchronous form.
            Me.InvokeAsync("ImpostaStatoClientAvviato_INI", New Object() {pIDUtenteSaturnNoti, pCodEnteVenere, pCodAmbienteInLinea}, Me.ImpostaStatoClientAvviato_INIOperationCompleted, userState)
        End Sub

        Private Sub OnImpostaStatoClientAvviato_INIOperationCompleted(ByVal arg As Object)
            ' As for the other operations, the outcome is lost unless a handler is attached.
            If (Not (Me.ImpostaStatoClientAvviato_INICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImpostaStatoClientAvviato_INICompleted(Me, New ImpostaStatoClientAvviato_INICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Cancels the pending call started with this userState; its Completed event then reports
        ''' Cancelled, and reading Result throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws for a malformed or relative string, so a bad URL setting
            ' makes the constructor or the Url setter fail.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' An explicit port is used as written; a URL without one gets the scheme default, 80
            ' or 443, which is below the limit.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' SOAP header with the credentials attached to every web method call; it is serialized as its
    ''' own element in the service namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.provider.example"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.provider.example", IsNullable:=false)>  _
    Public Class Authentication
        Inherits System.Web.Services.Protocols.SoapHeader

        ''' <summary>
        ''' Written into the header as given, with no change made here.
        ''' </summary>
        Private passwordField As String

        Private userNameField As String

        ''' <summary>
        ''' Holds the attributes that are not matched by UserName or Password.
        ''' </summary>
        Private anyAttrField() As System.Xml.XmlAttribute

        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property

        Public Property UserName() As String
            Get
                Return Me.userNameField
            End Get
            Set
                Me.userNameField = value
            End Set
        End Property

        ''' <summary>
        ''' On deserialization, unknown attributes on the header element are collected here; on
        ''' serialization they are written back.
        ''' </summary>
        <System.Xml.Serialization.XmlAnyAttributeAttribute()>  _
        Public Property AnyAttr() As System.Xml.XmlAttribute()
            Get
                Return Me.anyAttrField
            End Get
            Set
                Me.anyAttrField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Passed to RichiamaDaOlimpoCompleted; it keeps the raw result array until a handler reads
    ''' Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RichiamaDaOlimpoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Friend, so only this assembly creates it, from the values of InvokeCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Throws when the call failed or was cancelled, so an error is never returned as
                ' an ordinary string.
                Me.RaiseExceptionIfNecessary
                ' Index 0 is the service's single return value, the same one the synchronous
                ' RichiamaDaOlimpo returns.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

End Namespace
