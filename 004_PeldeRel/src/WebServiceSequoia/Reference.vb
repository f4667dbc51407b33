Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceSequoia
    
    ''' <summary>
    ''' SOAP client for the service namespace in the binding attribute. Each operation comes as a
    ''' blocking function, two Async overloads and a private completion handler. All operations
    ''' share one Url, one credential setting, one Timeout and one AuthenticationValue, so changing
    ''' any of these affects calls still to be started.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceSoap", [Namespace]:="http://www.docservice.example")>  _
    Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the SOAP header object. Each SoapHeaderAttribute below refers to it by the
        ''' property name "AuthenticationValue", so renaming the property breaks every operation
        ''' that sends the header.
        ''' </summary>
        Private authenticationValueField As Authentication
        
        ''' <summary>
        ''' One completion delegate per operation, created on first use. The same pattern repeats
        ''' for every field below.
        ''' </summary>
        Private GetImpreseListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Read and written only by the userState overload of GetComuniListAsync. The two-argument
        ''' overload reaches it through that overload, so no path skips the lazy creation.
        ''' </summary>
        Private GetComuniListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetComuniList2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetComuniList3OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves GetToponimiListAsync, one of the three list lookups that send a contextKey string
        ''' as a third element after prefixText and count.
        ''' </summary>
        Private GetToponimiListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRichiedentiListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTitoloGodimentoListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTitoliListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTitoliProfessionistiListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTitoliProfDirettListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTitoliDirettoriListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDestinazioneUsoListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetProfessionistiListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTipoInterventoListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDirettoreLavoriListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEdificioListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStatisticaPraticheOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves the first of the two download operations. Both return a byte array decoded from
        ''' base64, but only this one also sends a Long document identifier.
        ''' </summary>
        Private DownloadFileSuAmbienteLavoroTempOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DownloadFileSuAmbienteLetturaTempOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UploadFileSuAmbienteProtettoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The callback for the one operation sent without the AuthenticationValue header. The
        ''' callback itself is built and used exactly as for every other operation.
        ''' </summary>
        Private ImpostaStatoClientAvviatoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImpostaStatoClientAvviato_INIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCampiTestoBaseListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTestiBaseListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TestaDocFileApertoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LeggiDaOlimpoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves ImportaVersamentiPagoPAAsync. That operation and Registra_IUV send identical
        ''' six-argument lists but return different types, a byte array and a Boolean, so each needs
        ''' its own callback and event.
        ''' </summary>
        Private ImportaVersamentiPagoPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Registra_IUVOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AggiornaDatiPubblicazioneProvvedimentiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RichiamaDaGeoSoggettiOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The first of five callbacks for the GartevexConnecting family. All five operations send
        ''' the same two elements, a string and a base64 byte array, and differ only in SOAP action
        ''' and return type.
        ''' </summary>
        Private GartevexConnectingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GartevexConnecting_3OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Last callback field. Fields, handlers and events stay one-to-one, because each
        ''' On...OperationCompleted handler is bound to one field and raises exactly one event.
        ''' </summary>
        Private GartevexConnecting_4OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials was decided by a caller (True) or chosen
        ''' automatically for a local address (False). Only the automatic choice is undone when Url
        ''' moves off localhost.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Runs once per instance and fixes the starting Url and credential mode.
        ''' AuthenticationValue, Timeout and any other setting are left for the caller to set before
        ''' the first call.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs before any assignment below, so the Url and
            ' UseDefaultCredentials values set here replace whatever the base class starts with.
            MyBase.New
            ' This goes through the Shadows Url setter. If the configured value is not an absolute
            ' URI, the Uri constructor in IsLocalFileSystemWebService throws UriFormatException on
            ' the next line, and constructing the client fails. An empty setting returns False and
            ' leaves default credentials off.
            Me.Url = My.MySettings.Default.PeldeRel_WebServiceSequoia_WebService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through Me reaches the Shadows property further down, not the base
                ' property, which is why the next line has to undo the flag that setter raises.
                Me.UseDefaultCredentials = true
                ' The UseDefaultCredentials assignment just above goes through the Shadows setter,
                ' which sets useDefaultCredentialsSetExplicitly to True as a side effect.
                ' Resetting it here keeps the default credentials as an automatic choice. Without
                ' this line, a later change of Url away from localhost would keep sending the
                ' Windows identity.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A configured address that is not local sets the flag at once. The test in the
                ' Url setter can then never pass for this instance, so retargeting it later leaves
                ' UseDefaultCredentials as it is.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Every request whose method carries SoapHeaderAttribute("AuthenticationValue") serializes
        ''' this value as a SOAP header. Set it before the first call. ImpostaStatoClientAvviato is
        ''' the one operation here without that attribute.
        ''' </summary>
        Public Property AuthenticationValue() As Authentication
            Get
                ' Returns Nothing until a caller assigns a value, because the constructor never
                ' sets the backing field.
                Return Me.authenticationValueField
            End Get
            Set
                ' Stores the caller's object in the single field that every header-carrying
                ' operation reads. All calls from this instance therefore carry the same header
                ' object, whichever thread starts them.
                Me.authenticationValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows, not Overrides: code that holds this object as SoapHttpClientProtocol or
        ''' WebClientProtocol reaches the base Url and bypasses the credential rule below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads straight from the base class. This getter and a base-class reference
                ' always report the same address, even though only this class's setter applies the
                ' credential rule.
                Return MyBase.Url
            End Get
            Set
                ' The three tests run left to right with AndAlso, so the new value is parsed only
                ' when the current Url is local and the credential choice is still automatic.
                ' Example: after construction with a localhost:8080 setting, assigning a URL on
                ' another host passes all three tests and switches default credentials off.
                ' Assigning localhost:9000 instead fails the third test and keeps them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly so that
                    ' useDefaultCredentialsSetExplicitly stays False. Going through
                    ' Me.UseDefaultCredentials would mark the value as explicit and stop every
                    ' later automatic adjustment.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Written after the test because the test needs the previous address, still held
                ' in MyBase.Url. Swapping the two steps would make the first test look at the new
                ' value instead of the old one.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also Shadows, so only assignments made through a WebService reference set the explicit
        ''' flag. Assignments through a base-class reference change the credentials without marking
        ''' them.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' No flag logic on read. The getter reports the base value whether it was set
                ' automatically in the constructor or explicitly by a caller.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is written before the flag is raised. The constructor relies on
                ' this order: it assigns the property and then lowers the flag again.
                MyBase.UseDefaultCredentials = value
                ' Any assignment, False included, counts as explicit. From then on the Url setter
                ' never changes UseDefaultCredentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised only for the matching Async call. The blocking functions
        ''' never raise it.
        ''' </summary>
        Public Event GetImpreseListCompleted As GetImpreseListCompletedEventHandler
        
        ''' <summary>
        ''' A handler added after GetComuniListAsync starts but before the reply arrives is still
        ''' called, because OnGetComuniListOperationCompleted tests the event only at completion.
        ''' </summary>
        Public Event GetComuniListCompleted As GetComuniListCompletedEventHandler
        
        Public Event GetComuniList2Completed As GetComuniList2CompletedEventHandler
        
        Public Event GetComuniList3Completed As GetComuniList3CompletedEventHandler
        
        ''' <summary>
        ''' Receives the results of GetToponimiListAsync. The event args are built from the whole
        ''' Results array the base class returns, not only its first element.
        ''' </summary>
        Public Event GetToponimiListCompleted As GetToponimiListCompletedEventHandler
        
        Public Event GetRichiedentiListCompleted As GetRichiedentiListCompletedEventHandler
        
        Public Event GetTitoloGodimentoListCompleted As GetTitoloGodimentoListCompletedEventHandler
        
        Public Event GetTitoliListCompleted As GetTitoliListCompletedEventHandler
        
        Public Event GetTitoliProfessionistiListCompleted As GetTitoliProfessionistiListCompletedEventHandler
        
        Public Event GetTitoliProfDirettListCompleted As GetTitoliProfDirettListCompletedEventHandler
        
        Public Event GetTitoliDirettoriListCompleted As GetTitoliDirettoriListCompletedEventHandler
        
        Public Event GetDestinazioneUsoListCompleted As GetDestinazioneUsoListCompletedEventHandler
        
        Public Event GetProfessionistiListCompleted As GetProfessionistiListCompletedEventHandler
        
        Public Event GetTipoInterventoListCompleted As GetTipoInterventoListCompletedEventHandler
        
        Public Event GetDirettoreLavoriListCompleted As GetDirettoreLavoriListCompletedEventHandler
        
        Public Event GetEdificioListCompleted As GetEdificioListCompletedEventHandler
        
        ''' <summary>
        ''' The only list event whose operation sends a single argument, prefixText, with no count.
        ''' </summary>
        Public Event GetStatisticaPraticheCompleted As GetStatisticaPraticheCompletedEventHandler
        
        Public Event DownloadFileSuAmbienteLavoroTempCompleted As DownloadFileSuAmbienteLavoroTempCompletedEventHandler
        
        Public Event DownloadFileSuAmbienteLetturaTempCompleted As DownloadFileSuAmbienteLetturaTempCompletedEventHandler
        
        Public Event UploadFileSuAmbienteProtettoCompleted As UploadFileSuAmbienteProtettoCompletedEventHandler
        
        ''' <summary>
        ''' Raised for ImpostaStatoClientAvviatoAsync, whose request carries neither arguments nor
        ''' the AuthenticationValue header.
        ''' </summary>
        Public Event ImpostaStatoClientAvviatoCompleted As ImpostaStatoClientAvviatoCompletedEventHandler
        
        Public Event ImpostaStatoClientAvviato_INICompleted As ImpostaStatoClientAvviato_INICompletedEventHandler
        
        Public Event GetCampiTestoBaseListCompleted As GetCampiTestoBaseListCompletedEventHandler
        
        Public Event GetTestiBaseListCompleted As GetTestiBaseListCompletedEventHandler
        
        Public Event TestaDocFileApertoCompleted As TestaDocFileApertoCompletedEventHandler
        
        Public Event LeggiDaOlimpoCompleted As LeggiDaOlimpoCompletedEventHandler
        
        Public Event ImportaVersamentiPagoPACompleted As ImportaVersamentiPagoPACompletedEventHandler
        
        ''' <summary>
        ''' Registra_IUVCompleted and GartevexConnecting_1Completed are the two events whose
        ''' operations return a Boolean.
        ''' </summary>
        Public Event Registra_IUVCompleted As Registra_IUVCompletedEventHandler
        
        Public Event AggiornaDatiPubblicazioneProvvedimentiCompleted As AggiornaDatiPubblicazioneProvvedimentiCompletedEventHandler
        
        Public Event RichiamaDaGeoSoggettiCompleted As RichiamaDaGeoSoggettiCompletedEventHandler
        
        Public Event GartevexConnectingCompleted As GartevexConnectingCompletedEventHandler
        
        Public Event GartevexConnecting_1Completed As GartevexConnecting_1CompletedEventHandler
        
        Public Event GartevexConnecting_2Completed As GartevexConnecting_2CompletedEventHandler
        
        ''' <summary>
        ''' The one event whose operation returns a DataSet rather than a string, an array or a
        ''' Boolean.
        ''' </summary>
        Public Event GartevexConnecting_3Completed As GartevexConnecting_3CompletedEventHandler
        
        Public Event GartevexConnecting_4Completed As GartevexConnecting_4CompletedEventHandler
        
        ''' <summary>
        ''' The SOAPAction URI, request and response namespaces must match the service description
        ''' exactly. With Literal and Wrapped, the parameters travel as child elements named after
        ''' the VB parameters inside an element named after the method. Renaming a parameter
        ''' therefore changes the message the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetImpreseList", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetImpreseList(ByVal prefixText As String, ByVal count As Integer) As String()
            ' Invoke serializes the array in this order against the method's parameter list. The
            ' order and the element count must match the signature. A server fault surfaces as
            ' SoapException. The call blocks until the reply arrives or Timeout elapses, 100000 ms
            ' unless changed. On the Windows Forms UI thread that freezes the form meanwhile.
            Dim results() As Object = Me.Invoke("GetImpreseList", New Object() {prefixText, count})
            ' results(0) carries the return value. CType passes Nothing through, so a response
            ' without the array yields Nothing rather than an empty array.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Both Async overloads return without a result. The outcome reaches the caller only
        ''' through GetImpreseListCompleted.
        ''' </summary>
        Public Overloads Sub GetImpreseListAsync(ByVal prefixText As String, ByVal count As Integer)
            ' The overload without userState passes Nothing. An operation started this way cannot
            ' be told apart from others started the same way when calling CancelAsync.
            Me.GetImpreseListAsync(prefixText, count, Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes the same two values as GetImpreseList plus userState. userState comes back
        ''' unchanged as UserState in the event args, so a handler can tell which of several calls
        ''' finished.
        ''' </summary>
        Public Overloads Sub GetImpreseListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            ' The completion delegate is created on the first async call and then reused. Until
            ' then the field is Nothing, so it must not be read elsewhere.
            If (Me.GetImpreseListOperationCompleted Is Nothing) Then
                ' AddressOf binds the delegate to this instance's handler, so the completion
                ' raises the event on the same object that started the call.
                Me.GetImpreseListOperationCompleted = AddressOf Me.OnGetImpreseListOperationCompleted
            End If
            ' InvokeAsync returns at once. The completion is posted through the synchronization
            ' context current at this point, so starting it from the UI thread delivers the
            ' Completed event on the UI thread. A non-Nothing userState must not be reused while
            ' an earlier call with the same object is still running; the base class rejects the
            ' duplicate.
            Me.InvokeAsync("GetImpreseList", New Object() {prefixText, count}, Me.GetImpreseListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Does nothing beyond wrapping the base class's InvokeCompletedEventArgs into the typed
        ''' args for GetImpreseListCompleted. Every other On...OperationCompleted handler below
        ''' follows this same two-step shape.
        ''' </summary>
        Private Sub OnGetImpreseListOperationCompleted(ByVal arg As Object)
            ' GetImpreseListCompletedEvent is the hidden field VB creates for the event. When
            ' nobody has subscribed, the result and any error of the call are dropped without
            ' notice.
            If (Not (Me.GetImpreseListCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands this callback an InvokeCompletedEventArgs, so the cast
                ' succeeds. Passing any other object type to the handler would throw
                ' InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Exceptions from an async call are not thrown here. They arrive in the event args
                ' as Error, next to Cancelled and UserState, so handlers have to check Error
                ' before using the result.
                RaiseEvent GetImpreseListCompleted(Me, New GetImpreseListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shares the two-element request shape of GetImpreseList but posts to the GetComuniList
        ''' SOAP action. The server tells the two apart by action and wrapper element, not by their
        ''' arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetComuniList", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetComuniList(ByVal prefixText As String, ByVal count As Integer) As String()
            ' The array must hold prefixText and then count. Swapping them would put an Integer
            ' where the serializer expects a String at position zero.
            Dim results() As Object = Me.Invoke("GetComuniList", New Object() {prefixText, count})
            ' As with GetImpreseList, this can be Nothing, so callers should test the result
            ' before reading Length or looping over it.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetComuniListAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetComuniListAsync(prefixText, count, Nothing)
        End Sub
        
        Public Overloads Sub GetComuniListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetComuniListOperationCompleted Is Nothing) Then
                Me.GetComuniListOperationCompleted = AddressOf Me.OnGetComuniListOperationCompleted
            End If
            ' A fresh argument array is built for each call. Reassigning the caller's variables
            ' afterwards does not alter a request already started, because the String and Integer
            ' values are already in the array.
            Me.InvokeAsync("GetComuniList", New Object() {prefixText, count}, Me.GetComuniListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetComuniListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetComuniListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into args of a type specific
                ' to GetComuniList, so a handler written for another lookup cannot be attached to
                ' this event by mistake.
                RaiseEvent GetComuniListCompleted(Me, New GetComuniListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A second variant with the same parameters. Only the SOAP action and the wrapper element
        ''' name GetComuniList2 differ from GetComuniList.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetComuniList2", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetComuniList2(ByVal prefixText As String, ByVal count As Integer) As String()
            ' The name passed to Invoke must equal this method's name, because the base class
            ' looks up the method's serialization data by that name. A typo fails at run time, not
            ' at compile time.
            Dim results() As Object = Me.Invoke("GetComuniList2", New Object() {prefixText, count})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetComuniList2Async(ByVal prefixText As String, ByVal count As Integer)
            Me.GetComuniList2Async(prefixText, count, Nothing)
        End Sub
        
        Public Overloads Sub GetComuniList2Async(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetComuniList2OperationCompleted Is Nothing) Then
                Me.GetComuniList2OperationCompleted = AddressOf Me.OnGetComuniList2OperationCompleted
            End If
            ' Uses its own callback field, so a completion of GetComuniList2 never raises
            ' GetComuniListCompleted, even when calls to both are pending.
            Me.InvokeAsync("GetComuniList2", New Object() {prefixText, count}, Me.GetComuniList2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetComuniList2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetComuniList2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetComuniList2Completed(Me, New GetComuniList2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Third variant with the same two parameters and its own action. The client treats
        ''' GetComuniList, GetComuniList2 and GetComuniList3 identically, so the choice among them
        ''' rests with the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetComuniList3", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetComuniList3(ByVal prefixText As String, ByVal count As Integer) As String()
            ' Besides SoapException for server faults, Invoke throws WebException for transport
            ' failures such as a refused connection or an elapsed Timeout. Callers of the blocking
            ' form need to handle both.
            Dim results() As Object = Me.Invoke("GetComuniList3", New Object() {prefixText, count})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetComuniList3Async(ByVal prefixText As String, ByVal count As Integer)
            Me.GetComuniList3Async(prefixText, count, Nothing)
        End Sub
        
        Public Overloads Sub GetComuniList3Async(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetComuniList3OperationCompleted Is Nothing) Then
                Me.GetComuniList3OperationCompleted = AddressOf Me.OnGetComuniList3OperationCompleted
            End If
            Me.InvokeAsync("GetComuniList3", New Object() {prefixText, count}, Me.GetComuniList3OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetComuniList3OperationCompleted(ByVal arg As Object)
            ' Testing the hidden event field and raising the event are separate steps. RaiseEvent
            ' itself does nothing when no handler is attached, so the test mainly skips building
            ' the args object.
            If (Not (Me.GetComuniList3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetComuniList3Completed(Me, New GetComuniList3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a third parameter, contextKey. The request wrapper therefore holds three child
        ''' elements, in the order prefixText, count, contextKey.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetToponimiList", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetToponimiList(ByVal prefixText As String, ByVal count As Integer, ByVal contextKey As String) As String()
            ' The three elements must line up with the three parameters. An array that left out
            ' contextKey would be shorter than the signature and the call would fail.
            Dim results() As Object = Me.Invoke("GetToponimiList", New Object() {prefixText, count, contextKey})
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' The Nothing passed here is the fourth value, userState. It does not stand for
        ''' contextKey, which the caller always supplies as the third argument.
        ''' </summary>
        Public Overloads Sub GetToponimiListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal contextKey As String)
            Me.GetToponimiListAsync(prefixText, count, contextKey, Nothing)
        End Sub
        
        Public Overloads Sub GetToponimiListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal contextKey As String, ByVal userState As Object)
            If (Me.GetToponimiListOperationCompleted Is Nothing) Then
                Me.GetToponimiListOperationCompleted = AddressOf Me.OnGetToponimiListOperationCompleted
            End If
            Me.InvokeAsync("GetToponimiList", New Object() {prefixText, count, contextKey}, Me.GetToponimiListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetToponimiListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetToponimiListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the Results array of GetToponimiList. A handler reads the
                ' string array from there, not from a return value.
                RaiseEvent GetToponimiListCompleted(Me, New GetToponimiListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Back to the two-parameter shape, posted to the GetRichiedentiList action with the header
        ''' attached.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetRichiedentiList", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRichiedentiList(ByVal prefixText As String, ByVal count As Integer) As String()
            ' prefixText and count go out exactly as passed. The client adds no trimming and no
            ' range check, so a negative or zero count reaches the server unchanged.
            Dim results() As Object = Me.Invoke("GetRichiedentiList", New Object() {prefixText, count})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetRichiedentiListAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetRichiedentiListAsync(prefixText, count, Nothing)
        End Sub
        
        Public Overloads Sub GetRichiedentiListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetRichiedentiListOperationCompleted Is Nothing) Then
                Me.GetRichiedentiListOperationCompleted = AddressOf Me.OnGetRichiedentiListOperationCompleted
            End If
            ' Several GetRichiedentiListAsync calls with distinct userState objects can be pending
            ' at once. Each completion raises the event separately with its own UserState.
            Me.InvokeAsync("GetRichiedentiList", New Object() {prefixText, count}, Me.GetRichiedentiListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRichiedentiListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRichiedentiListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRichiedentiListCompleted(Me, New GetRichiedentiListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A two-parameter lookup with its own action. The response wrapper must be in the same
        ''' namespace as the request, per ResponseNamespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetTitoloGodimentoList", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTitoloGodimentoList(ByVal prefixText As String, ByVal count As Integer) As String()
            ' Same two-element layout as the other prefix lookups. Only the operation name selects
            ' what the server returns.
            Dim results() As Object = Me.Invoke("GetTitoloGodimentoList", New Object() {prefixText, count})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetTitoloGodimentoListAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetTitoloGodimentoListAsync(prefixText, count, Nothing)
        End Sub
        
        Public Overloads Sub GetTitoloGodimentoListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetTitoloGodimentoListOperationCompleted Is Nothing) Then
                Me.GetTitoloGodimentoListOperationCompleted = AddressOf Me.OnGetTitoloGodimentoListOperationCompleted
            End If
            ' Starting this from a thread with no synchronization context, such as a thread-pool
            ' thread, delivers the Completed event on a thread-pool thread instead of the caller's
            ' thread.
            Me.InvokeAsync("GetTitoloGodimentoList", New Object() {prefixText, count}, Me.GetTitoloGodimentoListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTitoloGodimentoListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTitoloGodimentoListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetTitoloGodimentoListCompletedEventArgs is built here and nowhere else. Its
                ' constructor receives the four values in the order Results, Error, Cancelled,
                ' UserState.
                RaiseEvent GetTitoloGodimentoListCompleted(Me, New GetTitoloGodimentoListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two-parameter shape again. GetTitoliList and the three GetTitoli... variants that follow
        ''' differ only in action name, not in arguments or return type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetTitoliList", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTitoliList(ByVal prefixText As String, ByVal count As Integer) As String()
            ' Timeout covers the whole exchange. A reply slower than that ends in WebException,
            ' and no partial array is returned.
            Dim results() As Object = Me.Invoke("GetTitoliList", New Object() {prefixText, count})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetTitoliListAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetTitoliListAsync(prefixText, count, Nothing)
        End Sub
        
        Public Overloads Sub GetTitoliListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetTitoliListOperationCompleted Is Nothing) Then
                Me.GetTitoliListOperationCompleted = AddressOf Me.OnGetTitoliListOperationCompleted
            End If
            ' The blocking and async forms share the same action and argument layout. Switching a
            ' caller from one to the other changes only how the result is delivered.
            Me.InvokeAsync("GetTitoliList", New Object() {prefixText, count}, Me.GetTitoliListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTitoliListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTitoliListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTitoliListCompleted(Me, New GetTitoliListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The wrapper element for this request is named GetTitoliProfessionistiList, in the
        ''' namespace shared by all operations of this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetTitoliProfessionistiList", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTitoliProfessionistiList(ByVal prefixText As String, ByVal count As Integer) As String()
            ' Two elements, prefixText then count, as in the other prefix lookups.
            Dim results() As Object = Me.Invoke("GetTitoliProfessionistiList", New Object() {prefixText, count})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetTitoliProfessionistiListAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetTitoliProfessionistiListAsync(prefixText, count, Nothing)
        End Sub
        
        Public Overloads Sub GetTitoliProfessionistiListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetTitoliProfessionistiListOperationCompleted Is Nothing) Then
                Me.GetTitoliProfessionistiListOperationCompleted = AddressOf Me.OnGetTitoliProfessionistiListOperationCompleted
            End If
            ' The callback passed here must be this operation's own field. Passing another
            ' operation's field would raise the wrong event with args built from this response.
            Me.InvokeAsync("GetTitoliProfessionistiList", New Object() {prefixText, count}, Me.GetTitoliProfessionistiListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTitoliProfessionistiListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTitoliProfessionistiListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers to GetTitoliProfessionistiListCompleted receive these args. With no
                ' subscriber the check above skips the RaiseEvent.
                RaiseEvent GetTitoliProfessionistiListCompleted(Me, New GetTitoliProfessionistiListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Posts to GetTitoliProfDirettList with the same prefixText and count as the other
        ''' GetTitoli... lookups.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetTitoliProfDirettList", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTitoliProfDirettList(ByVal prefixText As String, ByVal count As Integer) As String()
            ' Count and order of elements match the two-parameter signature above.
            Dim results() As Object = Me.Invoke("GetTitoliProfDirettList", New Object() {prefixText, count})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetTitoliProfDirettListAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetTitoliProfDirettListAsync(prefixText, count, Nothing)
        End Sub
        
        Public Overloads Sub GetTitoliProfDirettListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetTitoliProfDirettListOperationCompleted Is Nothing) Then
                Me.GetTitoliProfDirettListOperationCompleted = AddressOf Me.OnGetTitoliProfDirettListOperationCompleted
            End If
            ' The userState overload is the one every call goes through. The two-argument overload
            ' only supplies Nothing for it.
            Me.InvokeAsync("GetTitoliProfDirettList", New Object() {prefixText, count}, Me.GetTitoliProfDirettListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTitoliProfDirettListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTitoliProfDirettListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTitoliProfDirettListCompleted(Me, New GetTitoliProfDirettListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Posts to GetTitoliDirettoriList, the last of the four GetTitoli... lookups sharing one
        ''' parameter list.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetTitoliDirettoriList", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTitoliDirettoriList(ByVal prefixText As String, ByVal count As Integer) As String()
            ' Invoke blocks the calling thread for the full round trip. The async pair below is
            ' the non-blocking path.
            Dim results() As Object = Me.Invoke("GetTitoliDirettoriList", New Object() {prefixText, count})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetTitoliDirettoriListAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetTitoliDirettoriListAsync(prefixText, count, Nothing)
        End Sub
        
        Public Overloads Sub GetTitoliDirettoriListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetTitoliDirettoriListOperationCompleted Is Nothing) Then
                Me.GetTitoliDirettoriListOperationCompleted = AddressOf Me.OnGetTitoliDirettoriListOperationCompleted
            End If
            ' As with the other lookups, the event for this call is raised once, whether the call
            ' succeeded, failed or was cancelled.
            Me.InvokeAsync("GetTitoliDirettoriList", New Object() {prefixText, count}, Me.GetTitoliDirettoriListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTitoliDirettoriListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTitoliDirettoriListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTitoliDirettoriListCompleted(Me, New GetTitoliDirettoriListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Second of the three lookups that also take contextKey. Its wrapper holds prefixText,
        ''' count and contextKey in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetDestinazioneUsoList", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDestinazioneUsoList(ByVal prefixText As String, ByVal count As Integer, ByVal contextKey As String) As String()
            ' Three elements, matching the three parameters. contextKey travels as a plain string
            ' element.
            Dim results() As Object = Me.Invoke("GetDestinazioneUsoList", New Object() {prefixText, count, contextKey})
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the userState, the fourth argument of the full overload.
        ''' </summary>
        Public Overloads Sub GetDestinazioneUsoListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal contextKey As String)
            Me.GetDestinazioneUsoListAsync(prefixText, count, contextKey, Nothing)
        End Sub
        
        Public Overloads Sub GetDestinazioneUsoListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal contextKey As String, ByVal userState As Object)
            If (Me.GetDestinazioneUsoListOperationCompleted Is Nothing) Then
                Me.GetDestinazioneUsoListOperationCompleted = AddressOf Me.OnGetDestinazioneUsoListOperationCompleted
            End If
            ' The argument array mirrors the blocking call's array exactly, so both forms send
            ' identical request bodies.
            Me.InvokeAsync("GetDestinazioneUsoList", New Object() {prefixText, count, contextKey}, Me.GetDestinazioneUsoListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDestinazioneUsoListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDestinazioneUsoListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDestinazioneUsoListCompleted(Me, New GetDestinazioneUsoListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two-parameter lookup posted to GetProfessionistiList with the header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetProfessionistiList", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfessionistiList(ByVal prefixText As String, ByVal count As Integer) As String()
            ' The returned Object array has the response's value at index zero. No other index is
            ' read.
            Dim results() As Object = Me.Invoke("GetProfessionistiList", New Object() {prefixText, count})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetProfessionistiListAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetProfessionistiListAsync(prefixText, count, Nothing)
        End Sub
        
        Public Overloads Sub GetProfessionistiListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetProfessionistiListOperationCompleted Is Nothing) Then
                Me.GetProfessionistiListOperationCompleted = AddressOf Me.OnGetProfessionistiListOperationCompleted
            End If
            ' Callback creation above runs once per instance. Every later
            ' GetProfessionistiListAsync call reuses the same delegate.
            Me.InvokeAsync("GetProfessionistiList", New Object() {prefixText, count}, Me.GetProfessionistiListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProfessionistiListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProfessionistiListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProfessionistiListCompleted(Me, New GetProfessionistiListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Third and last lookup with contextKey. Like the other two, it returns a string array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetTipoInterventoList", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTipoInterventoList(ByVal prefixText As String, ByVal count As Integer, ByVal contextKey As String) As String()
            ' Three elements, prefixText, count and contextKey. A Nothing contextKey is still
            ' passed in its position.
            Dim results() As Object = Me.Invoke("GetTipoInterventoList", New Object() {prefixText, count, contextKey})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetTipoInterventoListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal contextKey As String)
            Me.GetTipoInterventoListAsync(prefixText, count, contextKey, Nothing)
        End Sub
        
        Public Overloads Sub GetTipoInterventoListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal contextKey As String, ByVal userState As Object)
            If (Me.GetTipoInterventoListOperationCompleted Is Nothing) Then
                Me.GetTipoInterventoListOperationCompleted = AddressOf Me.OnGetTipoInterventoListOperationCompleted
            End If
            ' The full overload forwards all three lookup values plus userState to InvokeAsync.
            Me.InvokeAsync("GetTipoInterventoList", New Object() {prefixText, count, contextKey}, Me.GetTipoInterventoListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTipoInterventoListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTipoInterventoListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTipoInterventoListCompleted(Me, New GetTipoInterventoListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two-parameter lookup posted to GetDirettoreLavoriList with the header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetDirettoreLavoriList", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDirettoreLavoriList(ByVal prefixText As String, ByVal count As Integer) As String()
            ' Same argument layout as GetProfessionistiList. Only the action name differs.
            Dim results() As Object = Me.Invoke("GetDirettoreLavoriList", New Object() {prefixText, count})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetDirettoreLavoriListAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetDirettoreLavoriListAsync(prefixText, count, Nothing)
        End Sub
        
        Public Overloads Sub GetDirettoreLavoriListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetDirettoreLavoriListOperationCompleted Is Nothing) Then
                Me.GetDirettoreLavoriListOperationCompleted = AddressOf Me.OnGetDirettoreLavoriListOperationCompleted
            End If
            ' No await or callback object is returned. The caller learns of completion only
            ' through GetDirettoreLavoriListCompleted.
            Me.InvokeAsync("GetDirettoreLavoriList", New Object() {prefixText, count}, Me.GetDirettoreLavoriListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDirettoreLavoriListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDirettoreLavoriListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDirettoreLavoriListCompleted(Me, New GetDirettoreLavoriListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two-parameter lookup posted to GetEdificioList, the last of the prefix lookups with
        ''' prefixText and count.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetEdificioList", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEdificioList(ByVal prefixText As String, ByVal count As Integer) As String()
            ' The reply is deserialized into a string array before this line returns, or an
            ' exception escapes from Invoke.
            Dim results() As Object = Me.Invoke("GetEdificioList", New Object() {prefixText, count})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetEdificioListAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetEdificioListAsync(prefixText, count, Nothing)
        End Sub
        
        Public Overloads Sub GetEdificioListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetEdificioListOperationCompleted Is Nothing) Then
                Me.GetEdificioListOperationCompleted = AddressOf Me.OnGetEdificioListOperationCompleted
            End If
            ' The event args for this call carry the same UserState object passed here, compared
            ' later by reference if the caller checks it.
            Me.InvokeAsync("GetEdificioList", New Object() {prefixText, count}, Me.GetEdificioListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEdificioListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEdificioListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEdificioListCompleted(Me, New GetEdificioListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only prefixText, so its wrapper has a single child element. It is the one prefix
        ''' lookup with no count.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetStatisticaPratiche", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStatisticaPratiche(ByVal prefixText As String) As String()
            ' A one-element array. Adding count here without a matching parameter would break the
            ' match with the signature.
            Dim results() As Object = Me.Invoke("GetStatisticaPratiche", New Object() {prefixText})
            ' Returns a string array like the lookups above, with Nothing possible when the
            ' element is missing.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. With a single argument, the full overload takes just
        ''' prefixText and userState.
        ''' </summary>
        Public Overloads Sub GetStatisticaPraticheAsync(ByVal prefixText As String)
            Me.GetStatisticaPraticheAsync(prefixText, Nothing)
        End Sub
        
        Public Overloads Sub GetStatisticaPraticheAsync(ByVal prefixText As String, ByVal userState As Object)
            If (Me.GetStatisticaPraticheOperationCompleted Is Nothing) Then
                Me.GetStatisticaPraticheOperationCompleted = AddressOf Me.OnGetStatisticaPraticheOperationCompleted
            End If
            ' The single-element array matches the blocking call's array.
            Me.InvokeAsync("GetStatisticaPratiche", New Object() {prefixText}, Me.GetStatisticaPraticheOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStatisticaPraticheOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStatisticaPraticheCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStatisticaPraticheCompleted(Me, New GetStatisticaPraticheCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The return value is marked base64Binary, so the file content comes back as base64 text
        ''' inside the XML and is decoded to bytes on receipt. Every 3 bytes of file cost 4
        ''' characters on the wire, so a 300 KB file arrives as about 400 KB of text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/DownloadFileSuAmbienteLavoroTemp", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFileSuAmbienteLavoroTemp(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Five elements. pIDOlimpoDocFile is a Long, serialized as a 64-bit integer, and sits
            ' third between the two path strings and the two code strings.
            Dim results() As Object = Me.Invoke("DownloadFileSuAmbienteLavoroTemp", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea})
            ' The decoded bytes are returned as a single array, so the whole file is in memory at
            ' once. An absent element gives Nothing, not an empty array.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Forwards all five values and Nothing for userState.
        ''' </summary>
        Public Overloads Sub DownloadFileSuAmbienteLavoroTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.DownloadFileSuAmbienteLavoroTempAsync(pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub DownloadFileSuAmbienteLavoroTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.DownloadFileSuAmbienteLavoroTempOperationCompleted Is Nothing) Then
                Me.DownloadFileSuAmbienteLavoroTempOperationCompleted = AddressOf Me.OnDownloadFileSuAmbienteLavoroTempOperationCompleted
            End If
            ' The async form sends the same five arguments, in the same order, as the blocking
            ' call.
            Me.InvokeAsync("DownloadFileSuAmbienteLavoroTemp", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea}, Me.DownloadFileSuAmbienteLavoroTempOperationCompleted, userState)
        End Sub
        
        Private Sub OnDownloadFileSuAmbienteLavoroTempOperationCompleted(ByVal arg As Object)
            If (Not (Me.DownloadFileSuAmbienteLavoroTempCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The byte array reaches the handler inside the typed args built from Results, not
                ' as a return value.
                RaiseEvent DownloadFileSuAmbienteLavoroTempCompleted(Me, New DownloadFileSuAmbienteLavoroTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like the other download, but with four parameters and no Long identifier. The file still
        ''' returns as base64 decoded into a byte array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/DownloadFileSuAmbienteLetturaTemp", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFileSuAmbienteLetturaTemp(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Four elements: session, server path, and the two code strings. The order differs
            ' from the Lavoro download only in the missing Long.
            Dim results() As Object = Me.Invoke("DownloadFileSuAmbienteLetturaTemp", New Object() {pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea})
            ' The cast expects a byte array. A response whose first result is of another type
            ' would throw InvalidCastException here.
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub DownloadFileSuAmbienteLetturaTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.DownloadFileSuAmbienteLetturaTempAsync(pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub DownloadFileSuAmbienteLetturaTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.DownloadFileSuAmbienteLetturaTempOperationCompleted Is Nothing) Then
                Me.DownloadFileSuAmbienteLetturaTempOperationCompleted = AddressOf Me.OnDownloadFileSuAmbienteLetturaTempOperationCompleted
            End If
            ' Same four-element array as the blocking call.
            Me.InvokeAsync("DownloadFileSuAmbienteLetturaTemp", New Object() {pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea}, Me.DownloadFileSuAmbienteLetturaTempOperationCompleted, userState)
        End Sub
        
        Private Sub OnDownloadFileSuAmbienteLetturaTempOperationCompleted(ByVal arg As Object)
            If (Not (Me.DownloadFileSuAmbienteLetturaTempCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DownloadFileSuAmbienteLetturaTempCompleted(Me, New DownloadFileSuAmbienteLetturaTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' FileBinario is marked base64Binary, so the upload is sent as base64 text and grows by a
        ''' third. A 3 MB file becomes about 4 MB of request body. The reply is a single string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/UploadFileSuAmbienteProtetto", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFileSuAmbienteProtetto(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String) As String
            ' There are ten arguments, and their positions must follow the signature.
            ' pIDOlimpoDocFile and pIDAus are 64-bit, and pDimensioneFile is a Double.
            Dim results() As Object = Me.Invoke("UploadFileSuAmbienteProtetto", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto})
            ' Returns Nothing when the response has no string element, so callers cannot treat
            ' Nothing as success without checking.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The ten-argument overload forwards everything and adds Nothing as the eleventh value,
        ''' userState.
        ''' </summary>
        Public Overloads Sub UploadFileSuAmbienteProtettoAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String)
            Me.UploadFileSuAmbienteProtettoAsync(pSessionID, pPathFileServer, pIDOlimpoDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto, Nothing)
        End Sub
        
        Public Overloads Sub UploadFileSuAmbienteProtettoAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String, ByVal userState As Object)
            If (Me.UploadFileSuAmbienteProtettoOperationCompleted Is Nothing) Then
                Me.UploadFileSuAmbienteProtettoOperationCompleted = AddressOf Me.OnUploadFileSuAmbienteProtettoOperationCompleted
            End If
            ' The async upload still builds the whole base64 message in memory before sending.
            ' Large files cost the same memory as in the blocking call.
            Me.InvokeAsync("UploadFileSuAmbienteProtetto", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto}, Me.UploadFileSuAmbienteProtettoOperationCompleted, userState)
        End Sub
        
        Private Sub OnUploadFileSuAmbienteProtettoOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadFileSuAmbienteProtettoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string reply of the upload reaches the handler through these args.
                RaiseEvent UploadFileSuAmbienteProtettoCompleted(Me, New UploadFileSuAmbienteProtettoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' No SoapHeaderAttribute on this method, so this request goes out without the
        ''' AuthenticationValue header, unlike every other operation in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/ImpostaStatoClientAvviato", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaStatoClientAvviato() As String
            ' New Object(-1) {} is an empty array: an upper bound of -1 means zero elements,
            ' matching a web method that takes no parameters.
            Dim results() As Object = Me.Invoke("ImpostaStatoClientAvviato", New Object(-1) {})
            ' The only result is a string. Nothing comes back if the response holds no element.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The parameterless overload passes Nothing as userState. It is the only Async pair here
        ''' with no operation arguments.
        ''' </summary>
        Public Overloads Sub ImpostaStatoClientAvviatoAsync()
            Me.ImpostaStatoClientAvviatoAsync(Nothing)
        End Sub
        
        Public Overloads Sub ImpostaStatoClientAvviatoAsync(ByVal userState As Object)
            If (Me.ImpostaStatoClientAvviatoOperationCompleted Is Nothing) Then
                Me.ImpostaStatoClientAvviatoOperationCompleted = AddressOf Me.OnImpostaStatoClientAvviatoOperationCompleted
            End If
            ' Passes the same empty argument array as the synchronous call. The count of elements
            ' must stay at zero to match the method signature.
            Me.InvokeAsync("ImpostaStatoClientAvviato", New Object(-1) {}, Me.ImpostaStatoClientAvviatoOperationCompleted, userState)
        End Sub
        
        Private Sub OnImpostaStatoClientAvviatoOperationCompleted(ByVal arg As Object)
            If (Not (Me.ImpostaStatoClientAvviatoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion of the headerless call raises its own event, like every other
                ' operation.
                RaiseEvent ImpostaStatoClientAvviatoCompleted(Me, New ImpostaStatoClientAvviatoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike ImpostaStatoClientAvviato, this one carries the header and three string
        ''' arguments: session, and the two code strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/ImpostaStatoClientAvviato_INI", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaStatoClientAvviato_INI(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String
            ' Three string elements in the order of the signature.
            Dim results() As Object = Me.Invoke("ImpostaStatoClientAvviato_INI", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.ImpostaStatoClientAvviato_INIAsync(pSessionID, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.ImpostaStatoClientAvviato_INIOperationCompleted Is Nothing) Then
                Me.ImpostaStatoClientAvviato_INIOperationCompleted = AddressOf Me.OnImpostaStatoClientAvviato_INIOperationCompleted
            End If
            ' Same three elements as the blocking call, plus the callback and userState.
            Me.InvokeAsync("ImpostaStatoClientAvviato_INI", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea}, Me.ImpostaStatoClientAvviato_INIOperationCompleted, userState)
        End Sub
        
        Private Sub OnImpostaStatoClientAvviato_INIOperationCompleted(ByVal arg As Object)
            If (Not (Me.ImpostaStatoClientAvviato_INICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImpostaStatoClientAvviato_INICompleted(Me, New ImpostaStatoClientAvviato_INICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Seven parameters of four kinds. pTipoTesto is an Integer, pIDAtto a Long and
        ''' pVediTuttiCampi a Boolean, sent as the text true or false.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetCampiTestoBaseList", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCampiTestoBaseList(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            ' Positions must follow the signature. An Integer id larger than 2,147,483,647 cannot
            ' be passed as pTipoTesto, while pIDAtto, as a Long, accepts values up to
            ' 9,223,372,036,854,775,807.
            Dim results() As Object = Me.Invoke("GetCampiTestoBaseList", New Object() {pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnteInLinea, pCodAmbienteInLinea})
            ' Returns a string array, or Nothing when the element is missing.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Forwards all seven values and adds Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetCampiTestoBaseListAsync(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.GetCampiTestoBaseListAsync(pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub GetCampiTestoBaseListAsync(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.GetCampiTestoBaseListOperationCompleted Is Nothing) Then
                Me.GetCampiTestoBaseListOperationCompleted = AddressOf Me.OnGetCampiTestoBaseListOperationCompleted
            End If
            ' The array mirrors the blocking call's seven elements in the same order.
            Me.InvokeAsync("GetCampiTestoBaseList", New Object() {pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetCampiTestoBaseListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCampiTestoBaseListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCampiTestoBaseListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCampiTestoBaseListCompleted(Me, New GetCampiTestoBaseListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three string arguments, like ImpostaStatoClientAvviato_INI, but posted to
        ''' GetTestiBaseList and returning a string array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GetTestiBaseList", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTestiBaseList(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            ' Session first, then the two code strings.
            Dim results() As Object = Me.Invoke("GetTestiBaseList", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetTestiBaseListAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.GetTestiBaseListAsync(pSessionID, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub GetTestiBaseListAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.GetTestiBaseListOperationCompleted Is Nothing) Then
                Me.GetTestiBaseListOperationCompleted = AddressOf Me.OnGetTestiBaseListOperationCompleted
            End If
            ' The full overload forwards the three strings plus userState.
            Me.InvokeAsync("GetTestiBaseList", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetTestiBaseListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTestiBaseListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTestiBaseListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTestiBaseListCompleted(Me, New GetTestiBaseListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' pIDDocFile is a Long, the second of four elements. The reply is a single string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/TestaDocFileAperto", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TestaDocFileAperto(ByVal pSessionID As String, ByVal pIDDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String
            ' The order is session, id, and the two code strings. Swapping the id with a string
            ' would break the type match.
            Dim results() As Object = Me.Invoke("TestaDocFileAperto", New Object() {pSessionID, pIDDocFile, pCodEnteInLinea, pCodAmbienteInLinea})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TestaDocFileApertoAsync(ByVal pSessionID As String, ByVal pIDDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.TestaDocFileApertoAsync(pSessionID, pIDDocFile, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub TestaDocFileApertoAsync(ByVal pSessionID As String, ByVal pIDDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.TestaDocFileApertoOperationCompleted Is Nothing) Then
                Me.TestaDocFileApertoOperationCompleted = AddressOf Me.OnTestaDocFileApertoOperationCompleted
            End If
            ' Same four elements as the blocking call.
            Me.InvokeAsync("TestaDocFileAperto", New Object() {pSessionID, pIDDocFile, pCodEnteInLinea, pCodAmbienteInLinea}, Me.TestaDocFileApertoOperationCompleted, userState)
        End Sub
        
        Private Sub OnTestaDocFileApertoOperationCompleted(ByVal arg As Object)
            If (Not (Me.TestaDocFileApertoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TestaDocFileApertoCompleted(Me, New TestaDocFileApertoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' XmlOlimpo is a byte array sent as base64 text. Its parameter names start without a p,
        ''' but the wrapper still uses them as element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/LeggiDaOlimpo", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LeggiDaOlimpo(ByVal IDSessionSequoia As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal XmlOlimpo() As Byte, ByVal GartevexMasterParam As String, ByVal CodEnte As String) As String
            ' Four elements: the session string, the byte array, and two strings.
            Dim results() As Object = Me.Invoke("LeggiDaOlimpo", New Object() {IDSessionSequoia, XmlOlimpo, GartevexMasterParam, CodEnte})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LeggiDaOlimpoAsync(ByVal IDSessionSequoia As String, ByVal XmlOlimpo() As Byte, ByVal GartevexMasterParam As String, ByVal CodEnte As String)
            Me.LeggiDaOlimpoAsync(IDSessionSequoia, XmlOlimpo, GartevexMasterParam, CodEnte, Nothing)
        End Sub
        
        Public Overloads Sub LeggiDaOlimpoAsync(ByVal IDSessionSequoia As String, ByVal XmlOlimpo() As Byte, ByVal GartevexMasterParam As String, ByVal CodEnte As String, ByVal userState As Object)
            If (Me.LeggiDaOlimpoOperationCompleted Is Nothing) Then
                Me.LeggiDaOlimpoOperationCompleted = AddressOf Me.OnLeggiDaOlimpoOperationCompleted
            End If
            ' The byte array is placed in the request when it is serialized. Changing its contents
            ' before the call finishes can affect what is sent.
            Me.InvokeAsync("LeggiDaOlimpo", New Object() {IDSessionSequoia, XmlOlimpo, GartevexMasterParam, CodEnte}, Me.LeggiDaOlimpoOperationCompleted, userState)
        End Sub
        
        Private Sub OnLeggiDaOlimpoOperationCompleted(ByVal arg As Object)
            If (Not (Me.LeggiDaOlimpoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LeggiDaOlimpoCompleted(Me, New LeggiDaOlimpoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends pFileXML as base64 and receives a byte array as base64 too. pIDOperatore is an
        ''' Integer, not a Long.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/ImportaVersamentiPagoPA", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImportaVersamentiPagoPA(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Six elements: three strings, the byte array, the Integer and a final string.
            Dim results() As Object = Me.Invoke("ImportaVersamentiPagoPA", New Object() {pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster})
            ' The reply is decoded into a byte array, or Nothing if absent.
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub ImportaVersamentiPagoPAAsync(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String)
            Me.ImportaVersamentiPagoPAAsync(pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster, Nothing)
        End Sub
        
        Public Overloads Sub ImportaVersamentiPagoPAAsync(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String, ByVal userState As Object)
            If (Me.ImportaVersamentiPagoPAOperationCompleted Is Nothing) Then
                Me.ImportaVersamentiPagoPAOperationCompleted = AddressOf Me.OnImportaVersamentiPagoPAOperationCompleted
            End If
            ' The async form passes the same six arguments; only the completion path differs.
            Me.InvokeAsync("ImportaVersamentiPagoPA", New Object() {pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster}, Me.ImportaVersamentiPagoPAOperationCompleted, userState)
        End Sub
        
        Private Sub OnImportaVersamentiPagoPAOperationCompleted(ByVal arg As Object)
            If (Not (Me.ImportaVersamentiPagoPACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImportaVersamentiPagoPACompleted(Me, New ImportaVersamentiPagoPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same six parameters as ImportaVersamentiPagoPA, but posted to Registra_IUV and answered
        ''' with a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/Registra_IUV", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Registra_IUV(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String) As Boolean
            ' The argument array matches ImportaVersamentiPagoPA's element for element. Only the
            ' action differs.
            Dim results() As Object = Me.Invoke("Registra_IUV", New Object() {pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster})
            ' CType to Boolean turns Nothing into False, so an empty result reads the same as a
            ' negative answer.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub Registra_IUVAsync(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String)
            Me.Registra_IUVAsync(pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster, Nothing)
        End Sub
        
        Public Overloads Sub Registra_IUVAsync(ByVal pSessionID As String, ByVal pCodEntePagoPa As String, ByVal pCodAmbienteInLinea As String, ByVal pFileXML() As Byte, ByVal pIDOperatore As Integer, ByVal pPswGartevexMaster As String, ByVal userState As Object)
            If (Me.Registra_IUVOperationCompleted Is Nothing) Then
                Me.Registra_IUVOperationCompleted = AddressOf Me.OnRegistra_IUVOperationCompleted
            End If
            ' A Boolean result reaches the handler in the typed args built from Results.
            Me.InvokeAsync("Registra_IUV", New Object() {pSessionID, pCodEntePagoPa, pCodAmbienteInLinea, pFileXML, pIDOperatore, pPswGartevexMaster}, Me.Registra_IUVOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegistra_IUVOperationCompleted(ByVal arg As Object)
            If (Not (Me.Registra_IUVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Registra_IUVCompleted(Me, New Registra_IUVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' pUltimoProvvedimento is a Boolean, sent as true or false. pFileIni is a plain string,
        ''' not a byte array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/AggiornaDatiPubblicazioneProvvedimenti", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AggiornaDatiPubblicazioneProvvedimenti(ByVal pSessionID As String, ByVal pCodEnte As String, ByVal pCodAmbienteInLinea As String, ByVal pFileIni As String, ByVal pUltimoProvvedimento As Boolean) As String
            ' Five elements in the order of the signature. The reply is one string.
            Dim results() As Object = Me.Invoke("AggiornaDatiPubblicazioneProvvedimenti", New Object() {pSessionID, pCodEnte, pCodAmbienteInLinea, pFileIni, pUltimoProvvedimento})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub AggiornaDatiPubblicazioneProvvedimentiAsync(ByVal pSessionID As String, ByVal pCodEnte As String, ByVal pCodAmbienteInLinea As String, ByVal pFileIni As String, ByVal pUltimoProvvedimento As Boolean)
            Me.AggiornaDatiPubblicazioneProvvedimentiAsync(pSessionID, pCodEnte, pCodAmbienteInLinea, pFileIni, pUltimoProvvedimento, Nothing)
        End Sub
        
        Public Overloads Sub AggiornaDatiPubblicazioneProvvedimentiAsync(ByVal pSessionID As String, ByVal pCodEnte As String, ByVal pCodAmbienteInLinea As String, ByVal pFileIni As String, ByVal pUltimoProvvedimento As Boolean, ByVal userState As Object)
            If (Me.AggiornaDatiPubblicazioneProvvedimentiOperationCompleted Is Nothing) Then
                Me.AggiornaDatiPubblicazioneProvvedimentiOperationCompleted = AddressOf Me.OnAggiornaDatiPubblicazioneProvvedimentiOperationCompleted
            End If
            ' Same five elements as the blocking call.
            Me.InvokeAsync("AggiornaDatiPubblicazioneProvvedimenti", New Object() {pSessionID, pCodEnte, pCodAmbienteInLinea, pFileIni, pUltimoProvvedimento}, Me.AggiornaDatiPubblicazioneProvvedimentiOperationCompleted, userState)
        End Sub
        
        Private Sub OnAggiornaDatiPubblicazioneProvvedimentiOperationCompleted(ByVal arg As Object)
            If (Not (Me.AggiornaDatiPubblicazioneProvvedimentiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AggiornaDatiPubblicazioneProvvedimentiCompleted(Me, New AggiornaDatiPubblicazioneProvvedimentiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' XML is a plain string, so the serializer escapes it as text. A value such as &lt;a&gt;
        ''' travels as &amp;lt;a&amp;gt; and arrives at the server as the same string, not as nested
        ''' elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/RichiamaDaGeoSoggetti", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RichiamaDaGeoSoggetti(ByVal Token As String, ByVal XML As String, ByVal pSessionID As String, ByVal pCodEnte As String, ByVal pCodAmbienteInLinea As String) As String
            ' Five string elements. Token and XML come before the session and the two code
            ' strings.
            Dim results() As Object = Me.Invoke("RichiamaDaGeoSoggetti", New Object() {Token, XML, pSessionID, pCodEnte, pCodAmbienteInLinea})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RichiamaDaGeoSoggettiAsync(ByVal Token As String, ByVal XML As String, ByVal pSessionID As String, ByVal pCodEnte As String, ByVal pCodAmbienteInLinea As String)
            Me.RichiamaDaGeoSoggettiAsync(Token, XML, pSessionID, pCodEnte, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub RichiamaDaGeoSoggettiAsync(ByVal Token As String, ByVal XML As String, ByVal pSessionID As String, ByVal pCodEnte As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.RichiamaDaGeoSoggettiOperationCompleted Is Nothing) Then
                Me.RichiamaDaGeoSoggettiOperationCompleted = AddressOf Me.OnRichiamaDaGeoSoggettiOperationCompleted
            End If
            ' The full overload forwards the five strings plus userState.
            Me.InvokeAsync("RichiamaDaGeoSoggetti", New Object() {Token, XML, pSessionID, pCodEnte, pCodAmbienteInLinea}, Me.RichiamaDaGeoSoggettiOperationCompleted, userState)
        End Sub
        
        Private Sub OnRichiamaDaGeoSoggettiOperationCompleted(ByVal arg As Object)
            If (Not (Me.RichiamaDaGeoSoggettiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RichiamaDaGeoSoggettiCompleted(Me, New RichiamaDaGeoSoggettiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' First of the five GartevexConnecting operations. It sends a string and a base64 byte
        ''' array and receives a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GartevexConnecting", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String
            ' Two elements, the string then the byte array. All five operations in this family use
            ' this same layout.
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
            ' The request body matches the blocking call's.
            Me.InvokeAsync("GartevexConnecting", New Object() {pConnectingString, FileBinario}, Me.GartevexConnectingOperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnectingOperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnectingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnectingCompleted(Me, New GartevexConnectingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same two parameters, but the reply is a Boolean. Nothing converts to False here, as for
        ''' Registra_IUV.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GartevexConnecting_1", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_1(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As Boolean
            ' Identical argument array to GartevexConnecting. Only the action name selects this
            ' variant.
            Dim results() As Object = Me.Invoke("GartevexConnecting_1", New Object() {pConnectingString, FileBinario})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub GartevexConnecting_1Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_1Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        Public Overloads Sub GartevexConnecting_1Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_1OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_1OperationCompleted = AddressOf Me.OnGartevexConnecting_1OperationCompleted
            End If
            ' The Boolean result reaches the handler through the typed args.
            Me.InvokeAsync("GartevexConnecting_1", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_1OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_1OperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnecting_1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_1Completed(Me, New GartevexConnecting_1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both the request's FileBinario and the reply travel as base64. The reply is decoded into
        ''' a byte array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GartevexConnecting_2", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_2(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Same two elements as the rest of the family.
            Dim results() As Object = Me.Invoke("GartevexConnecting_2", New Object() {pConnectingString, FileBinario})
            ' Nothing when the reply has no element, otherwise the decoded bytes.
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
        ''' The reply is deserialized into a DataSet. DataSet implements IXmlSerializable, so it
        ''' reads its own schema and data from the response element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GartevexConnecting_3", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_3(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As DataSet
            ' Same two elements as the rest of the family.
            Dim results() As Object = Me.Invoke("GartevexConnecting_3", New Object() {pConnectingString, FileBinario})
            ' Cast to DataSet. Nothing passes through when the response carries none.
            Return CType(results(0),DataSet)
        End Function
        
        Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_3Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_3OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_3OperationCompleted = AddressOf Me.OnGartevexConnecting_3OperationCompleted
            End If
            ' The DataSet reaches the handler through the event args, not as a return value.
            Me.InvokeAsync("GartevexConnecting_3", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_3OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_3OperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnecting_3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_3Completed(Me, New GartevexConnecting_3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The last family member, returning a string array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/GartevexConnecting_4", RequestNamespace:="http://www.docservice.example", ResponseNamespace:="http://www.docservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_4(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String()
            ' Two elements, like the other four GartevexConnecting operations.
            Dim results() As Object = Me.Invoke("GartevexConnecting_4", New Object() {pConnectingString, FileBinario})
            ' As with the list lookups, the result can be Nothing.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GartevexConnecting_4Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_4Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        Public Overloads Sub GartevexConnecting_4Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_4OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_4OperationCompleted = AddressOf Me.OnGartevexConnecting_4OperationCompleted
            End If
            ' Same two-element array as the blocking call.
            Me.InvokeAsync("GartevexConnecting_4", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_4OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_4OperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnecting_4CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_4Completed(Me, New GartevexConnecting_4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This only forwards to the base class. The operation to cancel is the one started with
        ''' this exact userState object.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows hides the base method only for callers typed as WebService. Callers typed as
            ' the base class reach the same base method, so behavior is identical either way.
            ' Cancelling makes the matching Completed event report Cancelled as True.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides automatic default credentials. True only for the host name localhost, compared
        ''' without regard to case, on a port of 1024 or above. It is used by both the constructor
        ''' and the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and String.Empty return False before the Uri constructor is reached. Any
            ' other string must be an absolute URI, or New Uri throws UriFormatException, which
            ' propagates out of the constructor and the Url setter.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Returns early so that the Uri constructor never sees an empty or Nothing value.
                Return false
            End If
            ' A relative path such as "ws.asmx" fails here with UriFormatException, because this
            ' constructor accepts absolute URIs only.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Worked cases: localhost on port 8080 returns True. localhost on the default HTTP
            ' port 80 or HTTPS port 443 returns False, because both are below 1024. A scheme with
            ' no default port reports -1 and fails too.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Reached only when both tests pass.
                Return true
            End If
            ' Every other host or port falls through to False.
            Return false
        End Function
    End Class
    
End Namespace
