Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceSesamo
    
    ''' <summary>
    ''' This is the SOAP client for the service bound as WebServiceSoap. Every operation comes in
    ''' the same shape: a blocking function, two ...Async overloads, a private completion handler
    ''' and a public ...Completed event. The SoapAction strings, request and response namespaces,
    ''' and parameter names form the wire contract, and the server matches on them. The calls are
    ''' Literal and Wrapped, so each parameter is sent as a child element named after the VB
    ''' parameter. Renaming a parameter changes the XML, and the server no longer sees that value.
    ''' DebuggerStepThrough makes the debugger step over all members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceSoap", [Namespace]:="http://www.vendor.example")>  _
    Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' There is one completion callback per operation. Each one is created on its first async
        ''' call and reused by every later call on this instance.
        ''' </summary>
        Private GetComuniListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Built the first time a GetUfficialiListAsync overload runs, then reused. It stays
        ''' Nothing for a client that only ever calls the blocking GetUfficialiList, because that
        ''' path never touches it.
        ''' </summary>
        Private GetUfficialiListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for GetMinistriList completions, created lazily. The two-argument async
        ''' overload forwards to the three-argument one, so either overload fills this field.
        ''' </summary>
        Private GetMinistriListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for GetDichiaranti1List. The 1, 2 and 3 variants each keep their own field, so
        ''' a finished call always goes to the handler and event of the operation that started it.
        ''' </summary>
        Private GetDichiaranti1ListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetDichiaranti2List. It is independent of the 1 and 3 fields,
        ''' even though the three requests have the same shape.
        ''' </summary>
        Private GetDichiaranti2ListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetDichiaranti3List. It is filled by the async overload that
        ''' takes userState, which the shorter overload also reaches.
        ''' </summary>
        Private GetDichiaranti3ListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnGetLuoghiNascitaListOperationCompleted once a GetLuoghiNascitaListAsync call
        ''' has run on this instance.
        ''' </summary>
        Private GetLuoghiNascitaListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the same lazy pattern for GetLuoghiMatrimonioList. A Nothing value here only means
        ''' that no async call of this operation has been made yet.
        ''' </summary>
        Private GetLuoghiMatrimonioListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetLuoghiMorteList.
        ''' </summary>
        Private GetLuoghiMorteListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetCittadinanzeList.
        ''' </summary>
        Private GetCittadinanzeListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetAnagraficaList, whose requests add contextKey after count.
        ''' </summary>
        Private GetAnagraficaListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetAnagraficaSeleneList, whose requests add categ and sesso
        ''' after count.
        ''' </summary>
        Private GetAnagraficaSeleneListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OncontrollaArchiviazioneOlimpoOperationCompleted, which keeps the same
        ''' lower-case first letter as the operation name.
        ''' </summary>
        Private controllaArchiviazioneOlimpoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backing store for AuthenticationValue. Nothing in this class assigns it, so it holds
        ''' Nothing until a caller sets the property.
        ''' </summary>
        Private authenticationValueField As Authentication
        
        ''' <summary>
        ''' Completion delegate for LeggiDaOlimpo. In declaration order, LeggiDaOlimpo is the first
        ''' method sent with the AuthenticationValue header.
        ''' </summary>
        Private LeggiDaOlimpoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for DownloadFileSuAmbienteLavoroTemp, whose result is the downloaded
        ''' bytes.
        ''' </summary>
        Private DownloadFileSuAmbienteLavoroTempOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for DownloadFileSuAmbienteLetturaTemp.
        ''' </summary>
        Private DownloadFileSuAmbienteLetturaTempOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for UploadFileSuAmbienteProtetto, which is one of the two operations
        ''' here that send ten values.
        ''' </summary>
        Private UploadFileSuAmbienteProtettoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for the parameterless ImpostaStatoClientAvviato.
        ''' </summary>
        Private ImpostaStatoClientAvviatoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for ImpostaStatoClientAvviato_INI. It is kept apart from the
        ''' parameterless variant's field, so the two results never cross.
        ''' </summary>
        Private ImpostaStatoClientAvviato_INIOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for CreaNuovaPaginaAtto.
        ''' </summary>
        Private CreaNuovaPaginaAttoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetDocFileList.
        ''' </summary>
        Private GetDocFileListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for EliminaPaginaAtto.
        ''' </summary>
        Private EliminaPaginaAttoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for ElaborazioneEstrattoNascita.
        ''' </summary>
        Private ElaborazioneEstrattoNascitaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for AggiornaSession, which sends no header, like the lookup lists.
        ''' </summary>
        Private AggiornaSessionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetStatoEstero.
        ''' </summary>
        Private GetStatoEsteroOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for AggiornaDatePubblicazioneAtto.
        ''' </summary>
        Private AggiornaDatePubblicazioneAttoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetAttiMorteList.
        ''' </summary>
        Private GetAttiMorteListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetDatiAttoMorte.
        ''' </summary>
        Private GetDatiAttoMorteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetCampiTestoBaseList.
        ''' </summary>
        Private GetCampiTestoBaseListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetInfoVersione, which takes no parameters.
        ''' </summary>
        Private GetInfoVersioneOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetDatiComune.
        ''' </summary>
        Private GetDatiComuneOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The five GartevexConnecting fields from here on are separate. Each variant's result
        ''' therefore reaches only its own Completed event, even though the five requests are alike.
        ''' </summary>
        Private GartevexConnectingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GartevexConnecting_1, whose result is a Boolean.
        ''' </summary>
        Private GartevexConnecting_1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GartevexConnecting_2, whose result is a byte array.
        ''' </summary>
        Private GartevexConnecting_2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GartevexConnecting_3, whose result is a DataSet.
        ''' </summary>
        Private GartevexConnecting_3OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GartevexConnecting_4, whose result is a string array.
        ''' </summary>
        Private GartevexConnecting_4OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This stays False until one of two things happens: someone assigns UseDefaultCredentials
        ''' through this class, or the constructor finds a non-local endpoint. The Url setter reads
        ''' it to decide whether it may turn default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Runs once per instance and settles both the endpoint and the credential mode before any
        ''' call can be made. Every later change of Url goes through the shadowed setter and its
        ''' local check.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment runs through the shadowed Url setter below. MyBase.Url is still
            ' Nothing at this point, so the local check on the old value returns False and
            ' credentials are left untouched.
            Me.Url = My.MySettings.Default.PeldeRel_WebServiceSesamo_WebService
            ' The check reads back the value just stored. For example, an endpoint whose host is
            ' localhost with port 8080 takes this branch. The same host with no port gets the
            ' scheme default of 80 and falls through to Else.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' For a localhost endpoint on port 1024 or higher, the current Windows identity is
                ' sent by default.
                Me.UseDefaultCredentials = true
                ' The assignment above went through the shadowed property, which set the flag to
                ' True. Clearing it here keeps the automatic switch-off in the Url setter active,
                ' so moving this client to a remote endpoint later still drops the Windows
                ' identity.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint the state is recorded as explicit. From then on, the Url
                ' setter never switches default credentials off for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Methods marked SoapHeaderAttribute("AuthenticationValue") find this property by that
        ''' string, so renaming the property breaks the header binding. The same instance is used
        ''' for every header-bearing call until it is replaced. The calls that carry no header are
        ''' GetComuniList through GetAnagraficaSeleneList, controllaArchiviazioneOlimpo,
        ''' ImpostaStatoClientAvviato, AggiornaSession, GetStatoEstero and GetInfoVersione.
        ''' </summary>
        Public Property AuthenticationValue() As Authentication
            Get
                ' Returns the stored object itself. A SOAP header type is a class, so members
                ' changed through this getter are what the next header-bearing call sends.
                Return Me.authenticationValueField
            End Get
            Set
                ' No check is made here, so Nothing is stored like any other value.
                Me.authenticationValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is Shadows, not Overrides. Code that holds this object as SoapHttpClientProtocol or
        ''' WebClientProtocol reaches the base Url directly and skips the credential check. Any
        ''' non-empty old or new value must be an absolute URI, because the local check builds a
        ''' System.Uri from each.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' The getter adds nothing, so this value and the base Url always match.
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold. Example: the old endpoint is localhost on port
                ' 8080, the flag is still False from the constructor, and the new value names a
                ' remote host, so default credentials are switched off. If the old endpoint was
                ' already remote, or UseDefaultCredentials was set through this class, nothing
                ' changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This goes through MyBase so the explicit flag stays False. Going through
                    ' Me.UseDefaultCredentials would mark the choice as explicit and block later
                    ' resets.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The value is stored after the check because the check needs the old MyBase.Url.
                ' Storing it first would compare the new value against itself, and the switch-off
                ' would never happen.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is Shadows as well. Any assignment through this property counts as explicit, even
        ''' one that repeats the current value. After that, the automatic reset in the Url setter is
        ''' off for the rest of the instance's life.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reads the base value, so the result reflects both explicit assignments and the
                ' silent switch-off made by the Url setter.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Assigning False counts as explicit too. After that, moving between local and
                ' remote endpoints never changes the setting again.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' The ...Completed events are raised through the synchronization context captured when the
        ''' async call started. A call begun on a Windows Forms UI thread therefore reports back on
        ''' that thread. Errors and cancellation arrive inside the event arguments, not as
        ''' exceptions from the ...Async call.
        ''' </summary>
        Public Event GetComuniListCompleted As GetComuniListCompletedEventHandler
        
        ''' <summary>
        ''' Raised only from OnGetUfficialiListOperationCompleted, so only calls begun through
        ''' GetUfficialiListAsync reach it. The blocking GetUfficialiList never does.
        ''' </summary>
        Public Event GetUfficialiListCompleted As GetUfficialiListCompletedEventHandler
        
        ''' <summary>
        ''' Raised after a GetMinistriListAsync call finishes, fails or is cancelled.
        ''' </summary>
        Public Event GetMinistriListCompleted As GetMinistriListCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetDichiaranti1ListAsync calls only. The 2 and 3 variants have their own
        ''' events.
        ''' </summary>
        Public Event GetDichiaranti1ListCompleted As GetDichiaranti1ListCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetDichiaranti2ListAsync calls.
        ''' </summary>
        Public Event GetDichiaranti2ListCompleted As GetDichiaranti2ListCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetDichiaranti3ListAsync calls.
        ''' </summary>
        Public Event GetDichiaranti3ListCompleted As GetDichiaranti3ListCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetLuoghiNascitaListAsync calls.
        ''' </summary>
        Public Event GetLuoghiNascitaListCompleted As GetLuoghiNascitaListCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetLuoghiMatrimonioListAsync calls.
        ''' </summary>
        Public Event GetLuoghiMatrimonioListCompleted As GetLuoghiMatrimonioListCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetLuoghiMorteListAsync calls.
        ''' </summary>
        Public Event GetLuoghiMorteListCompleted As GetLuoghiMorteListCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetCittadinanzeListAsync calls.
        ''' </summary>
        Public Event GetCittadinanzeListCompleted As GetCittadinanzeListCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetAnagraficaListAsync calls. The contextKey that was sent does not come back
        ''' in the results, so a caller that needs it at completion can pass it as userState.
        ''' </summary>
        Public Event GetAnagraficaListCompleted As GetAnagraficaListCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetAnagraficaSeleneListAsync calls.
        ''' </summary>
        Public Event GetAnagraficaSeleneListCompleted As GetAnagraficaSeleneListCompletedEventHandler
        
        ''' <summary>
        ''' Raised for controllaArchiviazioneOlimpoAsync calls, whose result is a Boolean.
        ''' </summary>
        Public Event controllaArchiviazioneOlimpoCompleted As controllaArchiviazioneOlimpoCompletedEventHandler
        
        ''' <summary>
        ''' Raised for LeggiDaOlimpoAsync calls, which carry the header.
        ''' </summary>
        Public Event LeggiDaOlimpoCompleted As LeggiDaOlimpoCompletedEventHandler
        
        ''' <summary>
        ''' Raised for DownloadFileSuAmbienteLavoroTempAsync calls. The decoded file is already held
        ''' in memory by the time a subscriber runs.
        ''' </summary>
        Public Event DownloadFileSuAmbienteLavoroTempCompleted As DownloadFileSuAmbienteLavoroTempCompletedEventHandler
        
        ''' <summary>
        ''' Raised for DownloadFileSuAmbienteLetturaTempAsync calls.
        ''' </summary>
        Public Event DownloadFileSuAmbienteLetturaTempCompleted As DownloadFileSuAmbienteLetturaTempCompletedEventHandler
        
        ''' <summary>
        ''' Raised for UploadFileSuAmbienteProtettoAsync calls.
        ''' </summary>
        Public Event UploadFileSuAmbienteProtettoCompleted As UploadFileSuAmbienteProtettoCompletedEventHandler
        
        ''' <summary>
        ''' Raised for the parameterless ImpostaStatoClientAvviatoAsync.
        ''' </summary>
        Public Event ImpostaStatoClientAvviatoCompleted As ImpostaStatoClientAvviatoCompletedEventHandler
        
        ''' <summary>
        ''' Raised for ImpostaStatoClientAvviato_INIAsync, and never for the parameterless variant.
        ''' </summary>
        Public Event ImpostaStatoClientAvviato_INICompleted As ImpostaStatoClientAvviato_INICompletedEventHandler
        
        ''' <summary>
        ''' Raised for CreaNuovaPaginaAttoAsync calls.
        ''' </summary>
        Public Event CreaNuovaPaginaAttoCompleted As CreaNuovaPaginaAttoCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetDocFileListAsync calls.
        ''' </summary>
        Public Event GetDocFileListCompleted As GetDocFileListCompletedEventHandler
        
        ''' <summary>
        ''' Raised for EliminaPaginaAttoAsync calls.
        ''' </summary>
        Public Event EliminaPaginaAttoCompleted As EliminaPaginaAttoCompletedEventHandler
        
        ''' <summary>
        ''' Raised for ElaborazioneEstrattoNascitaAsync calls.
        ''' </summary>
        Public Event ElaborazioneEstrattoNascitaCompleted As ElaborazioneEstrattoNascitaCompletedEventHandler
        
        ''' <summary>
        ''' Raised for AggiornaSessionAsync calls.
        ''' </summary>
        Public Event AggiornaSessionCompleted As AggiornaSessionCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetStatoEsteroAsync calls.
        ''' </summary>
        Public Event GetStatoEsteroCompleted As GetStatoEsteroCompletedEventHandler
        
        ''' <summary>
        ''' Raised for AggiornaDatePubblicazioneAttoAsync calls.
        ''' </summary>
        Public Event AggiornaDatePubblicazioneAttoCompleted As AggiornaDatePubblicazioneAttoCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetAttiMorteListAsync calls.
        ''' </summary>
        Public Event GetAttiMorteListCompleted As GetAttiMorteListCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetDatiAttoMorteAsync calls.
        ''' </summary>
        Public Event GetDatiAttoMorteCompleted As GetDatiAttoMorteCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetCampiTestoBaseListAsync calls.
        ''' </summary>
        Public Event GetCampiTestoBaseListCompleted As GetCampiTestoBaseListCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetInfoVersioneAsync calls.
        ''' </summary>
        Public Event GetInfoVersioneCompleted As GetInfoVersioneCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetDatiComuneAsync calls.
        ''' </summary>
        Public Event GetDatiComuneCompleted As GetDatiComuneCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GartevexConnectingAsync only. Each numbered variant raises its own event.
        ''' </summary>
        Public Event GartevexConnectingCompleted As GartevexConnectingCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GartevexConnecting_1Async calls.
        ''' </summary>
        Public Event GartevexConnecting_1Completed As GartevexConnecting_1CompletedEventHandler
        
        ''' <summary>
        ''' Raised for GartevexConnecting_2Async calls.
        ''' </summary>
        Public Event GartevexConnecting_2Completed As GartevexConnecting_2CompletedEventHandler
        
        ''' <summary>
        ''' Raised for GartevexConnecting_3Async calls.
        ''' </summary>
        Public Event GartevexConnecting_3Completed As GartevexConnecting_3CompletedEventHandler
        
        ''' <summary>
        ''' Raised for GartevexConnecting_4Async calls.
        ''' </summary>
        Public Event GartevexConnecting_4Completed As GartevexConnecting_4CompletedEventHandler
        
        ''' <summary>
        ''' Sends prefixText and count and returns a string array. No SOAP header is attached.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GetComuniList", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetComuniList(ByVal prefixText As String, ByVal count As Integer) As String()
            ' The name passed to Invoke must equal this method's name, because the base class
            ' finds the SOAP metadata by reflecting on that method. The values are matched to
            ' parameters by position, so the array order must follow the signature order.
            Dim results() As Object = Me.Invoke("GetComuniList", New Object() {prefixText, count})
            ' results(0) holds the deserialized return value. With no ByRef parameters, the array
            ' has no other entries.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Sends the same request as the three-argument overload. Only the state differs, so
        ''' completions started here report UserState as Nothing.
        ''' </summary>
        Public Overloads Sub GetComuniListAsync(ByVal prefixText As String, ByVal count As Integer)
            ' This passes Nothing as userState. Calls that need to be cancelled one at a time must
            ' use the overload that takes a distinct state object.
            Me.GetComuniListAsync(prefixText, count, Nothing)
        End Sub
        
        Public Overloads Sub GetComuniListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            ' The delegate is built only once, so later calls do not allocate a new one.
            If (Me.GetComuniListOperationCompleted Is Nothing) Then
                ' The delegate is bound to this instance, so GetComuniListCompleted is raised on
                ' the same client object that started the call, with Me as sender.
                Me.GetComuniListOperationCompleted = AddressOf Me.OnGetComuniListOperationCompleted
            End If
            ' This returns at once, and the outcome arrives only through GetComuniListCompleted.
            Me.InvokeAsync("GetComuniList", New Object() {prefixText, count}, Me.GetComuniListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetComuniListOperationCompleted(ByVal arg As Object)
            ' GetComuniListCompletedEvent is the backing field VB creates for the event. When it
            ' is Nothing, no arguments object is built, and the outcome, including any error, is
            ' discarded.
            If (Not (Me.GetComuniListCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs typed as Object,
                ' because SendOrPostCallback takes a plain Object. This cast recovers the real
                ' type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed unchanged into the typed
                ' event arguments.
                RaiseEvent GetComuniListCompleted(Me, New GetComuniListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same request as GetComuniList, plus tipoUff sent as an int element after
        ''' count. No header is attached.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GetUfficialiList", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUfficialiList(ByVal prefixText As String, ByVal count As Integer, ByVal tipoUff As Integer) As String()
            ' Invoke blocks until the response is read or Timeout passes. A SOAP fault from the
            ' server comes back as a SoapException and a transport failure as a WebException, and
            ' neither is caught here.
            Dim results() As Object = Me.Invoke("GetUfficialiList", New Object() {prefixText, count, tipoUff})
            ' CType is only a reference cast here, because the serializer already built results(0)
            ' as a String array from the response.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Forwards to the overload below with userState set to Nothing. The request array is
        ''' therefore built in one place only.
        ''' </summary>
        Public Overloads Sub GetUfficialiListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal tipoUff As Integer)
            Me.GetUfficialiListAsync(prefixText, count, tipoUff, Nothing)
        End Sub
        
        Public Overloads Sub GetUfficialiListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal tipoUff As Integer, ByVal userState As Object)
            If (Me.GetUfficialiListOperationCompleted Is Nothing) Then
                Me.GetUfficialiListOperationCompleted = AddressOf Me.OnGetUfficialiListOperationCompleted
            End If
            ' tipoUff travels third, exactly as in the blocking call. This array and the one in
            ' GetUfficialiList must be kept in step whenever the signature changes.
            Me.InvokeAsync("GetUfficialiList", New Object() {prefixText, count, tipoUff}, Me.GetUfficialiListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUfficialiListOperationCompleted(ByVal arg As Object)
            ' In VB, Is binds tighter than Not, so the test reads as Not (event field Is Nothing).
            ' It passes only when at least one handler is attached.
            If (Not (Me.GetUfficialiListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers run one after another. An exception thrown by one of them is not
                ' caught here and stops the ones after it.
                RaiseEvent GetUfficialiListCompleted(Me, New GetUfficialiListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same request shape as GetComuniList: prefixText then count, no header, and
        ''' a string array back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GetMinistriList", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMinistriList(ByVal prefixText As String, ByVal count As Integer) As String()
            ' Sends the same two elements as GetComuniList, but the attribute above gives a
            ' different SOAP action and wrapper element. The server therefore routes the request
            ' to its GetMinistriList operation.
            Dim results() As Object = Me.Invoke("GetMinistriList", New Object() {prefixText, count})
            ' There is no fallback here. If results(0) is Nothing the method returns Nothing, so
            ' callers should test the result before iterating.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetMinistriListAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetMinistriListAsync(prefixText, count, Nothing)
        End Sub
        
        ''' <summary>
        ''' This is the overload the shorter one forwards to, and it is the only place where the
        ''' GetMinistriList delegate is built.
        ''' </summary>
        Public Overloads Sub GetMinistriListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetMinistriListOperationCompleted Is Nothing) Then
                Me.GetMinistriListOperationCompleted = AddressOf Me.OnGetMinistriListOperationCompleted
            End If
            ' Returns at once. The base class completes the exchange in the background and posts
            ' the result back through the context captured here.
            Me.InvokeAsync("GetMinistriList", New Object() {prefixText, count}, Me.GetMinistriListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMinistriListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMinistriListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMinistriListCompleted(Me, New GetMinistriListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same request shape as GetComuniList. The 1, 2 and 3 variants differ only in
        ''' the action name sent to the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GetDichiaranti1List", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDichiaranti1List(ByVal prefixText As String, ByVal count As Integer) As String()
            ' count is forwarded without any range check, so zero or a negative value is sent to
            ' the server as it is.
            Dim results() As Object = Me.Invoke("GetDichiaranti1List", New Object() {prefixText, count})
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Completions from this overload cannot be told apart by UserState. Use the other overload
        ''' when several GetDichiaranti1List calls run at once.
        ''' </summary>
        Public Overloads Sub GetDichiaranti1ListAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetDichiaranti1ListAsync(prefixText, count, Nothing)
        End Sub
        
        Public Overloads Sub GetDichiaranti1ListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetDichiaranti1ListOperationCompleted Is Nothing) Then
                Me.GetDichiaranti1ListOperationCompleted = AddressOf Me.OnGetDichiaranti1ListOperationCompleted
            End If
            ' prefixText and count are boxed into the array in signature order, matching the
            ' blocking call.
            Me.InvokeAsync("GetDichiaranti1List", New Object() {prefixText, count}, Me.GetDichiaranti1ListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDichiaranti1ListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDichiaranti1ListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender is Me, so a handler shared between several clients can tell which one
                ' finished.
                RaiseEvent GetDichiaranti1ListCompleted(Me, New GetDichiaranti1ListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Invoke takes the action from this attribute. If a method is copied between variants and
        ''' this string is left unchanged, the wrong server operation is called.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GetDichiaranti2List", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDichiaranti2List(ByVal prefixText As String, ByVal count As Integer) As String()
            ' A server fault surfaces here as a SoapException, the same as for the other list
            ' calls.
            Dim results() As Object = Me.Invoke("GetDichiaranti2List", New Object() {prefixText, count})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetDichiaranti2ListAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetDichiaranti2ListAsync(prefixText, count, Nothing)
        End Sub
        
        Public Overloads Sub GetDichiaranti2ListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetDichiaranti2ListOperationCompleted Is Nothing) Then
                Me.GetDichiaranti2ListOperationCompleted = AddressOf Me.OnGetDichiaranti2ListOperationCompleted
            End If
            ' Uses its own delegate field and event, so a GetDichiaranti2List completion never
            ' reaches GetDichiaranti1ListCompleted.
            Me.InvokeAsync("GetDichiaranti2List", New Object() {prefixText, count}, Me.GetDichiaranti2ListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDichiaranti2ListOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the finished call is dropped here and its UserState
            ' goes nowhere.
            If (Not (Me.GetDichiaranti2ListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDichiaranti2ListCompleted(Me, New GetDichiaranti2ListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the third numbered variant. The request's wrapper element is named
        ''' GetDichiaranti3List, after this method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GetDichiaranti3List", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDichiaranti3List(ByVal prefixText As String, ByVal count As Integer) As String()
            ' The Invoke name must match this method exactly, including the digit. Otherwise the
            ' base class cannot find the SOAP metadata.
            Dim results() As Object = Me.Invoke("GetDichiaranti3List", New Object() {prefixText, count})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetDichiaranti3ListAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetDichiaranti3ListAsync(prefixText, count, Nothing)
        End Sub
        
        Public Overloads Sub GetDichiaranti3ListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetDichiaranti3ListOperationCompleted Is Nothing) Then
                Me.GetDichiaranti3ListOperationCompleted = AddressOf Me.OnGetDichiaranti3ListOperationCompleted
            End If
            ' Same two values as the blocking call, in the same order, plus the caller's state.
            Me.InvokeAsync("GetDichiaranti3List", New Object() {prefixText, count}, Me.GetDichiaranti3ListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDichiaranti3ListOperationCompleted(ByVal arg As Object)
            ' Reads the event's backing field, which VB creates under the event name with the
            ' suffix Event.
            If (Not (Me.GetDichiaranti3ListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDichiaranti3ListCompleted(Me, New GetDichiaranti3ListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the same two-element request as GetComuniList, under its own action. No header is
        ''' attached, and a String array comes back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GetLuoghiNascitaList", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLuoghiNascitaList(ByVal prefixText As String, ByVal count As Integer) As String()
            ' count is forwarded as given. Any limit on how many places come back is applied by
            ' the server, not here.
            Dim results() As Object = Me.Invoke("GetLuoghiNascitaList", New Object() {prefixText, count})
            ' The array is returned as the serializer produced it. No copy, filter or sort is made
            ' on the client.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetLuoghiNascitaListAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetLuoghiNascitaListAsync(prefixText, count, Nothing)
        End Sub
        
        Public Overloads Sub GetLuoghiNascitaListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetLuoghiNascitaListOperationCompleted Is Nothing) Then
                Me.GetLuoghiNascitaListOperationCompleted = AddressOf Me.OnGetLuoghiNascitaListOperationCompleted
            End If
            ' The shorter overload reaches this line too, with a Nothing state.
            Me.InvokeAsync("GetLuoghiNascitaList", New Object() {prefixText, count}, Me.GetLuoghiNascitaListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLuoghiNascitaListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLuoghiNascitaListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments receive the whole Results array. Element 0 holds the return
                ' value, as in the blocking call.
                RaiseEvent GetLuoghiNascitaListCompleted(Me, New GetLuoghiNascitaListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the same request shape as GetComuniList under the GetLuoghiMatrimonioList action,
        ''' with no header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GetLuoghiMatrimonioList", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLuoghiMatrimonioList(ByVal prefixText As String, ByVal count As Integer) As String()
            ' Blocks the calling thread. On a UI thread the window stops responding until the
            ' reply arrives, and the async overloads avoid that.
            Dim results() As Object = Me.Invoke("GetLuoghiMatrimonioList", New Object() {prefixText, count})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetLuoghiMatrimonioListAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetLuoghiMatrimonioListAsync(prefixText, count, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both async overloads end here, so the delegate is built once whichever of them is called
        ''' first.
        ''' </summary>
        Public Overloads Sub GetLuoghiMatrimonioListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetLuoghiMatrimonioListOperationCompleted Is Nothing) Then
                Me.GetLuoghiMatrimonioListOperationCompleted = AddressOf Me.OnGetLuoghiMatrimonioListOperationCompleted
            End If
            Me.InvokeAsync("GetLuoghiMatrimonioList", New Object() {prefixText, count}, Me.GetLuoghiMatrimonioListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLuoghiMatrimonioListOperationCompleted(ByVal arg As Object)
            ' Does nothing when the event has no subscriber, so nothing is reported for a call
            ' nobody listens to.
            If (Not (Me.GetLuoghiMatrimonioListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLuoghiMatrimonioListCompleted(Me, New GetLuoghiMatrimonioListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the same request shape as GetComuniList under the GetLuoghiMorteList action, with
        ''' no header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GetLuoghiMorteList", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLuoghiMorteList(ByVal prefixText As String, ByVal count As Integer) As String()
            ' prefixText and count keep their signature order, and the serializer names each
            ' element after its parameter.
            Dim results() As Object = Me.Invoke("GetLuoghiMorteList", New Object() {prefixText, count})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetLuoghiMorteListAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetLuoghiMorteListAsync(prefixText, count, Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds the delegate lazily, as every other async overload in this class does.
        ''' </summary>
        Public Overloads Sub GetLuoghiMorteListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetLuoghiMorteListOperationCompleted Is Nothing) Then
                Me.GetLuoghiMorteListOperationCompleted = AddressOf Me.OnGetLuoghiMorteListOperationCompleted
            End If
            Me.InvokeAsync("GetLuoghiMorteList", New Object() {prefixText, count}, Me.GetLuoghiMorteListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLuoghiMorteListOperationCompleted(ByVal arg As Object)
            ' Raises only GetLuoghiMorteListCompleted, even though the birth and marriage place
            ' lists use the same request shape.
            If (Not (Me.GetLuoghiMorteListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLuoghiMorteListCompleted(Me, New GetLuoghiMorteListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same request shape as GetComuniList.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GetCittadinanzeList", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCittadinanzeList(ByVal prefixText As String, ByVal count As Integer) As String()
            ' Same positional rule as the other lists: prefixText first, count second.
            Dim results() As Object = Me.Invoke("GetCittadinanzeList", New Object() {prefixText, count})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetCittadinanzeListAsync(ByVal prefixText As String, ByVal count As Integer)
            Me.GetCittadinanzeListAsync(prefixText, count, Nothing)
        End Sub
        
        ''' <summary>
        ''' The state object passed here comes back unchanged as UserState in
        ''' GetCittadinanzeListCompleted.
        ''' </summary>
        Public Overloads Sub GetCittadinanzeListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetCittadinanzeListOperationCompleted Is Nothing) Then
                Me.GetCittadinanzeListOperationCompleted = AddressOf Me.OnGetCittadinanzeListOperationCompleted
            End If
            ' The request goes out under the GetCittadinanzeList action taken from the method's
            ' attribute.
            Me.InvokeAsync("GetCittadinanzeList", New Object() {prefixText, count}, Me.GetCittadinanzeListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCittadinanzeListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCittadinanzeListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCittadinanzeListCompleted(Me, New GetCittadinanzeListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' contextKey is sent as a third string element after count. No header is attached.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GetAnagraficaList", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAnagraficaList(ByVal prefixText As String, ByVal count As Integer, ByVal contextKey As String) As String()
            ' contextKey is forwarded as given. A Nothing or empty key is not rejected on this
            ' side.
            Dim results() As Object = Me.Invoke("GetAnagraficaList", New Object() {prefixText, count, contextKey})
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Passes contextKey through and adds a Nothing state.
        ''' </summary>
        Public Overloads Sub GetAnagraficaListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal contextKey As String)
            Me.GetAnagraficaListAsync(prefixText, count, contextKey, Nothing)
        End Sub
        
        Public Overloads Sub GetAnagraficaListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal contextKey As String, ByVal userState As Object)
            If (Me.GetAnagraficaListOperationCompleted Is Nothing) Then
                Me.GetAnagraficaListOperationCompleted = AddressOf Me.OnGetAnagraficaListOperationCompleted
            End If
            ' The three values go out in the same order as in the blocking GetAnagraficaList.
            Me.InvokeAsync("GetAnagraficaList", New Object() {prefixText, count, contextKey}, Me.GetAnagraficaListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAnagraficaListOperationCompleted(ByVal arg As Object)
            ' Raises GetAnagraficaListCompleted on the context that was captured when the call
            ' started.
            If (Not (Me.GetAnagraficaListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAnagraficaListCompleted(Me, New GetAnagraficaListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' categ and sesso are sent as two more string elements, in that order, after count. No
        ''' header is attached.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GetAnagraficaSeleneList", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAnagraficaSeleneList(ByVal prefixText As String, ByVal count As Integer, ByVal categ As String, ByVal sesso As String) As String()
            ' categ and sesso are both Strings. Swapping them here compiles and sends each value
            ' under the other's element name.
            Dim results() As Object = Me.Invoke("GetAnagraficaSeleneList", New Object() {prefixText, count, categ, sesso})
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' The four request values pass through unchanged, and only the state is added.
        ''' </summary>
        Public Overloads Sub GetAnagraficaSeleneListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal categ As String, ByVal sesso As String)
            Me.GetAnagraficaSeleneListAsync(prefixText, count, categ, sesso, Nothing)
        End Sub
        
        Public Overloads Sub GetAnagraficaSeleneListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal categ As String, ByVal sesso As String, ByVal userState As Object)
            If (Me.GetAnagraficaSeleneListOperationCompleted Is Nothing) Then
                Me.GetAnagraficaSeleneListOperationCompleted = AddressOf Me.OnGetAnagraficaSeleneListOperationCompleted
            End If
            ' The order prefixText, count, categ, sesso must match the signature of the blocking
            ' call.
            Me.InvokeAsync("GetAnagraficaSeleneList", New Object() {prefixText, count, categ, sesso}, Me.GetAnagraficaSeleneListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAnagraficaSeleneListOperationCompleted(ByVal arg As Object)
            ' Dropped silently when no handler is attached.
            If (Not (Me.GetAnagraficaSeleneListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAnagraficaSeleneListCompleted(Me, New GetAnagraficaSeleneListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' IDRegStampe is a String here, while CreaNuovaPaginaAtto, GetDocFileList and
        ''' EliminaPaginaAtto take pIDRegStampe as Long. Callers must convert between the two. No
        ''' header is attached.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/controllaArchiviazioneOlimpo", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function controllaArchiviazioneOlimpo(ByVal IDRegStampe As String) As Boolean
            ' IDRegStampe is sent as text exactly as given. No numeric conversion or validation
            ' happens here.
            Dim results() As Object = Me.Invoke("controllaArchiviazioneOlimpo", New Object() {IDRegStampe})
            ' CType of Nothing to Boolean gives False in VB. If results(0) were Nothing, this
            ' would return False rather than throw.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub controllaArchiviazioneOlimpoAsync(ByVal IDRegStampe As String)
            Me.controllaArchiviazioneOlimpoAsync(IDRegStampe, Nothing)
        End Sub
        
        ''' <summary>
        ''' Only the state is added compared with the blocking call, and the single string value is
        ''' forwarded unchanged.
        ''' </summary>
        Public Overloads Sub controllaArchiviazioneOlimpoAsync(ByVal IDRegStampe As String, ByVal userState As Object)
            If (Me.controllaArchiviazioneOlimpoOperationCompleted Is Nothing) Then
                Me.controllaArchiviazioneOlimpoOperationCompleted = AddressOf Me.OncontrollaArchiviazioneOlimpoOperationCompleted
            End If
            ' The action string used here is the one on controllaArchiviazioneOlimpo, with its
            ' lower-case first letter.
            Me.InvokeAsync("controllaArchiviazioneOlimpo", New Object() {IDRegStampe}, Me.controllaArchiviazioneOlimpoOperationCompleted, userState)
        End Sub
        
        Private Sub OncontrollaArchiviazioneOlimpoOperationCompleted(ByVal arg As Object)
            ' Raises controllaArchiviazioneOlimpoCompleted only when a handler exists.
            If (Not (Me.controllaArchiviazioneOlimpoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent controllaArchiviazioneOlimpoCompleted(Me, New controllaArchiviazioneOlimpoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This call carries the AuthenticationValue header. IDSessionSesamo is a Long here, while
        ''' most other calls take the session as the String pSessionID. XmlOlimpo travels as base64
        ''' text, which is 4 characters for every 3 bytes, rounded up. For example, 30,000 bytes
        ''' become 40,000 characters in the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/LeggiDaOlimpo", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LeggiDaOlimpo(ByVal IDSessionSesamo As Long, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal XmlOlimpo() As Byte, ByVal GartevexMasterParam As String, ByVal CodEnte As String) As String
            ' This is a positional array: two String values swapped here would still serialize,
            ' but under each other's element names.
            Dim results() As Object = Me.Invoke("LeggiDaOlimpo", New Object() {IDSessionSesamo, XmlOlimpo, GartevexMasterParam, CodEnte})
            ' A plain reference cast of the deserialized String. The text is returned without any
            ' check or parsing on the client.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes the same byte array reference on. No copy of XmlOlimpo is made at this level.
        ''' </summary>
        Public Overloads Sub LeggiDaOlimpoAsync(ByVal IDSessionSesamo As Long, ByVal XmlOlimpo() As Byte, ByVal GartevexMasterParam As String, ByVal CodEnte As String)
            Me.LeggiDaOlimpoAsync(IDSessionSesamo, XmlOlimpo, GartevexMasterParam, CodEnte, Nothing)
        End Sub
        
        Public Overloads Sub LeggiDaOlimpoAsync(ByVal IDSessionSesamo As Long, ByVal XmlOlimpo() As Byte, ByVal GartevexMasterParam As String, ByVal CodEnte As String, ByVal userState As Object)
            If (Me.LeggiDaOlimpoOperationCompleted Is Nothing) Then
                Me.LeggiDaOlimpoOperationCompleted = AddressOf Me.OnLeggiDaOlimpoOperationCompleted
            End If
            ' XmlOlimpo goes into the array by reference, and the async send may serialize it
            ' after this method returns. The caller should leave the bytes unchanged until
            ' LeggiDaOlimpoCompleted fires.
            Me.InvokeAsync("LeggiDaOlimpo", New Object() {IDSessionSesamo, XmlOlimpo, GartevexMasterParam, CodEnte}, Me.LeggiDaOlimpoOperationCompleted, userState)
        End Sub
        
        Private Sub OnLeggiDaOlimpoOperationCompleted(ByVal arg As Object)
            ' The header value that was sent is the one held in AuthenticationValue when the
            ' request was written.
            If (Not (Me.LeggiDaOlimpoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LeggiDaOlimpoCompleted(Me, New LeggiDaOlimpoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The returned bytes are decoded from base64 and held whole in memory. The base class
        ''' timeout applies to the whole exchange, which is 100 seconds unless Timeout is changed.
        ''' Large files may need a longer Timeout.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/DownloadFileSuAmbienteLavoroTemp", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFileSuAmbienteLavoroTemp(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' pIDOlimpoDocFile is the only Long in this array. The order must match the signature,
            ' or values end up under the wrong element names.
            Dim results() As Object = Me.Invoke("DownloadFileSuAmbienteLavoroTemp", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea})
            ' The whole file arrives as one array. For example, a 1,500,000-byte file travels as
            ' 2,000,000 base64 characters before it is decoded here.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Forwards all five request values and adds a Nothing state.
        ''' </summary>
        Public Overloads Sub DownloadFileSuAmbienteLavoroTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.DownloadFileSuAmbienteLavoroTempAsync(pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub DownloadFileSuAmbienteLavoroTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.DownloadFileSuAmbienteLavoroTempOperationCompleted Is Nothing) Then
                Me.DownloadFileSuAmbienteLavoroTempOperationCompleted = AddressOf Me.OnDownloadFileSuAmbienteLavoroTempOperationCompleted
            End If
            ' pIDOlimpoDocFile stays third, as in the blocking call. The header is attached here
            ' as well, because it comes from the method attribute, not from this call path.
            Me.InvokeAsync("DownloadFileSuAmbienteLavoroTemp", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea}, Me.DownloadFileSuAmbienteLavoroTempOperationCompleted, userState)
        End Sub
        
        Private Sub OnDownloadFileSuAmbienteLavoroTempOperationCompleted(ByVal arg As Object)
            ' Subscribers receive the decoded bytes through the Results array, already held whole
            ' in memory.
            If (Not (Me.DownloadFileSuAmbienteLavoroTempCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DownloadFileSuAmbienteLavoroTempCompleted(Me, New DownloadFileSuAmbienteLavoroTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the same as DownloadFileSuAmbienteLavoroTemp, except that no pIDOlimpoDocFile is
        ''' sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/DownloadFileSuAmbienteLetturaTemp", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFileSuAmbienteLetturaTemp(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Four values, with no pIDOlimpoDocFile. The two trailing codes are Strings, so
            ' swapping them compiles and sends each value under the other's element name.
            Dim results() As Object = Me.Invoke("DownloadFileSuAmbienteLetturaTemp", New Object() {pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea})
            ' A reference cast of the decoded byte array. If results(0) is Nothing the method
            ' returns Nothing, so callers should test the result before writing it out.
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub DownloadFileSuAmbienteLetturaTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.DownloadFileSuAmbienteLetturaTempAsync(pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub DownloadFileSuAmbienteLetturaTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.DownloadFileSuAmbienteLetturaTempOperationCompleted Is Nothing) Then
                Me.DownloadFileSuAmbienteLetturaTempOperationCompleted = AddressOf Me.OnDownloadFileSuAmbienteLetturaTempOperationCompleted
            End If
            ' The order must match the blocking call: session, path, then the two codes.
            Me.InvokeAsync("DownloadFileSuAmbienteLetturaTemp", New Object() {pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea}, Me.DownloadFileSuAmbienteLetturaTempOperationCompleted, userState)
        End Sub
        
        Private Sub OnDownloadFileSuAmbienteLetturaTempOperationCompleted(ByVal arg As Object)
            ' Raises DownloadFileSuAmbienteLetturaTempCompleted only when a handler exists.
            If (Not (Me.DownloadFileSuAmbienteLetturaTempCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DownloadFileSuAmbienteLetturaTempCompleted(Me, New DownloadFileSuAmbienteLetturaTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This sends ten values in a fixed order and carries the header. pDimensioneFile and pSHA
        ''' are forwarded as given, and nothing in this method derives them from FileBinario. The
        ''' caller must keep them consistent with the bytes being sent. FileBinario grows by a third
        ''' as base64.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/UploadFileSuAmbienteProtetto", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFileSuAmbienteProtetto(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String) As String
            ' pIDOlimpoDocFile and pIDAus are both Long. Swapping them here compiles and
            ' serializes, but sends each value under the other's element name.
            Dim results() As Object = Me.Invoke("UploadFileSuAmbienteProtetto", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto})
            ' The returned String is passed back without interpretation. Any status it carries has
            ' to be read by the caller.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' FileBinario is forwarded by reference and is not copied here.
        ''' </summary>
        Public Overloads Sub UploadFileSuAmbienteProtettoAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String)
            Me.UploadFileSuAmbienteProtettoAsync(pSessionID, pPathFileServer, pIDOlimpoDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto, Nothing)
        End Sub
        
        Public Overloads Sub UploadFileSuAmbienteProtettoAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String, ByVal userState As Object)
            If (Me.UploadFileSuAmbienteProtettoOperationCompleted Is Nothing) Then
                Me.UploadFileSuAmbienteProtettoOperationCompleted = AddressOf Me.OnUploadFileSuAmbienteProtettoOperationCompleted
            End If
            ' pDimensioneFile is a Double. Every possible array length converts to it exactly,
            ' because a Double holds whole numbers exactly up to 2^53. For example, 1,048,576 is
            ' sent as that same value.
            Me.InvokeAsync("UploadFileSuAmbienteProtetto", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto}, Me.UploadFileSuAmbienteProtettoOperationCompleted, userState)
        End Sub
        
        Private Sub OnUploadFileSuAmbienteProtettoOperationCompleted(ByVal arg As Object)
            ' Raises UploadFileSuAmbienteProtettoCompleted on the captured context once the upload
            ' exchange ends.
            If (Not (Me.UploadFileSuAmbienteProtettoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UploadFileSuAmbienteProtettoCompleted(Me, New UploadFileSuAmbienteProtettoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This sends an empty request with no header and returns a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/ImpostaStatoClientAvviato", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaStatoClientAvviato() As String
            ' New Object(-1) {} is an array with zero elements, because -1 is its upper bound.
            ' This matches a method with no parameters.
            Dim results() As Object = Me.Invoke("ImpostaStatoClientAvviato", New Object(-1) {})
            ' A reference cast of the String returned by the server.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the state. No other value exists to forward.
        ''' </summary>
        Public Overloads Sub ImpostaStatoClientAvviatoAsync()
            Me.ImpostaStatoClientAvviatoAsync(Nothing)
        End Sub
        
        Public Overloads Sub ImpostaStatoClientAvviatoAsync(ByVal userState As Object)
            If (Me.ImpostaStatoClientAvviatoOperationCompleted Is Nothing) Then
                Me.ImpostaStatoClientAvviatoOperationCompleted = AddressOf Me.OnImpostaStatoClientAvviatoOperationCompleted
            End If
            ' The empty array is built fresh on each call, and it must stay empty because the
            ' method has no parameters.
            Me.InvokeAsync("ImpostaStatoClientAvviato", New Object(-1) {}, Me.ImpostaStatoClientAvviatoOperationCompleted, userState)
        End Sub
        
        Private Sub OnImpostaStatoClientAvviatoOperationCompleted(ByVal arg As Object)
            ' Raises ImpostaStatoClientAvviatoCompleted, which is separate from the _INI variant's
            ' event.
            If (Not (Me.ImpostaStatoClientAvviatoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImpostaStatoClientAvviatoCompleted(Me, New ImpostaStatoClientAvviatoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike ImpostaStatoClientAvviato, this variant carries the header and three string
        ''' elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/ImpostaStatoClientAvviato_INI", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaStatoClientAvviato_INI(ByVal pSessionID As String, ByVal pCodEnte As String, ByVal pCodAmbienteInLinea As String) As String
            ' pCodEnte sits between the session and the environment code. The three Strings can be
            ' reordered without any compile error, so the order must be checked by eye.
            Dim results() As Object = Me.Invoke("ImpostaStatoClientAvviato_INI", New Object() {pSessionID, pCodEnte, pCodAmbienteInLinea})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal pSessionID As String, ByVal pCodEnte As String, ByVal pCodAmbienteInLinea As String)
            Me.ImpostaStatoClientAvviato_INIAsync(pSessionID, pCodEnte, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' The full overload, where the delegate for the _INI variant is built on first use.
        ''' </summary>
        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal pSessionID As String, ByVal pCodEnte As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.ImpostaStatoClientAvviato_INIOperationCompleted Is Nothing) Then
                Me.ImpostaStatoClientAvviato_INIOperationCompleted = AddressOf Me.OnImpostaStatoClientAvviato_INIOperationCompleted
            End If
            ' Sends the same three values as the blocking call, in the same order.
            Me.InvokeAsync("ImpostaStatoClientAvviato_INI", New Object() {pSessionID, pCodEnte, pCodAmbienteInLinea}, Me.ImpostaStatoClientAvviato_INIOperationCompleted, userState)
        End Sub
        
        Private Sub OnImpostaStatoClientAvviato_INIOperationCompleted(ByVal arg As Object)
            If (Not (Me.ImpostaStatoClientAvviato_INICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImpostaStatoClientAvviato_INICompleted(Me, New ImpostaStatoClientAvviato_INICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This carries the header. pIDRegStampe is sent as a long element, and the two document
        ''' strings follow in the order shown.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/CreaNuovaPaginaAtto", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreaNuovaPaginaAtto(ByVal pSessionID As String, ByVal pIDRegStampe As Long, ByVal DocumentoPrincipaleAtto As String, ByVal PaginaDaStampareIniziale As String) As String
            ' pIDRegStampe is boxed as a Long into the Object array. An Integer argument widens to
            ' Long at the call, so the element type stays long.
            Dim results() As Object = Me.Invoke("CreaNuovaPaginaAtto", New Object() {pSessionID, pIDRegStampe, DocumentoPrincipaleAtto, PaginaDaStampareIniziale})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the four values unchanged, with a Nothing state.
        ''' </summary>
        Public Overloads Sub CreaNuovaPaginaAttoAsync(ByVal pSessionID As String, ByVal pIDRegStampe As Long, ByVal DocumentoPrincipaleAtto As String, ByVal PaginaDaStampareIniziale As String)
            Me.CreaNuovaPaginaAttoAsync(pSessionID, pIDRegStampe, DocumentoPrincipaleAtto, PaginaDaStampareIniziale, Nothing)
        End Sub
        
        Public Overloads Sub CreaNuovaPaginaAttoAsync(ByVal pSessionID As String, ByVal pIDRegStampe As Long, ByVal DocumentoPrincipaleAtto As String, ByVal PaginaDaStampareIniziale As String, ByVal userState As Object)
            If (Me.CreaNuovaPaginaAttoOperationCompleted Is Nothing) Then
                Me.CreaNuovaPaginaAttoOperationCompleted = AddressOf Me.OnCreaNuovaPaginaAttoOperationCompleted
            End If
            ' Same order as the blocking call: session, id, then the two document strings.
            Me.InvokeAsync("CreaNuovaPaginaAtto", New Object() {pSessionID, pIDRegStampe, DocumentoPrincipaleAtto, PaginaDaStampareIniziale}, Me.CreaNuovaPaginaAttoOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreaNuovaPaginaAttoOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreaNuovaPaginaAttoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreaNuovaPaginaAttoCompleted(Me, New CreaNuovaPaginaAttoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This carries the header and returns a string array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GetDocFileList", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocFileList(ByVal pSessionID As String, ByVal pIDRegStampe As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            ' Four values. pIDRegStampe is a Long here, while the two trailing codes are Strings.
            Dim results() As Object = Me.Invoke("GetDocFileList", New Object() {pSessionID, pIDRegStampe, pCodEnteInLinea, pCodAmbienteInLinea})
            ' A reference cast of the deserialized String array. Nothing comes back as Nothing.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetDocFileListAsync(ByVal pSessionID As String, ByVal pIDRegStampe As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.GetDocFileListAsync(pSessionID, pIDRegStampe, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub GetDocFileListAsync(ByVal pSessionID As String, ByVal pIDRegStampe As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.GetDocFileListOperationCompleted Is Nothing) Then
                Me.GetDocFileListOperationCompleted = AddressOf Me.OnGetDocFileListOperationCompleted
            End If
            ' The state given here is what GetDocFileListCompleted reports as UserState.
            Me.InvokeAsync("GetDocFileList", New Object() {pSessionID, pIDRegStampe, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetDocFileListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDocFileListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDocFileListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDocFileListCompleted(Me, New GetDocFileListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This carries the header. intNumPagine is an Integer, while pIDRegStampe is a Long, and
        ''' they are sent in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/EliminaPaginaAtto", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EliminaPaginaAtto(ByVal pSessionID As String, ByVal strNomePaginaAtto As String, ByVal pIDRegStampe As Long, ByVal intNumPagine As Integer, ByVal PaginaDaStampareIniziale As String) As String
            ' Five values. strNomePaginaAtto is second and the Long id is third, so the two
            ' Strings around them are the ones most easily swapped.
            Dim results() As Object = Me.Invoke("EliminaPaginaAtto", New Object() {pSessionID, strNomePaginaAtto, pIDRegStampe, intNumPagine, PaginaDaStampareIniziale})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes all five values through unchanged, and intNumPagine is forwarded as given.
        ''' </summary>
        Public Overloads Sub EliminaPaginaAttoAsync(ByVal pSessionID As String, ByVal strNomePaginaAtto As String, ByVal pIDRegStampe As Long, ByVal intNumPagine As Integer, ByVal PaginaDaStampareIniziale As String)
            Me.EliminaPaginaAttoAsync(pSessionID, strNomePaginaAtto, pIDRegStampe, intNumPagine, PaginaDaStampareIniziale, Nothing)
        End Sub
        
        Public Overloads Sub EliminaPaginaAttoAsync(ByVal pSessionID As String, ByVal strNomePaginaAtto As String, ByVal pIDRegStampe As Long, ByVal intNumPagine As Integer, ByVal PaginaDaStampareIniziale As String, ByVal userState As Object)
            If (Me.EliminaPaginaAttoOperationCompleted Is Nothing) Then
                Me.EliminaPaginaAttoOperationCompleted = AddressOf Me.OnEliminaPaginaAttoOperationCompleted
            End If
            ' The order must match the blocking call exactly, including the Integer in fourth
            ' place.
            Me.InvokeAsync("EliminaPaginaAtto", New Object() {pSessionID, strNomePaginaAtto, pIDRegStampe, intNumPagine, PaginaDaStampareIniziale}, Me.EliminaPaginaAttoOperationCompleted, userState)
        End Sub
        
        Private Sub OnEliminaPaginaAttoOperationCompleted(ByVal arg As Object)
            If (Not (Me.EliminaPaginaAttoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EliminaPaginaAttoCompleted(Me, New EliminaPaginaAttoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' idLoginSesamo and passwordLogin are sent as body elements in addition to the
        ''' AuthenticationValue header. The header does not replace them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/ElaborazioneEstrattoNascita", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ElaborazioneEstrattoNascita(ByVal idLoginSesamo As Long, ByVal passwordLogin As String, ByVal parametriRicerca As String, ByVal command As String) As String
            ' idLoginSesamo is a Long and goes first. The three Strings after it follow the
            ' signature order.
            Dim results() As Object = Me.Invoke("ElaborazioneEstrattoNascita", New Object() {idLoginSesamo, passwordLogin, parametriRicerca, command})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ElaborazioneEstrattoNascitaAsync(ByVal idLoginSesamo As Long, ByVal passwordLogin As String, ByVal parametriRicerca As String, ByVal command As String)
            Me.ElaborazioneEstrattoNascitaAsync(idLoginSesamo, passwordLogin, parametriRicerca, command, Nothing)
        End Sub
        
        Public Overloads Sub ElaborazioneEstrattoNascitaAsync(ByVal idLoginSesamo As Long, ByVal passwordLogin As String, ByVal parametriRicerca As String, ByVal command As String, ByVal userState As Object)
            If (Me.ElaborazioneEstrattoNascitaOperationCompleted Is Nothing) Then
                Me.ElaborazioneEstrattoNascitaOperationCompleted = AddressOf Me.OnElaborazioneEstrattoNascitaOperationCompleted
            End If
            ' The body values and the header are both sent on the async path as well.
            Me.InvokeAsync("ElaborazioneEstrattoNascita", New Object() {idLoginSesamo, passwordLogin, parametriRicerca, command}, Me.ElaborazioneEstrattoNascitaOperationCompleted, userState)
        End Sub
        
        Private Sub OnElaborazioneEstrattoNascitaOperationCompleted(ByVal arg As Object)
            If (Not (Me.ElaborazioneEstrattoNascitaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ElaborazioneEstrattoNascitaCompleted(Me, New ElaborazioneEstrattoNascitaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This sends no header. Both values are strings, and the function returns a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/AggiornaSession", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AggiornaSession(ByVal nomeSession As String, ByVal valoreSession As String) As Boolean
            ' Both values are Strings, so nomeSession and valoreSession can be swapped without a
            ' compile error.
            Dim results() As Object = Me.Invoke("AggiornaSession", New Object() {nomeSession, valoreSession})
            ' Returns False if results(0) is Nothing, because of how CType converts Nothing to
            ' Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub AggiornaSessionAsync(ByVal nomeSession As String, ByVal valoreSession As String)
            Me.AggiornaSessionAsync(nomeSession, valoreSession, Nothing)
        End Sub
        
        Public Overloads Sub AggiornaSessionAsync(ByVal nomeSession As String, ByVal valoreSession As String, ByVal userState As Object)
            If (Me.AggiornaSessionOperationCompleted Is Nothing) Then
                Me.AggiornaSessionOperationCompleted = AddressOf Me.OnAggiornaSessionOperationCompleted
            End If
            ' No header is attached here either, because the method carries no
            ' SoapHeaderAttribute.
            Me.InvokeAsync("AggiornaSession", New Object() {nomeSession, valoreSession}, Me.AggiornaSessionOperationCompleted, userState)
        End Sub
        
        Private Sub OnAggiornaSessionOperationCompleted(ByVal arg As Object)
            If (Not (Me.AggiornaSessionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AggiornaSessionCompleted(Me, New AggiornaSessionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This sends nomeStato only, with no header, and returns a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GetStatoEstero", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStatoEstero(ByVal nomeStato As String) As String
            ' A single string element. Whatever is passed, Nothing included, is handed to Invoke
            ' without a check.
            Dim results() As Object = Me.Invoke("GetStatoEstero", New Object() {nomeStato})
            ' A reference cast of the returned String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetStatoEsteroAsync(ByVal nomeStato As String)
            Me.GetStatoEsteroAsync(nomeStato, Nothing)
        End Sub
        
        Public Overloads Sub GetStatoEsteroAsync(ByVal nomeStato As String, ByVal userState As Object)
            If (Me.GetStatoEsteroOperationCompleted Is Nothing) Then
                Me.GetStatoEsteroOperationCompleted = AddressOf Me.OnGetStatoEsteroOperationCompleted
            End If
            ' The state comes back unchanged as UserState in GetStatoEsteroCompleted.
            Me.InvokeAsync("GetStatoEstero", New Object() {nomeStato}, Me.GetStatoEsteroOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStatoEsteroOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStatoEsteroCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStatoEsteroCompleted(Me, New GetStatoEsteroCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This carries the header. IDSessionSesamo is a Long here, as in LeggiDaOlimpo.
        ''' pUltimoAtto is sent as an XML boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/AggiornaDatePubblicazioneAtto", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AggiornaDatePubblicazioneAtto(ByVal IDSessionSesamo As Long, ByVal pFileIni As String, ByVal pUltimoAtto As Boolean, ByVal pCodEnte As String, ByVal pCodAmbienteInLinea As String) As String
            ' Five values with the Boolean in third place. The two trailing codes are Strings that
            ' can be swapped without a compile error.
            Dim results() As Object = Me.Invoke("AggiornaDatePubblicazioneAtto", New Object() {IDSessionSesamo, pFileIni, pUltimoAtto, pCodEnte, pCodAmbienteInLinea})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub AggiornaDatePubblicazioneAttoAsync(ByVal IDSessionSesamo As Long, ByVal pFileIni As String, ByVal pUltimoAtto As Boolean, ByVal pCodEnte As String, ByVal pCodAmbienteInLinea As String)
            Me.AggiornaDatePubblicazioneAttoAsync(IDSessionSesamo, pFileIni, pUltimoAtto, pCodEnte, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub AggiornaDatePubblicazioneAttoAsync(ByVal IDSessionSesamo As Long, ByVal pFileIni As String, ByVal pUltimoAtto As Boolean, ByVal pCodEnte As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.AggiornaDatePubblicazioneAttoOperationCompleted Is Nothing) Then
                Me.AggiornaDatePubblicazioneAttoOperationCompleted = AddressOf Me.OnAggiornaDatePubblicazioneAttoOperationCompleted
            End If
            ' Same order as the blocking call, plus the state.
            Me.InvokeAsync("AggiornaDatePubblicazioneAtto", New Object() {IDSessionSesamo, pFileIni, pUltimoAtto, pCodEnte, pCodAmbienteInLinea}, Me.AggiornaDatePubblicazioneAttoOperationCompleted, userState)
        End Sub
        
        Private Sub OnAggiornaDatePubblicazioneAttoOperationCompleted(ByVal arg As Object)
            If (Not (Me.AggiornaDatePubblicazioneAttoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AggiornaDatePubblicazioneAttoCompleted(Me, New AggiornaDatePubblicazioneAttoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This sends ten elements in signature order, plus the header. annoAtto is an Integer and
        ''' numeroAtto is a Long. The result is a single String, not an array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GetAttiMorteList", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAttiMorteList(ByVal idOpeSesamo As Long, ByVal pswSesamo As String, ByVal tipoRicerca As Integer, ByVal annoAtto As Integer, ByVal numeroAtto As Long, ByVal parteAtto As String, ByVal serieAtto As String, ByVal ufficioAtto As String, ByVal cognomeSoggetto As String, ByVal nomeSoggetto As String) As String
            ' tipoRicerca and annoAtto are adjacent Integers. Swapping them here would still
            ' serialize without error.
            Dim results() As Object = Me.Invoke("GetAttiMorteList", New Object() {idOpeSesamo, pswSesamo, tipoRicerca, annoAtto, numeroAtto, parteAtto, serieAtto, ufficioAtto, cognomeSoggetto, nomeSoggetto})
            ' A single String holds the whole list. Any splitting of it into entries is left to
            ' the caller.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all ten values and adds a Nothing state.
        ''' </summary>
        Public Overloads Sub GetAttiMorteListAsync(ByVal idOpeSesamo As Long, ByVal pswSesamo As String, ByVal tipoRicerca As Integer, ByVal annoAtto As Integer, ByVal numeroAtto As Long, ByVal parteAtto As String, ByVal serieAtto As String, ByVal ufficioAtto As String, ByVal cognomeSoggetto As String, ByVal nomeSoggetto As String)
            Me.GetAttiMorteListAsync(idOpeSesamo, pswSesamo, tipoRicerca, annoAtto, numeroAtto, parteAtto, serieAtto, ufficioAtto, cognomeSoggetto, nomeSoggetto, Nothing)
        End Sub
        
        Public Overloads Sub GetAttiMorteListAsync(ByVal idOpeSesamo As Long, ByVal pswSesamo As String, ByVal tipoRicerca As Integer, ByVal annoAtto As Integer, ByVal numeroAtto As Long, ByVal parteAtto As String, ByVal serieAtto As String, ByVal ufficioAtto As String, ByVal cognomeSoggetto As String, ByVal nomeSoggetto As String, ByVal userState As Object)
            If (Me.GetAttiMorteListOperationCompleted Is Nothing) Then
                Me.GetAttiMorteListOperationCompleted = AddressOf Me.OnGetAttiMorteListOperationCompleted
            End If
            ' All ten values must stay in the same order as in the blocking call. A change made to
            ' only one of the two arrays sends mismatched requests.
            Me.InvokeAsync("GetAttiMorteList", New Object() {idOpeSesamo, pswSesamo, tipoRicerca, annoAtto, numeroAtto, parteAtto, serieAtto, ufficioAtto, cognomeSoggetto, nomeSoggetto}, Me.GetAttiMorteListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAttiMorteListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAttiMorteListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAttiMorteListCompleted(Me, New GetAttiMorteListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This carries the header. The credentials are sent as body elements, and idAtto is sent
        ''' as a long element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GetDatiAttoMorte", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDatiAttoMorte(ByVal idOpeSesamo As Long, ByVal pswSesamo As String, ByVal idAtto As Long) As String
            ' idOpeSesamo and idAtto are both Long, so swapping the first and third values
            ' compiles and serializes without error.
            Dim results() As Object = Me.Invoke("GetDatiAttoMorte", New Object() {idOpeSesamo, pswSesamo, idAtto})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDatiAttoMorteAsync(ByVal idOpeSesamo As Long, ByVal pswSesamo As String, ByVal idAtto As Long)
            Me.GetDatiAttoMorteAsync(idOpeSesamo, pswSesamo, idAtto, Nothing)
        End Sub
        
        Public Overloads Sub GetDatiAttoMorteAsync(ByVal idOpeSesamo As Long, ByVal pswSesamo As String, ByVal idAtto As Long, ByVal userState As Object)
            If (Me.GetDatiAttoMorteOperationCompleted Is Nothing) Then
                Me.GetDatiAttoMorteOperationCompleted = AddressOf Me.OnGetDatiAttoMorteOperationCompleted
            End If
            ' The same three values as the blocking call, with the header attached from the method
            ' attribute.
            Me.InvokeAsync("GetDatiAttoMorte", New Object() {idOpeSesamo, pswSesamo, idAtto}, Me.GetDatiAttoMorteOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDatiAttoMorteOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDatiAttoMorteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDatiAttoMorteCompleted(Me, New GetDatiAttoMorteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' pTipoTesto is an Integer here, while UploadFileSuAmbienteProtetto takes a parameter of
        ''' the same name as a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GetCampiTestoBaseList", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCampiTestoBaseList(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As String()
            ' Seven values. pVediTuttiCampi is the only Boolean and goes fifth, after the Long
            ' pIDAtto.
            Dim results() As Object = Me.Invoke("GetCampiTestoBaseList", New Object() {pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnte, pCodAmbiente})
            ' A reference cast of the deserialized String array.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetCampiTestoBaseListAsync(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            Me.GetCampiTestoBaseListAsync(pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        Public Overloads Sub GetCampiTestoBaseListAsync(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            If (Me.GetCampiTestoBaseListOperationCompleted Is Nothing) Then
                Me.GetCampiTestoBaseListOperationCompleted = AddressOf Me.OnGetCampiTestoBaseListOperationCompleted
            End If
            ' The seven values must keep the same order as in the blocking call.
            Me.InvokeAsync("GetCampiTestoBaseList", New Object() {pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnte, pCodAmbiente}, Me.GetCampiTestoBaseListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCampiTestoBaseListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCampiTestoBaseListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCampiTestoBaseListCompleted(Me, New GetCampiTestoBaseListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has no parameters and no header, and it returns a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GetInfoVersione", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInfoVersione() As String
            ' The empty array matches a method with no parameters. No header is sent either.
            Dim results() As Object = Me.Invoke("GetInfoVersione", New Object(-1) {})
            ' The version text is returned as the server sent it.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetInfoVersioneAsync()
            Me.GetInfoVersioneAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds the delegate on first use, the same as the operations that take parameters.
        ''' </summary>
        Public Overloads Sub GetInfoVersioneAsync(ByVal userState As Object)
            If (Me.GetInfoVersioneOperationCompleted Is Nothing) Then
                Me.GetInfoVersioneOperationCompleted = AddressOf Me.OnGetInfoVersioneOperationCompleted
            End If
            ' An empty request plus the caller's state.
            Me.InvokeAsync("GetInfoVersione", New Object(-1) {}, Me.GetInfoVersioneOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInfoVersioneOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInfoVersioneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInfoVersioneCompleted(Me, New GetInfoVersioneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This carries the header and has the same credential pair as GetDatiAttoMorte, followed
        ''' by idComune.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GetDatiComune", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDatiComune(ByVal idOpeSesamo As Long, ByVal pswSesamo As String, ByVal idComune As Long) As String
            ' idComune is a Long and goes third, after the two credential values.
            Dim results() As Object = Me.Invoke("GetDatiComune", New Object() {idOpeSesamo, pswSesamo, idComune})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDatiComuneAsync(ByVal idOpeSesamo As Long, ByVal pswSesamo As String, ByVal idComune As Long)
            Me.GetDatiComuneAsync(idOpeSesamo, pswSesamo, idComune, Nothing)
        End Sub
        
        Public Overloads Sub GetDatiComuneAsync(ByVal idOpeSesamo As Long, ByVal pswSesamo As String, ByVal idComune As Long, ByVal userState As Object)
            If (Me.GetDatiComuneOperationCompleted Is Nothing) Then
                Me.GetDatiComuneOperationCompleted = AddressOf Me.OnGetDatiComuneOperationCompleted
            End If
            ' The same three values and header as the blocking call.
            Me.InvokeAsync("GetDatiComune", New Object() {idOpeSesamo, pswSesamo, idComune}, Me.GetDatiComuneOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDatiComuneOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDatiComuneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDatiComuneCompleted(Me, New GetDatiComuneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The five GartevexConnecting operations send the same request: pConnectingString, then
        ''' FileBinario as base64, plus the header. They differ only in action name and result type:
        ''' String, Boolean, Byte(), DataSet and String(). Calling the wrong one sends the request
        ''' to a different server operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GartevexConnecting", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String
            ' The bytes are base64-encoded when the request is written. For example, 10 bytes
            ' become 16 characters, since 4 groups of 3 bytes are needed and the last group is
            ' padded.
            Dim results() As Object = Me.Invoke("GartevexConnecting", New Object() {pConnectingString, FileBinario})
            ' A reference cast of the returned String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GartevexConnectingAsync(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnectingAsync(pConnectingString, FileBinario, Nothing)
        End Sub
        
        Public Overloads Sub GartevexConnectingAsync(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnectingOperationCompleted Is Nothing) Then
                Me.GartevexConnectingOperationCompleted = AddressOf Me.OnGartevexConnectingOperationCompleted
            End If
            ' FileBinario is passed by reference, and the async send may read it after this method
            ' returns.
            Me.InvokeAsync("GartevexConnecting", New Object() {pConnectingString, FileBinario}, Me.GartevexConnectingOperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnectingOperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnectingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnectingCompleted(Me, New GartevexConnectingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This returns a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GartevexConnecting_1", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_1(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As Boolean
            ' Same two values as GartevexConnecting, but the _1 action sends them to a different
            ' server operation.
            Dim results() As Object = Me.Invoke("GartevexConnecting_1", New Object() {pConnectingString, FileBinario})
            ' Gives False if results(0) is Nothing, because CType converts Nothing to False.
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
        ''' The result is a byte array returned as base64 and decoded whole into memory.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GartevexConnecting_2", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_2(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Both the request file and the result travel as base64, so a large exchange roughly
            ' grows by a third in each direction.
            Dim results() As Object = Me.Invoke("GartevexConnecting_2", New Object() {pConnectingString, FileBinario})
            ' A reference cast of the decoded byte array. Nothing comes back as Nothing.
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GartevexConnecting_2Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_2Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        Public Overloads Sub GartevexConnecting_2Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_2OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_2OperationCompleted = AddressOf Me.OnGartevexConnecting_2OperationCompleted
            End If
            ' Same two values as the blocking call, plus the state.
            Me.InvokeAsync("GartevexConnecting_2", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnecting_2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_2Completed(Me, New GartevexConnecting_2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The result is a DataSet, which travels as XML and is rebuilt on receipt.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GartevexConnecting_3", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_3(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As System.Data.DataSet
            ' Same request as the other GartevexConnecting variants. Only the action and the
            ' result type differ.
            Dim results() As Object = Me.Invoke("GartevexConnecting_3", New Object() {pConnectingString, FileBinario})
            ' A reference cast to the DataSet that the serializer rebuilt from the response XML.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_3Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_3OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_3OperationCompleted = AddressOf Me.OnGartevexConnecting_3OperationCompleted
            End If
            ' The DataSet is rebuilt before GartevexConnecting_3Completed is raised.
            Me.InvokeAsync("GartevexConnecting_3", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_3OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_3OperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnecting_3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_3Completed(Me, New GartevexConnecting_3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This returns a string array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GartevexConnecting_4", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_4(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String()
            ' The last variant, with the same two values and the header.
            Dim results() As Object = Me.Invoke("GartevexConnecting_4", New Object() {pConnectingString, FileBinario})
            ' A reference cast of the deserialized String array.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GartevexConnecting_4Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_4Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        Public Overloads Sub GartevexConnecting_4Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_4OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_4OperationCompleted = AddressOf Me.OnGartevexConnecting_4OperationCompleted
            End If
            ' Same two values as the blocking call, plus the state.
            Me.InvokeAsync("GartevexConnecting_4", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_4OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_4OperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnecting_4CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GartevexConnecting_4Completed with Me as sender.
                RaiseEvent GartevexConnecting_4Completed(Me, New GartevexConnecting_4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This cancels the pending async call that was started with this same userState object.
        ''' The shorter ...Async overloads pass Nothing as userState. A cancelled call still raises
        ''' its Completed event, with Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Only forwards to the base class, so calling through a base-typed reference has the
            ' same effect.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides from the host name text and the port only. It neither resolves names nor looks
        ''' at the scheme, so an https endpoint on localhost at port 44300 also counts as local.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False before a System.Uri is built.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed string.
            ' Such an exception surfaces from the class constructor or from the Url setter, not
            ' from a service call.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port takes the scheme default when the URL names none, for example 80 for http and
            ' 443 for https, so such URLs never count as local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' The comparison ignores case, so LOCALHOST matches. Port 1024 counts as local,
                ' while 1023 does not, and a loopback IP literal never matches because only the
                ' name text is compared.
                Return true
            End If
            ' For example, a named intranet host on port 8080 ends here, and so does localhost on
            ' the default port 80.
            Return false
        End Function
    End Class
    
End Namespace
