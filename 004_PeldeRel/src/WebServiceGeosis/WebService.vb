' Wraps a remote SOAP service in a client class that exposes eleven operations, each as a blocking
' function plus two overloads that start the same call in the background. The blocking form passes
' its arguments to the base class's Invoke and casts the first returned object. The background
' form hands a cached completion callback to InvokeAsync, and that callback turns the result into
' a typed event. The five lookup operations take a prefix and a count, while the other six send
' the AuthenticationValue property as a SOAP header. The endpoint comes from application settings,
' and the Url and UseDefaultCredentials properties share a private flag so that default
' credentials are switched on automatically only for a local endpoint.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceGeosis
    
    ''' <summary>
    ''' Binds to the SOAP binding named WebServiceSoap. Inheriting SoapHttpClientProtocol supplies
    ''' Invoke, InvokeAsync, CancelAsync and the HTTP settings such as Url and credentials that
    ''' every operation below relies on.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceSoap", [Namespace]:="http://www.docservice.example")>  _
    Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has one completion delegate field like this one. It is created on that
        ''' operation's first background call and reused for every later one, so all background
        ''' calls of an operation end in the same private handler.
        ''' </summary>
        Private GetComuniListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetComuniListProvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAnagListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetToponimiListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetToponimiList_CartografiaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backing store for AuthenticationValue. The header-carrying operations read the property
        ''' when they are invoked and serialize its value into the request header, so it has to hold
        ''' the wanted value before those calls start.
        ''' </summary>
        Private authenticationValueField As Authentication
        
        Private GartevexConnectingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_4OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImpostaStatoClientAvviato_INIOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the caller chose the default-credentials setting, as opposed to the
        ''' constructor's local-endpoint rule choosing it. The Url setter reads this flag so that
        ''' moving to a remote address can undo only the automatic choice and never one the caller
        ''' made.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The address from settings is assigned through this class's own Url setter rather
            ' than the base property, so the credential rule in that setter also runs here.
            Me.Url = My.MySettings.Default.PeldeRel_WebServiceGeosis_WebService
            ' Local means the host is localhost and the port is 1024 or higher, as
            ' IsLocalFileSystemWebService decides. For such an endpoint, the credentials of the
            ' current security context are sent by default.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This line must come after the previous one. The UseDefaultCredentials setter
                ' marks the choice as explicit, so the flag is cleared afterwards to record it as
                ' automatic. If the two steps were swapped, the Url setter could never switch
                ' default credentials off again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint, the flag is set to true so that later Url changes
                ' never alter the base credential setting.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' The SoapHeader attributes on the six authenticated operations name this property.
        ''' Renaming it would break the binding of their header.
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
        ''' Overloads hides the base Url, so assignments made through this class also apply the
        ''' credential rule below. Assignments made through a base-class reference go straight to
        ''' the base property.
        ''' </summary>
        Public Overloads Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current address is local, default
                ' credentials were switched on automatically, and the new address is not local.
                ' For example, moving from localhost on port 8080 to a remote host turns default
                ' credentials off, while moving to localhost on port 9000 leaves them on. Because
                ' AndAlso short-circuits, the new value is parsed only when the first two checks
                ' pass. A malformed new address then throws from the Uri constructor before
                ' anything is assigned.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays false. Going
                    ' through this class's setter would record the change as the caller's own
                    ' choice.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment through this property, even one that repeats the current value, counts as
        ''' an explicit choice. After that, the Url setter no longer changes the setting.
        ''' </summary>
        Public Overloads Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event GetComuniListCompleted As GetComuniListCompletedEventHandler
        
        '''<remarks/>
        Public Event GetComuniListProvCompleted As GetComuniListProvCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAnagListCompleted As GetAnagListCompletedEventHandler
        
        '''<remarks/>
        Public Event GetToponimiListCompleted As GetToponimiListCompletedEventHandler
        
        '''<remarks/>
        Public Event GetToponimiList_CartografiaCompleted As GetToponimiList_CartografiaCompletedEventHandler
        
        '''<remarks/>
        Public Event GartevexConnectingCompleted As GartevexConnectingCompletedEventHandler
        
        '''<remarks/>
        Public Event GartevexConnecting_1Completed As GartevexConnecting_1CompletedEventHandler
        
        '''<remarks/>
        Public Event GartevexConnecting_2Completed As GartevexConnecting_2CompletedEventHandler
        
        '''<remarks/>
        Public Event GartevexConnecting_3Completed As GartevexConnecting_3CompletedEventHandler
        
        '''<remarks/>
        Public Event GartevexConnecting_4Completed As GartevexConnecting_4CompletedEventHandler
        
        '''<remarks/>
        Public Event ImpostaStatoClientAvviato_INICompleted As ImpostaStatoClientAvviato_INICompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetComuniList", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetComuniList(ByVal prefixText As String, ByVal count As Integer) As String()
            ' The name passed to Invoke must match this method's own name, whose attribute
            ' supplies the SOAP action and namespaces. The array carries the parameters in
            ' declared order, which becomes the element order in the wrapped request. Invoke
            ' returns the response values with the return value first, so index 0 holds the string
            ' list. A SOAP fault or transport failure comes out as an exception instead of a
            ' result.
            Dim results() As Object = Me.Invoke("GetComuniList", New Object() {prefixText, count})
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetComuniListAsync(ByVal prefixText As String, ByVal count As Integer)
            ' This form supplies no state token, so completion handlers see Nothing as UserState.
            Me.GetComuniListAsync(prefixText, count, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetComuniListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            ' The delegate is built only once and then cached in the field, so repeated calls
            ' reuse it.
            If (Me.GetComuniListOperationCompleted Is Nothing) Then
                Me.GetComuniListOperationCompleted = AddressOf Me.OnGetComuniListOperationCompleted
            End If
            ' Returns at once while the request runs in the background. The cached callback runs
            ' on completion through the synchronization context captured when the call started.
            ' userState reaches the completion event unchanged and is the key CancelAsync uses, so
            ' calls running at the same time need distinct userState objects.
            Me.InvokeAsync("GetComuniList", New Object() {prefixText, count}, Me.GetComuniListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the background call ends, whether it succeeded, failed or was cancelled. arg
        ''' is the InvokeCompletedEventArgs that the base class built.
        ''' </summary>
        Private Sub OnGetComuniListOperationCompleted(ByVal arg As Object)
            ' GetComuniListCompletedEvent is the hidden backing delegate of the event. When
            ' nothing is subscribed, the outcome is discarded, including any error.
            If (Not (Me.GetComuniListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are passed on as they are. No exception is thrown
                ' on this path, so handlers learn of a failure only through Error and Cancelled.
                RaiseEvent GetComuniListCompleted(Me, New GetComuniListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetComuniListProv", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetComuniListProv(ByVal prefixText As String, ByVal count As Integer) As String()
            ' Uses the same prefix-and-count request shape as GetComuniList. Only the operation
            ' name and SOAP action differ, so any difference in the results comes from the server.
            Dim results() As Object = Me.Invoke("GetComuniListProv", New Object() {prefixText, count})
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetComuniListProvAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetComuniListProvAsync(prefixText, count, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetComuniListProvAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetComuniListProvOperationCompleted Is Nothing) Then
                Me.GetComuniListProvOperationCompleted = AddressOf Me.OnGetComuniListProvOperationCompleted
            End If
            Me.InvokeAsync("GetComuniListProv", New Object() {prefixText, count}, Me.GetComuniListProvOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetComuniListProvOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetComuniListProvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetComuniListProvCompleted(Me, New GetComuniListProvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetAnagList", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAnagList(ByVal prefixText As String, ByVal count As Integer) As String()
            ' Follows the same prefix-and-count pattern, with the returned string array taken from
            ' index 0.
            Dim results() As Object = Me.Invoke("GetAnagList", New Object() {prefixText, count})
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAnagListAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetAnagListAsync(prefixText, count, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAnagListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetAnagListOperationCompleted Is Nothing) Then
                Me.GetAnagListOperationCompleted = AddressOf Me.OnGetAnagListOperationCompleted
            End If
            Me.InvokeAsync("GetAnagList", New Object() {prefixText, count}, Me.GetAnagListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAnagListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAnagListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAnagListCompleted(Me, New GetAnagListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetToponimiList", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetToponimiList(ByVal prefixText As String, ByVal count As Integer) As String()
            ' Follows the same pattern again. The sync, async and completion members for this
            ' operation must keep using the same operation name string.
            Dim results() As Object = Me.Invoke("GetToponimiList", New Object() {prefixText, count})
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetToponimiListAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetToponimiListAsync(prefixText, count, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetToponimiListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetToponimiListOperationCompleted Is Nothing) Then
                Me.GetToponimiListOperationCompleted = AddressOf Me.OnGetToponimiListOperationCompleted
            End If
            Me.InvokeAsync("GetToponimiList", New Object() {prefixText, count}, Me.GetToponimiListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetToponimiListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetToponimiListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetToponimiListCompleted(Me, New GetToponimiListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetToponimiList_Cartografia", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetToponimiList_Cartografia(ByVal prefixText As String, ByVal count As Integer) As String()
            ' The underscore is part of the operation name, and it has to match both this method
            ' name and the SOAP action for Invoke to find the method's attributes.
            Dim results() As Object = Me.Invoke("GetToponimiList_Cartografia", New Object() {prefixText, count})
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetToponimiList_CartografiaAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetToponimiList_CartografiaAsync(prefixText, count, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetToponimiList_CartografiaAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetToponimiList_CartografiaOperationCompleted Is Nothing) Then
                Me.GetToponimiList_CartografiaOperationCompleted = AddressOf Me.OnGetToponimiList_CartografiaOperationCompleted
            End If
            Me.InvokeAsync("GetToponimiList_Cartografia", New Object() {prefixText, count}, Me.GetToponimiList_CartografiaOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetToponimiList_CartografiaOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetToponimiList_CartografiaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetToponimiList_CartografiaCompleted(Me, New GetToponimiList_CartografiaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GartevexConnecting", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String
            ' FileBinario travels base64-encoded inside the XML, as its attribute requires, so a
            ' 3,000-byte file becomes 4,000 characters in the request. Because of this method's
            ' SoapHeader attribute, the base class also attaches the current AuthenticationValue.
            Dim results() As Object = Me.Invoke("GartevexConnecting", New Object() {pConnectingString, FileBinario})
            ' This operation returns a single string rather than the arrays the lookups return.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GartevexConnectingAsync(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnectingAsync(pConnectingString, FileBinario, Nothing)
        End Sub
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GartevexConnecting_1", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_1(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As Boolean
            Dim results() As Object = Me.Invoke("GartevexConnecting_1", New Object() {pConnectingString, FileBinario})
            ' The response element is deserialized to a boxed Boolean, which CType unboxes here.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GartevexConnecting_1Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_1Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GartevexConnecting_2", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_2(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' The response element is also declared as base64Binary, so the text is decoded back
            ' into a byte array before it is returned.
            Dim results() As Object = Me.Invoke("GartevexConnecting_2", New Object() {pConnectingString, FileBinario})
            Return CType(results(0),Byte())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GartevexConnecting_2Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_2Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GartevexConnecting_3", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_3(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GartevexConnecting_3", New Object() {pConnectingString, FileBinario})
            ' The DataSet is rebuilt from the schema and data carried in the response before the
            ' cast.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_3Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GartevexConnecting_4", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_4(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String()
            Dim results() As Object = Me.Invoke("GartevexConnecting_4", New Object() {pConnectingString, FileBinario})
            ' Returns a string array like the lookups do, but with the authentication header and a
            ' binary upload.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GartevexConnecting_4Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_4Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/ImpostaStatoClientAvviato_INI", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaStatoClientAvviato_INI(ByVal pIDUtenteSaturnNoti As String, ByVal pCodEnteVenere As String, ByVal pCodAmbienteInLinea As String) As String
            ' All three parameters are strings and are sent in this order. Swapping two arguments
            ' puts the values under the wrong element names with no compile-time or runtime error.
            Dim results() As Object = Me.Invoke("ImpostaStatoClientAvviato_INI", New Object() {pIDUtenteSaturnNoti, pCodEnteVenere, pCodAmbienteInLinea})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal pIDUtenteSaturnNoti As String, ByVal pCodEnteVenere As String, ByVal pCodAmbienteInLinea As String)
            Me.ImpostaStatoClientAvviato_INIAsync(pIDUtenteSaturnNoti, pCodEnteVenere, pCodAmbienteInLinea, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal pIDUtenteSaturnNoti As String, ByVal pCodEnteVenere As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.ImpostaStatoClientAvviato_INIOperationCompleted Is Nothing) Then
                Me.ImpostaStatoClientAvviato_INIOperationCompleted = AddressOf Me.OnImpostaStatoClientAvviato_INIOperationCompleted
            End If
            ' Like the other header-carrying operations, the background form still attaches
            ' AuthenticationValue, because the header comes from this method's attribute that
            ' Invoke and InvokeAsync both read.
            Me.InvokeAsync("ImpostaStatoClientAvviato_INI", New Object() {pIDUtenteSaturnNoti, pCodEnteVenere, pCodAmbienteInLinea}, Me.ImpostaStatoClientAvviato_INIOperationCompleted, userState)
        End Sub
        
        Private Sub OnImpostaStatoClientAvviato_INIOperationCompleted(ByVal arg As Object)
            If (Not (Me.ImpostaStatoClientAvviato_INICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImpostaStatoClientAvviato_INICompleted(Me, New ImpostaStatoClientAvviato_INICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows hides the base method. Cancelling a pending call makes its completion arrive
            ' with Cancelled set to True, and the matching event is raised if anyone is
            ' subscribed. userState must be the same object that was passed to the Async overload.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides the local-endpoint rule that the constructor and the Url setter both use.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' The comparison uses Is, so only Nothing or the String.Empty instance itself returns
            ' False here. Any other string goes on to be parsed.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address throws UriFormatException here instead of returning
            ' False. The exception reaches whichever caller asked, either the constructor or the
            ' Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both conditions must hold: a port of 1024 or higher, and the host name localhost in
            ' any letter case. Localhost on port 8080 gives True and localhost on the default HTTP
            ' port 80 gives False. A loopback IP address on port 8080 also gives False, because
            ' only the host name is compared.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
