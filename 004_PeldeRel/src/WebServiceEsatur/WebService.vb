' Wraps one SOAP web service in a client proxy class: each remote operation has a blocking method
' that calls Invoke and casts the first result, plus two async overloads that call InvokeAsync and
' turn the completion into a typed event. The endpoint comes from application settings in the
' constructor. The shadowed Url and UseDefaultCredentials properties share a private flag, so
' default credentials switched on automatically for a localhost endpoint on a high port are
' switched off again when the URL moves elsewhere, unless the caller set them. Operations marked
' with the SoapHeader attribute send whatever AuthenticationValue holds when they are called.
' Async completions run through cached SendOrPostCallback delegates, one per operation, each
' created on first use.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceEsatur
    
    ''' <summary>
    ''' Typed client for the SOAP binding named WebServiceSoap; DebuggerStepThrough makes the
    ''' debugger step over these members instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceSoap", [Namespace]:="http://www.vendor.example")>  _
    Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached completion delegate for RichiamaDaAltriProgrammiAsync, created on the first async
        ''' call and reused after that; the callback fields below follow the same pattern for their
        ''' own operations.
        ''' </summary>
        Private RichiamaDaAltriProgrammiOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazy callback cache, for GetAnagListAsync.
        ''' </summary>
        Private GetAnagListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Starts as Nothing and is assigned only through the AuthenticationValue setter, so the
        ''' header content is entirely up to the caller.
        ''' </summary>
        Private authenticationValueField As Authentication
        
        ''' <summary>
        ''' Callback cache for the plain GartevexConnecting operation; each numbered variant keeps
        ''' its own, so their completions are routed to separate events.
        ''' </summary>
        Private GartevexConnectingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_4OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImpostaStatoClientAvviato_INIOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has set UseDefaultCredentials, or when the constructor found a
        ''' non-local endpoint; while it is False, the Url setter may turn default credentials off
        ''' on its own.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Assigning Url here goes through the shadowed setter, so its local-endpoint check sees
        ''' the base class's prior URL before the settings value replaces it.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.PeldeRel_WebServiceEsatur_WebService
            ' Worked case: a settings URL with host localhost and port 8080 passes the check, so
            ' default credentials are enabled but still marked as automatic.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' The property set just above flipped the flag to True, so it is put back to False
                ' to mark the choice as automatic rather than the caller's.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any other endpoint counts as explicit, and from then on the Url setter never
                ' changes credentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Header object sent with each call whose method carries the SoapHeader attribute naming
        ''' this property; set it before such a call.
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
        ''' Shadows rather than overrides the base Url, so code holding this object through a
        ''' base-typed reference sets the base property directly and skips the credential logic
        ''' below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three tests must hold: the current URL is local, credentials were turned on
                ' automatically, and the new URL is not local. Example: moving from localhost port
                ' 8080 to a named server turns default credentials off, while moving to localhost
                ' port 9090 leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False; going
                    ' through the shadowed setter would record the choice as the caller's.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new value is stored only after the check, because the check compares the old
                ' URL with the new one.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed so that any caller assignment, even one repeating the current value, is
        ''' recorded as explicit, and the Url setter then leaves credentials alone.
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
        ''' Raised from the completion callback of RichiamaDaAltriProgrammiAsync; with no handler
        ''' attached the async result is dropped. Each event below pairs with its own operation the
        ''' same way.
        ''' </summary>
        Public Event RichiamaDaAltriProgrammiCompleted As RichiamaDaAltriProgrammiCompletedEventHandler
        
        Public Event GetAnagListCompleted As GetAnagListCompletedEventHandler
        
        Public Event GartevexConnectingCompleted As GartevexConnectingCompletedEventHandler
        
        Public Event GartevexConnecting_1Completed As GartevexConnecting_1CompletedEventHandler
        
        Public Event GartevexConnecting_2Completed As GartevexConnecting_2CompletedEventHandler
        
        Public Event GartevexConnecting_3Completed As GartevexConnecting_3CompletedEventHandler
        
        Public Event GartevexConnecting_4Completed As GartevexConnecting_4CompletedEventHandler
        
        Public Event ImpostaStatoClientAvviato_INICompleted As ImpostaStatoClientAvviato_INICompletedEventHandler
        
        ''' <summary>
        ''' Document/literal wrapped call sent without the Authentication header; the eight
        ''' arguments travel in this order as child elements of the request wrapper, and the single
        ''' return value comes back as a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/RichiamaDaAltriProgrammi", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RichiamaDaAltriProgrammi(ByVal Pgm As String, ByVal IDSessione As Long, ByVal IDOperatore As Long, ByVal Password As String, ByVal EnteDBSelezionato As String, ByVal pFunzione As String, ByVal p1 As String, ByVal p2 As String) As String
            ' Invoke blocks until the response arrives and throws on a SOAP fault or transport
            ' error; results holds the return value first, followed by any out parameters, of
            ' which there are none here.
            Dim results() As Object = Me.Invoke("RichiamaDaAltriProgrammi", New Object() {Pgm, IDSessione, IDOperatore, Password, EnteDBSelezionato, pFunzione, p1, p2})
            ' With Option Strict Off this CType is the only conversion check on the response; a
            ' Nothing return passes through as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so completion events from concurrent calls can't be told
        ''' apart by their UserState.
        ''' </summary>
        Public Overloads Sub RichiamaDaAltriProgrammiAsync(ByVal Pgm As String, ByVal IDSessione As Long, ByVal IDOperatore As Long, ByVal Password As String, ByVal EnteDBSelezionato As String, ByVal pFunzione As String, ByVal p1 As String, ByVal p2 As String)
            Me.RichiamaDaAltriProgrammiAsync(Pgm, IDSessione, IDOperatore, Password, EnteDBSelezionato, pFunzione, p1, p2, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState travels with the request and comes back in the event args' UserState; it is
        ''' also the key CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub RichiamaDaAltriProgrammiAsync(ByVal Pgm As String, ByVal IDSessione As Long, ByVal IDOperatore As Long, ByVal Password As String, ByVal EnteDBSelezionato As String, ByVal pFunzione As String, ByVal p1 As String, ByVal p2 As String, ByVal userState As Object)
            ' The delegate is built once per instance and reused, so repeated async calls don't
            ' create a new callback each time.
            If (Me.RichiamaDaAltriProgrammiOperationCompleted Is Nothing) Then
                Me.RichiamaDaAltriProgrammiOperationCompleted = AddressOf Me.OnRichiamaDaAltriProgrammiOperationCompleted
            End If
            ' Returns at once; the base class sends the request in the background and later posts
            ' the cached callback through the synchronization context that was current when this
            ' method was called.
            Me.InvokeAsync("RichiamaDaAltriProgrammi", New Object() {Pgm, IDSessione, IDOperatore, Password, EnteDBSelezionato, pFunzione, p1, p2}, Me.RichiamaDaAltriProgrammiOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the async call finishes, whether it succeeded, failed or was cancelled; arg is
        ''' the base class's InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnRichiamaDaAltriProgrammiOperationCompleted(ByVal arg As Object)
            ' RichiamaDaAltriProgrammiCompletedEvent is the hidden delegate field VB creates for
            ' the event; checking it skips building the args when no one listens.
            If (Not (Me.RichiamaDaAltriProgrammiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error and Cancelled are copied into the typed args; a handler should
                ' check Error and Cancelled before reading the result, since there is no usable
                ' result when the call failed.
                RaiseEvent RichiamaDaAltriProgrammiCompleted(Me, New RichiamaDaAltriProgrammiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a text prefix and a count and returns a string array; neither value is checked
        ''' here, so any limit on count is left to the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GetAnagList", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAnagList(ByVal prefixText As String, ByVal count As Integer) As String()
            Dim results() As Object = Me.Invoke("GetAnagList", New Object() {prefixText, count})
            ' The cast expects the XML serializer to have produced a String array for the response
            ' element.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Convenience overload that forwards with no userState.
        ''' </summary>
        Public Overloads Sub GetAnagListAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetAnagListAsync(prefixText, count, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-callback and InvokeAsync pattern as RichiamaDaAltriProgrammiAsync, with the
        ''' two arguments in the same order as the blocking call.
        ''' </summary>
        Public Overloads Sub GetAnagListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetAnagListOperationCompleted Is Nothing) Then
                Me.GetAnagListOperationCompleted = AddressOf Me.OnGetAnagListOperationCompleted
            End If
            Me.InvokeAsync("GetAnagList", New Object() {prefixText, count}, Me.GetAnagListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the result in GetAnagListCompletedEventArgs; nothing is raised when no handler is
        ''' attached.
        ''' </summary>
        Private Sub OnGetAnagListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAnagListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAnagListCompleted(Me, New GetAnagListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The header name must match the AuthenticationValue property exactly, because the
        ''' framework finds the header value through that member. The Authentication header goes
        ''' with this call and the other GartevexConnecting and ImpostaStatoClientAvviato_INI calls,
        ''' but not with RichiamaDaAltriProgrammi or GetAnagList.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GartevexConnecting", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String
            ' FileBinario is sent base64-encoded inside the XML body, as the attribute on the
            ' parameter asks, so the payload grows by about a third: 3,000 raw bytes become 4,000
            ' characters.
            Dim results() As Object = Me.Invoke("GartevexConnecting", New Object() {pConnectingString, FileBinario})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GartevexConnectingAsync(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnectingAsync(pConnectingString, FileBinario, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other async starters; the header object is taken from
        ''' AuthenticationValue for this call as well.
        ''' </summary>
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
        ''' Same header and payload shape as GartevexConnecting, but the response is read as a
        ''' Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GartevexConnecting_1", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_1(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As Boolean
            Dim results() As Object = Me.Invoke("GartevexConnecting_1", New Object() {pConnectingString, FileBinario})
            ' CType converts the deserialized value; a Nothing result would convert to False
            ' rather than throw.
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
        ''' Both the request parameter and the return value are base64Binary, so the byte array
        ''' comes back already decoded from the response text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GartevexConnecting_2", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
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
        ''' The response is read as a DataSet, which the XML serializer rebuilds from the schema and
        ''' data in the response element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GartevexConnecting_3", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_3(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GartevexConnecting_3", New Object() {pConnectingString, FileBinario})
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
        ''' Returns a string array from the same two inputs that the other numbered variants take.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GartevexConnecting_4", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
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
        ''' Sends three strings with the Authentication header and returns one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/ImpostaStatoClientAvviato_INI", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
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
            Me.InvokeAsync("ImpostaStatoClientAvviato_INI", New Object() {pIDUtenteSaturnNoti, pCodEnteVenere, pCodAmbienteInLinea}, Me.ImpostaStatoClientAvviato_INIOperationCompleted, userState)
        End Sub
        
        Private Sub OnImpostaStatoClientAvviato_INIOperationCompleted(ByVal arg As Object)
            If (Not (Me.ImpostaStatoClientAvviato_INICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImpostaStatoClientAvviato_INICompleted(Me, New ImpostaStatoClientAvviato_INICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base CancelAsync and forwards to it unchanged; cancelling with the userState
        ''' of a pending call makes its completion event arrive with Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False before a Uri is built, so the Url setter can call this while
            ' the base URL is still unset.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes this constructor throw UriFormatException, which
            ' then escapes from the Url setter or the class constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is the explicit port or the scheme default, so an http or https URL with no
            ' port never passes the 1024 test.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
