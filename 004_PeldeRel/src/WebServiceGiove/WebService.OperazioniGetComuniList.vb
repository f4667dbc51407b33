' Exposes each remote SOAP operation of the service through three kinds of entry point: a blocking
' function, a pair of asynchronous overloads and a private completion handler. The blocking
' function passes its arguments to the inherited Invoke. Invoke builds a document/literal wrapped
' request, adds the AuthenticationValue header and returns the reply as an object array, whose
' first slot is cast to the declared return type. The asynchronous path calls InvokeAsync with a
' callback delegate for that operation, held in a field that is created on first use. When the
' reply arrives, the callback repackages the framework's InvokeCompletedEventArgs into that
' operation's own arguments object and raises the matching Completed event. Operations share only
' the inherited connection settings and the header member, so calls need no set order, but each
' call sends whatever AuthenticationValue holds at that moment.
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
        ''' Both attributes steer the inherited Invoke. The first sends the value of the class
        ''' member named AuthenticationValue as a SOAP header. The second fixes the SOAPAction, the
        ''' request and response namespaces and the wrapped literal style, so the method name
        ''' becomes the wrapper element and each parameter becomes a child element. Renaming a
        ''' parameter or changing a namespace changes the XML the server receives, even though the
        ''' Visual Basic call looks the same.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.softwarehouse.example/GetComuniList", RequestNamespace:="http://www.softwarehouse.example/", ResponseNamespace:="http://www.softwarehouse.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetComuniList(ByVal prefixText As String, ByVal count As Integer, ByVal contextKey As String) As String()
            ' Invoke looks up this method's attributes by the name string, so the string must
            ' match the function name exactly. The array is matched to the parameters by position,
            ' so its order must follow the signature. A SOAP fault surfaces here as a
            ' SoapException and a transport failure as a WebException; nothing in this method
            ' catches either.
            Dim results() As Object = Me.Invoke("GetComuniList", New Object() {prefixText, count, contextKey})
            ' Slot zero holds the return value; there are no ByRef parameters, so no other slot is
            ' read. A nil or absent array in the reply casts to Nothing, not to an empty array, so
            ' callers must test for Nothing before reading Length.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state. Use the four-argument form when several lookups may
        ''' be pending at once and the handler must tell their replies apart.
        ''' </summary>
        Public Overloads Sub GetComuniListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal contextKey As String)
            Me.GetComuniListAsync(prefixText, count, contextKey, Nothing)
        End Sub
        
        Public Overloads Sub GetComuniListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal contextKey As String, ByVal userState As Object)
            ' The completion delegate is created once per proxy instance and then reused, so
            ' repeated calls do not allocate a new delegate; a delegate already stored in the
            ' field is kept.
            If (Me.GetComuniListOperationCompleted Is Nothing) Then
                Me.GetComuniListOperationCompleted = AddressOf Me.OnGetComuniListOperationCompleted
            End If
            ' Returns at once. The request runs in the background, and the reply, error or
            ' cancellation comes back only through OnGetComuniListOperationCompleted, with
            ' userState handed back unchanged in the event arguments.
            Me.InvokeAsync("GetComuniList", New Object() {prefixText, count, contextKey}, Me.GetComuniListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs as the InvokeAsync completion callback, receiving an InvokeCompletedEventArgs typed
        ''' as Object. It is posted through the synchronization context captured when the call
        ''' began, so a handler started from a UI thread runs back on that thread.
        ''' </summary>
        Private Sub OnGetComuniListOperationCompleted(ByVal arg As Object)
            ' GetComuniListCompletedEvent is the hidden backing field that Visual Basic creates
            ' for the GetComuniListCompleted event. Testing it skips building the arguments object
            ' when no handler is attached, and in that case the reply is dropped without notice.
            If (Not (Me.GetComuniListCompletedEvent) Is Nothing) Then
                ' For calls started by the method above this cast succeeds, because that is the
                ' type the framework delivers; any other argument type would throw
                ' InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied across as they are, so the
                ' handler itself must check Error and Cancelled before relying on the results.
                RaiseEvent GetComuniListCompleted(Me, New GetComuniListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request and reply shape as GetComuniList: prefixText, count and contextKey are
        ''' sent, and a string array is expected back. Only the operation name and the SOAPAction
        ''' differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.softwarehouse.example/GetTabellaABIList", RequestNamespace:="http://www.softwarehouse.example/", ResponseNamespace:="http://www.softwarehouse.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTabellaABIList(ByVal prefixText As String, ByVal count As Integer, ByVal contextKey As String) As String()
            ' count travels as xs:int and is not checked on this side; any bound on it is applied,
            ' if at all, by the server.
            Dim results() As Object = Me.Invoke("GetTabellaABIList", New Object() {prefixText, count, contextKey})
            ' As with GetComuniList, a nil reply array arrives as Nothing and must be checked for
            ' by the caller.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetTabellaABIListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal contextKey As String)
            Me.GetTabellaABIListAsync(prefixText, count, contextKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each operation owns its own completion field and handler, so a reply to this call never
        ''' raises another operation's event, even when several different operations are pending at
        ''' once.
        ''' </summary>
        Public Overloads Sub GetTabellaABIListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal contextKey As String, ByVal userState As Object)
            If (Me.GetTabellaABIListOperationCompleted Is Nothing) Then
                Me.GetTabellaABIListOperationCompleted = AddressOf Me.OnGetTabellaABIListOperationCompleted
            End If
            Me.InvokeAsync("GetTabellaABIList", New Object() {prefixText, count, contextKey}, Me.GetTabellaABIListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same pattern as OnGetComuniListOperationCompleted, but it raises
        ''' GetTabellaABIListCompleted with GetTabellaABIListCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetTabellaABIListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTabellaABIListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTabellaABIListCompleted(Me, New GetTabellaABIListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Third operation with the prefixText, count and contextKey request shape; the string
        ''' names and the SOAPAction must change together if the server's operation is renamed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.softwarehouse.example/GetTabellaCABList", RequestNamespace:="http://www.softwarehouse.example/", ResponseNamespace:="http://www.softwarehouse.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTabellaCABList(ByVal prefixText As String, ByVal count As Integer, ByVal contextKey As String) As String()
            ' The literal must equal the function name, because Invoke uses it to find this
            ' method's SOAP attributes.
            Dim results() As Object = Me.Invoke("GetTabellaCABList", New Object() {prefixText, count, contextKey})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetTabellaCABListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal contextKey As String)
            Me.GetTabellaCABListAsync(prefixText, count, contextKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' The lazy assignment keeps one delegate per proxy for GetTabellaCABList; the delegate is
        ''' never cleared afterwards.
        ''' </summary>
        Public Overloads Sub GetTabellaCABListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal contextKey As String, ByVal userState As Object)
            If (Me.GetTabellaCABListOperationCompleted Is Nothing) Then
                Me.GetTabellaCABListOperationCompleted = AddressOf Me.OnGetTabellaCABListOperationCompleted
            End If
            Me.InvokeAsync("GetTabellaCABList", New Object() {prefixText, count, contextKey}, Me.GetTabellaCABListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetTabellaCABListCompleted only when a handler is attached; otherwise the
        ''' finished call leaves no trace.
        ''' </summary>
        Private Sub OnGetTabellaCABListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTabellaCABListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTabellaCABListCompleted(Me, New GetTabellaCABListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns raw bytes. The base64Binary marking makes the XML
        ''' serializer read the reply element as base64 text, which is about a third larger than the
        ''' data it carries: 3 bytes travel as 4 characters, so a 3 MB file takes about 4 MB on the
        ''' wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.softwarehouse.example/ScaricaFileGartevexSiopePLUS", RequestNamespace:="http://www.softwarehouse.example/", ResponseNamespace:="http://www.softwarehouse.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ScaricaFileGartevexSiopePLUS() As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' New Object(-1) {} has upper bound -1, so it has zero elements, which matches the
            ' empty parameter list.
            Dim results() As Object = Me.Invoke("ScaricaFileGartevexSiopePLUS", New Object(-1) {})
            ' The whole file is held in memory as one array; a nil reply element yields Nothing.
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub ScaricaFileGartevexSiopePLUSAsync()
            Me.ScaricaFileGartevexSiopePLUSAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' With no arguments, only userState tells concurrent downloads apart; pass a distinct
        ''' object for each call when more than one may be pending.
        ''' </summary>
        Public Overloads Sub ScaricaFileGartevexSiopePLUSAsync(ByVal userState As Object)
            If (Me.ScaricaFileGartevexSiopePLUSOperationCompleted Is Nothing) Then
                Me.ScaricaFileGartevexSiopePLUSOperationCompleted = AddressOf Me.OnScaricaFileGartevexSiopePLUSOperationCompleted
            End If
            ' The same empty argument array is used as in the blocking call, so both paths send an
            ' identical request body.
            Me.InvokeAsync("ScaricaFileGartevexSiopePLUS", New Object(-1) {}, Me.ScaricaFileGartevexSiopePLUSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the finished download to ScaricaFileGartevexSiopePLUSCompleted handlers; the
        ''' bytes stay inside the copied Results array until the arguments object exposes them.
        ''' </summary>
        Private Sub OnScaricaFileGartevexSiopePLUSOperationCompleted(ByVal arg As Object)
            If (Not (Me.ScaricaFileGartevexSiopePLUSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ScaricaFileGartevexSiopePLUSCompleted(Me, New ScaricaFileGartevexSiopePLUSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another parameterless download returning base64-decoded bytes. It follows the same
        ''' contract as ScaricaFileGartevexSiopePLUS, but under its own SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.softwarehouse.example/ScaricaFileSiopePlusxslt", RequestNamespace:="http://www.softwarehouse.example/", ResponseNamespace:="http://www.softwarehouse.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ScaricaFileSiopePlusxslt() As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' An empty argument array with the exact method name; a mismatch between the string
            ' and the function name would stop Invoke from finding the attributes.
            Dim results() As Object = Me.Invoke("ScaricaFileSiopePlusxslt", New Object(-1) {})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub ScaricaFileSiopePlusxsltAsync()
            Me.ScaricaFileSiopePlusxsltAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The field is filled on first use and reused; the call returns before any bytes are
        ''' received.
        ''' </summary>
        Public Overloads Sub ScaricaFileSiopePlusxsltAsync(ByVal userState As Object)
            If (Me.ScaricaFileSiopePlusxsltOperationCompleted Is Nothing) Then
                Me.ScaricaFileSiopePlusxsltOperationCompleted = AddressOf Me.OnScaricaFileSiopePlusxsltOperationCompleted
            End If
            Me.InvokeAsync("ScaricaFileSiopePlusxslt", New Object(-1) {}, Me.ScaricaFileSiopePlusxsltOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ScaricaFileSiopePlusxsltCompleted; an error or cancellation arrives in the same
        ''' event, not as an exception.
        ''' </summary>
        Private Sub OnScaricaFileSiopePlusxsltOperationCompleted(ByVal arg As Object)
            If (Not (Me.ScaricaFileSiopePlusxsltCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ScaricaFileSiopePlusxsltCompleted(Me, New ScaricaFileSiopePlusxsltCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless download of a byte array, encoded as base64 on the wire like the other
        ''' ScaricaFile operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.softwarehouse.example/ScaricaFileMicrosoftXadesdll", RequestNamespace:="http://www.softwarehouse.example/", ResponseNamespace:="http://www.softwarehouse.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ScaricaFileMicrosoftXadesdll() As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' No parameters, so the zero-length argument array is sent; the reply's first slot is
            ' the decoded file.
            Dim results() As Object = Me.Invoke("ScaricaFileMicrosoftXadesdll", New Object(-1) {})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub ScaricaFileMicrosoftXadesdllAsync()
            Me.ScaricaFileMicrosoftXadesdllAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the download in the background; completion is reported only through
        ''' OnScaricaFileMicrosoftXadesdllOperationCompleted.
        ''' </summary>
        Public Overloads Sub ScaricaFileMicrosoftXadesdllAsync(ByVal userState As Object)
            If (Me.ScaricaFileMicrosoftXadesdllOperationCompleted Is Nothing) Then
                Me.ScaricaFileMicrosoftXadesdllOperationCompleted = AddressOf Me.OnScaricaFileMicrosoftXadesdllOperationCompleted
            End If
            Me.InvokeAsync("ScaricaFileMicrosoftXadesdll", New Object(-1) {}, Me.ScaricaFileMicrosoftXadesdllOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Repackages the framework's results for ScaricaFileMicrosoftXadesdllCompleted handlers
        ''' when at least one is attached.
        ''' </summary>
        Private Sub OnScaricaFileMicrosoftXadesdllOperationCompleted(ByVal arg As Object)
            If (Not (Me.ScaricaFileMicrosoftXadesdllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ScaricaFileMicrosoftXadesdllCompleted(Me, New ScaricaFileMicrosoftXadesdllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Last of the parameterless byte downloads. Invoke throws on a fault, so a returned
        ''' Nothing means the server sent a nil element, not that the call failed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.softwarehouse.example/ScaricaFileFirmaXadesNetdll", RequestNamespace:="http://www.softwarehouse.example/", ResponseNamespace:="http://www.softwarehouse.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ScaricaFileFirmaXadesNetdll() As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("ScaricaFileFirmaXadesNetdll", New Object(-1) {})
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Equivalent to passing Nothing as the user state.
        ''' </summary>
        Public Overloads Sub ScaricaFileFirmaXadesNetdllAsync()
            Me.ScaricaFileFirmaXadesNetdllAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Any object given as userState is returned untouched in the event arguments; the proxy
        ''' does not inspect it.
        ''' </summary>
        Public Overloads Sub ScaricaFileFirmaXadesNetdllAsync(ByVal userState As Object)
            If (Me.ScaricaFileFirmaXadesNetdllOperationCompleted Is Nothing) Then
                Me.ScaricaFileFirmaXadesNetdllOperationCompleted = AddressOf Me.OnScaricaFileFirmaXadesNetdllOperationCompleted
            End If
            Me.InvokeAsync("ScaricaFileFirmaXadesNetdll", New Object(-1) {}, Me.ScaricaFileFirmaXadesNetdllOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ScaricaFileFirmaXadesNetdllCompleted with the copied results, error, cancellation
        ''' flag and user state.
        ''' </summary>
        Private Sub OnScaricaFileFirmaXadesNetdllOperationCompleted(ByVal arg As Object)
            If (Not (Me.ScaricaFileFirmaXadesNetdllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ScaricaFileFirmaXadesNetdllCompleted(Me, New ScaricaFileFirmaXadesNetdllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a single string, so slot zero is cast to String instead of an array. No state
        ''' links this call to ScaricaFileGartevexSiopePLUS; each is a separate round trip.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.softwarehouse.example/DammiDataFileGartevexSiopePLUS", RequestNamespace:="http://www.softwarehouse.example/", ResponseNamespace:="http://www.softwarehouse.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DammiDataFileGartevexSiopePLUS() As String
            Dim results() As Object = Me.Invoke("DammiDataFileGartevexSiopePLUS", New Object(-1) {})
            ' A nil reply element gives Nothing, not an empty string.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DammiDataFileGartevexSiopePLUSAsync()
            Me.DammiDataFileGartevexSiopePLUSAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate setup as the other operations, keyed to the
        ''' DammiDataFileGartevexSiopePLUS fields.
        ''' </summary>
        Public Overloads Sub DammiDataFileGartevexSiopePLUSAsync(ByVal userState As Object)
            If (Me.DammiDataFileGartevexSiopePLUSOperationCompleted Is Nothing) Then
                Me.DammiDataFileGartevexSiopePLUSOperationCompleted = AddressOf Me.OnDammiDataFileGartevexSiopePLUSOperationCompleted
            End If
            Me.InvokeAsync("DammiDataFileGartevexSiopePLUS", New Object(-1) {}, Me.DammiDataFileGartevexSiopePLUSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises DammiDataFileGartevexSiopePLUSCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnDammiDataFileGartevexSiopePLUSOperationCompleted(ByVal arg As Object)
            If (Not (Me.DammiDataFileGartevexSiopePLUSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DammiDataFileGartevexSiopePLUSCompleted(Me, New DammiDataFileGartevexSiopePLUSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends seven values, including Password, as ordinary child elements of the request body,
        ''' separate from the AuthenticationValue header. The two Long parameters serialize as
        ''' xs:long and AnnoGestione as xs:int, so widening or narrowing any of them changes the
        ''' schema type the server must accept.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.softwarehouse.example/RichiamaDaVenere", RequestNamespace:="http://www.softwarehouse.example/", ResponseNamespace:="http://www.softwarehouse.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RichiamaDaVenere(ByVal ComandoVenere As String, ByVal IDSessioneVenere As Long, ByVal DirEnteGiove As String, ByVal IDOperatoreGiove As Long, ByVal Password As String, ByVal AnnoGestione As Integer, ByVal File As String) As String
            ' The seven values must stay in signature order, because Invoke maps them to wrapper
            ' child elements by position; swapping DirEnteGiove and Password, both strings, would
            ' compile and run but send each value under the other's element.
            Dim results() As Object = Me.Invoke("RichiamaDaVenere", New Object() {ComandoVenere, IDSessioneVenere, DirEnteGiove, IDOperatoreGiove, Password, AnnoGestione, File})
            ' The reply is one string; a nil element gives Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RichiamaDaVenereAsync(ByVal ComandoVenere As String, ByVal IDSessioneVenere As Long, ByVal DirEnteGiove As String, ByVal IDOperatoreGiove As Long, ByVal Password As String, ByVal AnnoGestione As Integer, ByVal File As String)
            Me.RichiamaDaVenereAsync(ComandoVenere, IDSessioneVenere, DirEnteGiove, IDOperatoreGiove, Password, AnnoGestione, File, Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes the same seven values plus userState; the value array built below must match the
        ''' blocking call's array element for element.
        ''' </summary>
        Public Overloads Sub RichiamaDaVenereAsync(ByVal ComandoVenere As String, ByVal IDSessioneVenere As Long, ByVal DirEnteGiove As String, ByVal IDOperatoreGiove As Long, ByVal Password As String, ByVal AnnoGestione As Integer, ByVal File As String, ByVal userState As Object)
            If (Me.RichiamaDaVenereOperationCompleted Is Nothing) Then
                Me.RichiamaDaVenereOperationCompleted = AddressOf Me.OnRichiamaDaVenereOperationCompleted
            End If
            ' Any change to the argument order here must mirror the blocking call, or the two
            ' paths would send different requests for the same inputs.
            Me.InvokeAsync("RichiamaDaVenere", New Object() {ComandoVenere, IDSessioneVenere, DirEnteGiove, IDOperatoreGiove, Password, AnnoGestione, File}, Me.RichiamaDaVenereOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises RichiamaDaVenereCompleted with the copied InvokeCompletedEventArgs fields.
        ''' </summary>
        Private Sub OnRichiamaDaVenereOperationCompleted(ByVal arg As Object)
            If (Not (Me.RichiamaDaVenereCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RichiamaDaVenereCompleted(Me, New RichiamaDaVenereCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mixes a Long, a String and a byte array. The attribute on FileOutPutXML fixes its XML
        ''' type as base64Binary, so the array is sent as one base64 text element. The reply is read
        ''' back as a plain string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.softwarehouse.example/RichiamaDaOlimpo", RequestNamespace:="http://www.softwarehouse.example/", ResponseNamespace:="http://www.softwarehouse.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RichiamaDaOlimpo(ByVal IDSessioneLogin As Long, ByVal DirEnteGiove As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileOutPutXML() As Byte) As String
            ' Passing Nothing for FileOutPutXML sends the element as nil or leaves it out rather
            ' than sending an empty file; how the server treats that is decided remotely.
            Dim results() As Object = Me.Invoke("RichiamaDaOlimpo", New Object() {IDSessioneLogin, DirEnteGiove, FileOutPutXML})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RichiamaDaOlimpoAsync(ByVal IDSessioneLogin As Long, ByVal DirEnteGiove As String, ByVal FileOutPutXML() As Byte)
            Me.RichiamaDaOlimpoAsync(IDSessioneLogin, DirEnteGiove, FileOutPutXML, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each pending call keeps its own userState, which returns with the
        ''' RichiamaDaOlimpoCompleted event.
        ''' </summary>
        Public Overloads Sub RichiamaDaOlimpoAsync(ByVal IDSessioneLogin As Long, ByVal DirEnteGiove As String, ByVal FileOutPutXML() As Byte, ByVal userState As Object)
            If (Me.RichiamaDaOlimpoOperationCompleted Is Nothing) Then
                Me.RichiamaDaOlimpoOperationCompleted = AddressOf Me.OnRichiamaDaOlimpoOperationCompleted
            End If
            Me.InvokeAsync("RichiamaDaOlimpo", New Object() {IDSessioneLogin, DirEnteGiove, FileOutPutXML}, Me.RichiamaDaOlimpoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises RichiamaDaOlimpoCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnRichiamaDaOlimpoOperationCompleted(ByVal arg As Object)
            If (Not (Me.RichiamaDaOlimpoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RichiamaDaOlimpoCompleted(Me, New RichiamaDaOlimpoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a byte array and receives a byte array, both as base64 text. Unlike
        ''' RichiamaDaVenere, AnnoGestione is a Long here and travels as xs:long.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.softwarehouse.example/PagoPAControlloCreditori", RequestNamespace:="http://www.softwarehouse.example/", ResponseNamespace:="http://www.softwarehouse.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PagoPAControlloCreditori(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileDatiMovimentiAccertamenti() As Byte) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Three values in signature order: DirEnteGiove, AnnoGestione, then the file bytes.
            Dim results() As Object = Me.Invoke("PagoPAControlloCreditori", New Object() {DirEnteGiove, AnnoGestione, FileDatiMovimentiAccertamenti})
            ' The returned file is decoded fully into memory; a nil element yields Nothing.
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub PagoPAControlloCreditoriAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal FileDatiMovimentiAccertamenti() As Byte)
            Me.PagoPAControlloCreditoriAsync(DirEnteGiove, AnnoGestione, FileDatiMovimentiAccertamenti, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the upload and reply in the background; the byte array is referenced, not copied,
        ''' by this method, so changing it before the request is written could change what is sent.
        ''' </summary>
        Public Overloads Sub PagoPAControlloCreditoriAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal FileDatiMovimentiAccertamenti() As Byte, ByVal userState As Object)
            If (Me.PagoPAControlloCreditoriOperationCompleted Is Nothing) Then
                Me.PagoPAControlloCreditoriOperationCompleted = AddressOf Me.OnPagoPAControlloCreditoriOperationCompleted
            End If
            Me.InvokeAsync("PagoPAControlloCreditori", New Object() {DirEnteGiove, AnnoGestione, FileDatiMovimentiAccertamenti}, Me.PagoPAControlloCreditoriOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises PagoPAControlloCreditoriCompleted with the copied results and status.
        ''' </summary>
        Private Sub OnPagoPAControlloCreditoriOperationCompleted(ByVal arg As Object)
            If (Not (Me.PagoPAControlloCreditoriCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PagoPAControlloCreditoriCompleted(Me, New PagoPAControlloCreditoriCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameter types as PagoPAControlloCreditori but a different operation name and
        ''' SOAPAction, so the server treats it as a separate operation; swapping the two names
        ''' would send the data to the other operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.softwarehouse.example/PagoPAControlloCreaAccertamenti", RequestNamespace:="http://www.softwarehouse.example/", ResponseNamespace:="http://www.softwarehouse.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PagoPAControlloCreaAccertamenti(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileDatiMovimentiCreaAccertamenti() As Byte) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' The argument order matches the signature; the byte array goes out as base64 text.
            Dim results() As Object = Me.Invoke("PagoPAControlloCreaAccertamenti", New Object() {DirEnteGiove, AnnoGestione, FileDatiMovimentiCreaAccertamenti})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub PagoPAControlloCreaAccertamentiAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal FileDatiMovimentiCreaAccertamenti() As Byte)
            Me.PagoPAControlloCreaAccertamentiAsync(DirEnteGiove, AnnoGestione, FileDatiMovimentiCreaAccertamenti, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazy delegate setup for PagoPAControlloCreaAccertamenti, separate from the
        ''' PagoPAControlloCreditori fields.
        ''' </summary>
        Public Overloads Sub PagoPAControlloCreaAccertamentiAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal FileDatiMovimentiCreaAccertamenti() As Byte, ByVal userState As Object)
            If (Me.PagoPAControlloCreaAccertamentiOperationCompleted Is Nothing) Then
                Me.PagoPAControlloCreaAccertamentiOperationCompleted = AddressOf Me.OnPagoPAControlloCreaAccertamentiOperationCompleted
            End If
            Me.InvokeAsync("PagoPAControlloCreaAccertamenti", New Object() {DirEnteGiove, AnnoGestione, FileDatiMovimentiCreaAccertamenti}, Me.PagoPAControlloCreaAccertamentiOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises PagoPAControlloCreaAccertamentiCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnPagoPAControlloCreaAccertamentiOperationCompleted(ByVal arg As Object)
            If (Not (Me.PagoPAControlloCreaAccertamentiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PagoPAControlloCreaAccertamentiCompleted(Me, New PagoPAControlloCreaAccertamentiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same input as PagoPAControlloCreaAccertamenti but declares a String result, so
        ''' the reply element is read as text, not decoded from base64; the two calls cannot be
        ''' swapped at the call site.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.softwarehouse.example/PagoPAControlloCreaAccertamentiXML", RequestNamespace:="http://www.softwarehouse.example/", ResponseNamespace:="http://www.softwarehouse.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PagoPAControlloCreaAccertamentiXML(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileDatiMovimentiCreaAccertamenti() As Byte) As String
            ' The same three values as PagoPAControlloCreaAccertamenti, sent under this
            ' operation's own name.
            Dim results() As Object = Me.Invoke("PagoPAControlloCreaAccertamentiXML", New Object() {DirEnteGiove, AnnoGestione, FileDatiMovimentiCreaAccertamenti})
            ' The string result is returned as received; a nil element gives Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub PagoPAControlloCreaAccertamentiXMLAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal FileDatiMovimentiCreaAccertamenti() As Byte)
            Me.PagoPAControlloCreaAccertamentiXMLAsync(DirEnteGiove, AnnoGestione, FileDatiMovimentiCreaAccertamenti, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState object travels back in
        ''' PagoPAControlloCreaAccertamentiXMLCompletedEventArgs for matching replies to requests.
        ''' </summary>
        Public Overloads Sub PagoPAControlloCreaAccertamentiXMLAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal FileDatiMovimentiCreaAccertamenti() As Byte, ByVal userState As Object)
            If (Me.PagoPAControlloCreaAccertamentiXMLOperationCompleted Is Nothing) Then
                Me.PagoPAControlloCreaAccertamentiXMLOperationCompleted = AddressOf Me.OnPagoPAControlloCreaAccertamentiXMLOperationCompleted
            End If
            Me.InvokeAsync("PagoPAControlloCreaAccertamentiXML", New Object() {DirEnteGiove, AnnoGestione, FileDatiMovimentiCreaAccertamenti}, Me.PagoPAControlloCreaAccertamentiXMLOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises PagoPAControlloCreaAccertamentiXMLCompleted with the copied
        ''' InvokeCompletedEventArgs fields.
        ''' </summary>
        Private Sub OnPagoPAControlloCreaAccertamentiXMLOperationCompleted(ByVal arg As Object)
            If (Not (Me.PagoPAControlloCreaAccertamentiXMLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PagoPAControlloCreaAccertamentiXMLCompleted(Me, New PagoPAControlloCreaAccertamentiXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
