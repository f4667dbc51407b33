Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceSaturnPubbl
    
    ''' <summary>
    ''' Client proxy for one SOAP service. Each server operation has a blocking method, two
    ''' asynchronous overloads, a cached callback field, a private completion handler and a public
    ''' Completed event. The operations share the Url, the credential state and the authentication
    ''' header kept by this class. DebuggerStepThrough makes the debugger step over these members
    ''' instead of into them. The binding name set here uses the same namespace string as the action
    ''' and element namespaces on every operation below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Backing store for the SOAP header. Each operation marked with the header attribute reads
        ''' this value when the call is made, so it must be assigned before calling, not after.
        ''' </summary>
        Private authenticationValueField As Authentication
        
        ''' <summary>
        ''' Each completion callback is created on the first asynchronous call of its operation and
        ''' then reused for every later call of that operation. There is one field per operation.
        ''' </summary>
        Private RichiamaPubblicazioneAttiOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set on the first RichiamaDaOlimpoAsync call that passes a user state, directly or
        ''' through the shorter overload. It always points at OnRichiamaDaOlimpoOperationCompleted
        ''' on this instance.
        ''' </summary>
        Private RichiamaDaOlimpoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' AggiornaSommeLiquidate has its own callback even though its parameters match
        ''' RichiamaPubblicazioneAtti, so each operation's completions raise only its own event.
        ''' </summary>
        Private AggiornaSommeLiquidateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' One delegate serves every pending working-area download. Overlapping downloads are told
        ''' apart only by the UserState in the event arguments.
        ''' </summary>
        Private DownloadFileSuAmbienteLavoroTempOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Kept apart from the working-area field, so the two download kinds raise different
        ''' events.
        ''' </summary>
        Private DownloadFileSuAmbienteLetturaTempOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Reused by every asynchronous upload. Several uploads can be pending at once only if each
        ''' is given a distinct userState.
        ''' </summary>
        Private UploadFileSuAmbienteProtettoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Its handler passes the server's String() list to GetDocFileListCompleted without
        ''' touching it.
        ''' </summary>
        Private GetDocFileListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Stays Nothing until TestaDocFileAperto is first called asynchronously, so the handler
        ''' below is never reached before that.
        ''' </summary>
        Private TestaDocFileApertoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Used only by the asynchronous FirmaFile_SalvaInfoDB path. The blocking method never
        ''' reads it.
        ''' </summary>
        Private FirmaFile_SalvaInfoDBOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazy rule: the first InsertNewDocAsync call assigns it, and later calls reuse it.
        ''' </summary>
        Private InsertNewDocOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for the three-argument GetTipoOffice operation.
        ''' </summary>
        Private GetTipoOfficeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for ImpostaStatoClientAvviato_INI, whose second argument is the SaturnPubbl
        ''' entity code.
        ''' </summary>
        Private ImpostaStatoClientAvviato_INIOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for CreaPdf. Its handler forwards the server's String without reading it.
        ''' </summary>
        Private CreaPdfOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetTestiBaseList, whose result is a String array.
        ''' </summary>
        Private GetTestiBaseListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetCampiTestoBaseList, whose result is also a String array.
        ''' </summary>
        Private GetCampiTestoBaseListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This field and the next four serve the five operations that all send pConnectingString
        ''' and FileBinario. They differ only in result type: String, Boolean, Byte(), DataSet and
        ''' String().
        ''' </summary>
        Private GartevexConnectingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves GartevexConnecting_1, whose completed arguments carry a Boolean result.
        ''' </summary>
        Private GartevexConnecting_1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves GartevexConnecting_2, whose result is binary data.
        ''' </summary>
        Private GartevexConnecting_2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves GartevexConnecting_3, the one operation in this class that returns a DataSet.
        ''' </summary>
        Private GartevexConnecting_3OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves GartevexConnecting_4, whose result is a String array.
        ''' </summary>
        Private GartevexConnecting_4OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the choice about default credentials counts as deliberate, whether made by a
        ''' caller or by the constructor for a non-local address. The Url setter switches default
        ''' credentials off automatically only while this is False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        ''' <summary>
        ''' Takes the endpoint from application settings, so pointing the client elsewhere is a
        ''' settings change. A local address (host localhost, port 1024 or above) switches default
        ''' credentials on implicitly. Any other address leaves them as they are and marks that
        ''' state as explicit.
        ''' </summary>
        Sub New()
            ' The base constructor must run first, because the Url assignment below reads and
            ' writes the base Url and UseDefaultCredentials.
            MyBase.New
            ' This assignment goes through the shadowed Url setter below, not the base one.
            Me.Url = My.MySettings.Default.PeldeRel_WebServiceSaturnPubbl_WebService
            ' Url was just assigned, so this tests the configured address. With host localhost and
            ' port 8080 it is local and the first branch runs. The same host on the default port
            ' 80, or any other host, takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed UseDefaultCredentials property, which sets the
                ' explicit flag to True. The next line must come after it to mark the choice as
                ' implicit again. Swapping the two lines would leave the flag True, and the
                ' credentials would then survive a later move to a remote Url.
                Me.UseDefaultCredentials = true
                ' This leaves credentials on with the flag False. In this class that is the only
                ' state in which a later move to a remote Url switches default credentials off on
                ' its own.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' UseDefaultCredentials is not touched for a non-local address. Marking it
                ' explicit means a later Url change never switches it off on its own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Authentication header sent with every operation in this class. The header attribute
        ''' names this property by the string "AuthenticationValue", so renaming the property breaks
        ''' every call.
        ''' </summary>
        Public Property AuthenticationValue() As Authentication
            Get
                ' Returns the stored reference. Authentication must derive from SoapHeader to be
                ' used as a header, so it is a reference type, and field changes made after
                ' assignment show up in later calls.
                Return Me.authenticationValueField
            End Get
            Set
                ' Only the reference is stored. Nothing is checked or sent here. Each call reads
                ' the value when it runs, so one assignment covers every later call on this
                ' instance.
                Me.authenticationValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This property shadows the base Url rather than overriding it. Code that holds this
        ''' object as SoapHttpClientProtocol or another base type calls the base Url directly and
        ''' skips the credential reset below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reading is the same through this type or the base type. Only writing differs,
                ' because only this setter can reset the credentials.
                Return MyBase.Url
            End Get
            Set
                ' The reset needs all three conditions. For example, the old address is localhost
                ' on port 8080, the flag is False and the new host is remote: default credentials
                ' go off. If the new address is localhost on port 9090, or a caller has set
                ' UseDefaultCredentials, nothing changes and only the address is replaced.
                ' IsLocalFileSystemWebService throws on a relative or malformed new value before
                ' the base Url is written.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly, so the explicit flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The old address is read above before this line replaces it, so the comparison is
                ' between the old and the new Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' This shadows the base property too. Setting it through a base-typed reference does not
        ''' mark the choice as explicit, so a later Url change can still reset it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reading never changes the flag. Only assignment marks the choice as explicit.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The flag is set even when the value equals the current one. Assigning False on a
                ' local address therefore still stops any later automatic change.
                MyBase.UseDefaultCredentials = value
                ' From here on the Url setter leaves the caller's choice alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event RichiamaPubblicazioneAttiCompleted As RichiamaPubblicazioneAttiCompletedEventHandler
        
        '''<remarks/>
        Public Event RichiamaDaOlimpoCompleted As RichiamaDaOlimpoCompletedEventHandler
        
        '''<remarks/>
        Public Event AggiornaSommeLiquidateCompleted As AggiornaSommeLiquidateCompletedEventHandler
        
        '''<remarks/>
        Public Event DownloadFileSuAmbienteLavoroTempCompleted As DownloadFileSuAmbienteLavoroTempCompletedEventHandler
        
        '''<remarks/>
        Public Event DownloadFileSuAmbienteLetturaTempCompleted As DownloadFileSuAmbienteLetturaTempCompletedEventHandler
        
        '''<remarks/>
        Public Event UploadFileSuAmbienteProtettoCompleted As UploadFileSuAmbienteProtettoCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDocFileListCompleted As GetDocFileListCompletedEventHandler
        
        '''<remarks/>
        Public Event TestaDocFileApertoCompleted As TestaDocFileApertoCompletedEventHandler
        
        '''<remarks/>
        Public Event FirmaFile_SalvaInfoDBCompleted As FirmaFile_SalvaInfoDBCompletedEventHandler
        
        '''<remarks/>
        Public Event InsertNewDocCompleted As InsertNewDocCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTipoOfficeCompleted As GetTipoOfficeCompletedEventHandler
        
        '''<remarks/>
        Public Event ImpostaStatoClientAvviato_INICompleted As ImpostaStatoClientAvviato_INICompletedEventHandler
        
        '''<remarks/>
        Public Event CreaPdfCompleted As CreaPdfCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTestiBaseListCompleted As GetTestiBaseListCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCampiTestoBaseListCompleted As GetCampiTestoBaseListCompletedEventHandler
        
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
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RichiamaPubblicazioneAtti", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RichiamaPubblicazioneAtti(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreSaturn As Long, ByVal pPasswordSaturn As String, ByVal pFileIni As String, ByVal pComando As String, ByVal pDirEnteSaturnPubbl As String) As String
            ' Invoke finds this method by the name string and takes the action URI and header
            ' binding from its attributes, so the string must match the method name exactly. The
            ' array must list the arguments in the declared parameter order, because they are
            ' serialized by position. A SOAP fault from the server is thrown here as a
            ' SoapException. results(0) holds the return value.
            Dim results() As Object = Me.Invoke("RichiamaPubblicazioneAtti", New Object() {pIDSessioneProcedura, pIDOperatoreSaturn, pPasswordSaturn, pFileIni, pComando, pDirEnteSaturnPubbl})
            ' With wrapped document style and no ByRef parameters, Invoke returns a one-element
            ' array holding only the return value. CType then turns a missing value into Nothing
            ' rather than throwing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RichiamaPubblicazioneAttiAsync(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreSaturn As Long, ByVal pPasswordSaturn As String, ByVal pFileIni As String, ByVal pComando As String, ByVal pDirEnteSaturnPubbl As String)
            ' Same call with Nothing as user state.
            Me.RichiamaPubblicazioneAttiAsync(pIDSessioneProcedura, pIDOperatoreSaturn, pPasswordSaturn, pFileIni, pComando, pDirEnteSaturnPubbl, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RichiamaPubblicazioneAttiAsync(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreSaturn As Long, ByVal pPasswordSaturn As String, ByVal pFileIni As String, ByVal pComando As String, ByVal pDirEnteSaturnPubbl As String, ByVal userState As Object)
            ' The callback delegate is created only on the first call of this operation, and later
            ' calls share it.
            If (Me.RichiamaPubblicazioneAttiOperationCompleted Is Nothing) Then
                ' AddressOf binds the delegate to this instance, so a pending asynchronous call
                ' keeps the proxy reachable until it completes.
                Me.RichiamaPubblicazioneAttiOperationCompleted = AddressOf Me.OnRichiamaPubblicazioneAttiOperationCompleted
            End If
            ' This returns at once. The result, a server fault or a transport error arrives only
            ' through RichiamaPubblicazioneAttiCompleted, in the event arguments, and never as an
            ' exception from this call.
            Me.InvokeAsync("RichiamaPubblicazioneAtti", New Object() {pIDSessioneProcedura, pIDOperatoreSaturn, pPasswordSaturn, pFileIni, pComando, pDirEnteSaturnPubbl}, Me.RichiamaPubblicazioneAttiOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the call started by InvokeAsync completes. Completion is posted through the
        ''' AsyncOperation that InvokeAsync created, so a call started on a Windows Forms UI thread
        ''' raises its event on that thread.
        ''' </summary>
        Private Sub OnRichiamaPubblicazioneAttiOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the result is dropped. Nothing is stored and no error
            ' surfaces anywhere.
            If (Not (Me.RichiamaPubblicazioneAttiCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands callbacks an InvokeCompletedEventArgs. Any other argument type
                ' would make this cast throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged, so handlers
                ' must check Error and Cancelled themselves.
                RaiseEvent RichiamaPubblicazioneAttiCompleted(Me, New RichiamaPubblicazioneAttiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RichiamaDaOlimpo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RichiamaDaOlimpo(ByVal pIDSessioneSaturnPubbl As Long, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pFileXML() As Byte, ByVal pCodEnteSaturnPubbl As String, ByVal pCodAmbienteInLinea As String) As String
            ' pFileXML travels as base64 text, about four characters for every three bytes. For
            ' example, 300,000 bytes become 400,000 characters in the request body.
            Dim results() As Object = Me.Invoke("RichiamaDaOlimpo", New Object() {pIDSessioneSaturnPubbl, pFileXML, pCodEnteSaturnPubbl, pCodAmbienteInLinea})
            ' The String is returned exactly as the server wrote it. No parsing or checking
            ' happens on this side.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RichiamaDaOlimpoAsync(ByVal pIDSessioneSaturnPubbl As Long, ByVal pFileXML() As Byte, ByVal pCodEnteSaturnPubbl As String, ByVal pCodAmbienteInLinea As String)
            ' With Nothing as user state, two pending RichiamaDaOlimpo calls would share the same
            ' state. The base class refuses to start a call whose user state is already in use by
            ' a pending call.
            Me.RichiamaDaOlimpoAsync(pIDSessioneSaturnPubbl, pFileXML, pCodEnteSaturnPubbl, pCodAmbienteInLinea, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RichiamaDaOlimpoAsync(ByVal pIDSessioneSaturnPubbl As Long, ByVal pFileXML() As Byte, ByVal pCodEnteSaturnPubbl As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' Checked on each call, but true only the first time for this instance.
            If (Me.RichiamaDaOlimpoOperationCompleted Is Nothing) Then
                ' Any later RichiamaDaOlimpoAsync call reuses this same delegate.
                Me.RichiamaDaOlimpoOperationCompleted = AddressOf Me.OnRichiamaDaOlimpoOperationCompleted
            End If
            ' The argument order must match the synchronous call above, because the same metadata
            ' drives both.
            Me.InvokeAsync("RichiamaDaOlimpo", New Object() {pIDSessioneSaturnPubbl, pFileXML, pCodEnteSaturnPubbl, pCodAmbienteInLinea}, Me.RichiamaDaOlimpoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per completed RichiamaDaOlimpoAsync call, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnRichiamaDaOlimpoOperationCompleted(ByVal arg As Object)
            ' The same rule applies here: without a subscriber the outcome, including any error,
            ' is lost.
            If (Not (Me.RichiamaDaOlimpoCompletedEvent) Is Nothing) Then
                ' arg is the object InvokeAsync built for this call. Its Results array is empty or
                ' unset when Error is set.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives this proxy as sender, so one handler attached to several
                ' proxies can tell them apart.
                RaiseEvent RichiamaDaOlimpoCompleted(Me, New RichiamaDaOlimpoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AggiornaSommeLiquidate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AggiornaSommeLiquidate(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreSaturn As Long, ByVal pPasswordSaturn As String, ByVal pFileIni As String, ByVal pComando As String, ByVal pDirEnteSaturnPubbl As String) As String
            ' This has the same parameter list as RichiamaPubblicazioneAtti but a different
            ' action. The name string selects which one the server runs.
            Dim results() As Object = Me.Invoke("AggiornaSommeLiquidate", New Object() {pIDSessioneProcedura, pIDOperatoreSaturn, pPasswordSaturn, pFileIni, pComando, pDirEnteSaturnPubbl})
            ' Converted the same way as the other String results: a missing value becomes Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AggiornaSommeLiquidateAsync(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreSaturn As Long, ByVal pPasswordSaturn As String, ByVal pFileIni As String, ByVal pComando As String, ByVal pDirEnteSaturnPubbl As String)
            ' The shorter overload only adds Nothing for userState. A CancelAsync(Nothing) call
            ' therefore targets a call started this way.
            Me.AggiornaSommeLiquidateAsync(pIDSessioneProcedura, pIDOperatoreSaturn, pPasswordSaturn, pFileIni, pComando, pDirEnteSaturnPubbl, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AggiornaSommeLiquidateAsync(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreSaturn As Long, ByVal pPasswordSaturn As String, ByVal pFileIni As String, ByVal pComando As String, ByVal pDirEnteSaturnPubbl As String, ByVal userState As Object)
            ' The delegate is created lazily, the same as for the other operations.
            If (Me.AggiornaSommeLiquidateOperationCompleted Is Nothing) Then
                ' Bound to OnAggiornaSommeLiquidateOperationCompleted, which raises
                ' AggiornaSommeLiquidateCompleted and no other event.
                Me.AggiornaSommeLiquidateOperationCompleted = AddressOf Me.OnAggiornaSommeLiquidateOperationCompleted
            End If
            ' Uses the same six values in the same order as the blocking AggiornaSommeLiquidate.
            ' The name string picks the method whose attributes give the action.
            Me.InvokeAsync("AggiornaSommeLiquidate", New Object() {pIDSessioneProcedura, pIDOperatoreSaturn, pPasswordSaturn, pFileIni, pComando, pDirEnteSaturnPubbl}, Me.AggiornaSommeLiquidateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called through the cached delegate after an AggiornaSommeLiquidateAsync call finishes.
        ''' </summary>
        Private Sub OnAggiornaSommeLiquidateOperationCompleted(ByVal arg As Object)
            ' AggiornaSommeLiquidateCompletedEvent is the hidden delegate field that Visual Basic
            ' creates for the event declared above. Testing it first skips building event
            ' arguments when no handler is attached.
            If (Not (Me.AggiornaSommeLiquidateCompletedEvent) Is Nothing) Then
                ' Error, Cancelled and UserState are read from this object in the next line.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A new arguments object is built for each completion, so handlers never share one
                ' between calls.
                RaiseEvent AggiornaSommeLiquidateCompleted(Me, New AggiornaSommeLiquidateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DownloadFileSuAmbienteLavoroTemp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFileSuAmbienteLavoroTemp(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' The whole file comes back in one response, decoded from base64 into a single Byte()
            ' held in memory. If the response carries no value, CType returns Nothing instead of
            ' throwing.
            Dim results() As Object = Me.Invoke("DownloadFileSuAmbienteLavoroTemp", New Object() {pSessionID, pPathFileServer, pIDDocFile, pCodEnteInLinea, pCodAmbienteInLinea})
            ' A blocking call waits up to the Timeout inherited from the base class, 100,000 ms
            ' unless changed, and then throws. Large files need that value raised before calling.
            Return CType(results(0),Byte())
        End Function
        
        '''<remarks/>
        Public Overloads Sub DownloadFileSuAmbienteLavoroTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' The shorter overload delegates with Nothing as user state, like the other shorter
            ' overloads here.
            Me.DownloadFileSuAmbienteLavoroTempAsync(pSessionID, pPathFileServer, pIDDocFile, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DownloadFileSuAmbienteLavoroTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' The first working-area download started asynchronously creates the callback.
            If (Me.DownloadFileSuAmbienteLavoroTempOperationCompleted Is Nothing) Then
                ' Later downloads reuse this delegate, so each of them raises
                ' DownloadFileSuAmbienteLavoroTempCompleted.
                Me.DownloadFileSuAmbienteLavoroTempOperationCompleted = AddressOf Me.OnDownloadFileSuAmbienteLavoroTempOperationCompleted
            End If
            ' pIDDocFile is a Long and is serialized as an XML long. Changing its type changes the
            ' message the server expects.
            Me.InvokeAsync("DownloadFileSuAmbienteLavoroTemp", New Object() {pSessionID, pPathFileServer, pIDDocFile, pCodEnteInLinea, pCodAmbienteInLinea}, Me.DownloadFileSuAmbienteLavoroTempOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for working-area downloads. The Byte() result is passed on only
        ''' inside the event arguments.
        ''' </summary>
        Private Sub OnDownloadFileSuAmbienteLavoroTempOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the downloaded bytes are discarded when this method returns.
            If (Not (Me.DownloadFileSuAmbienteLavoroTempCompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync having supplied its standard completion
                ' arguments.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results passes through unchanged, so the byte array in the event is the one the
                ' deserializer produced.
                RaiseEvent DownloadFileSuAmbienteLavoroTempCompleted(Me, New DownloadFileSuAmbienteLavoroTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DownloadFileSuAmbienteLetturaTemp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFileSuAmbienteLetturaTemp(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Unlike the working-area download, this one takes no document file id, only the
            ' server path.
            Dim results() As Object = Me.Invoke("DownloadFileSuAmbienteLetturaTemp", New Object() {pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea})
            ' As with the working-area download, the whole file is returned as one array, or
            ' Nothing if the response has no value.
            Return CType(results(0),Byte())
        End Function
        
        '''<remarks/>
        Public Overloads Sub DownloadFileSuAmbienteLetturaTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' Adds a Nothing user state and delegates to the full overload.
            Me.DownloadFileSuAmbienteLetturaTempAsync(pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DownloadFileSuAmbienteLetturaTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' Lazy creation of the read-area callback.
            If (Me.DownloadFileSuAmbienteLetturaTempOperationCompleted Is Nothing) Then
                ' Bound to the read-area handler, not the working-area one, so the two download
                ' events never mix.
                Me.DownloadFileSuAmbienteLetturaTempOperationCompleted = AddressOf Me.OnDownloadFileSuAmbienteLetturaTempOperationCompleted
            End If
            ' Four values in the order session, server path, entity code, environment code,
            ' matching the blocking method.
            Me.InvokeAsync("DownloadFileSuAmbienteLetturaTemp", New Object() {pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea}, Me.DownloadFileSuAmbienteLetturaTempOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises DownloadFileSuAmbienteLetturaTempCompleted for each finished read-area download.
        ''' </summary>
        Private Sub OnDownloadFileSuAmbienteLetturaTempOperationCompleted(ByVal arg As Object)
            ' The event's hidden backing field is Nothing until some code attaches a handler.
            If (Not (Me.DownloadFileSuAmbienteLetturaTempCompletedEvent) Is Nothing) Then
                ' Cast to the standard completion arguments that InvokeAsync passes.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are copied as they are, so a failed download reaches the
                ' handler with no usable result.
                RaiseEvent DownloadFileSuAmbienteLetturaTempCompleted(Me, New DownloadFileSuAmbienteLetturaTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadFileSuAmbienteProtetto", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFileSuAmbienteProtetto(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String) As String
            ' Ten arguments in a fixed order. FileBinario goes as base64, so a 3,000,000-byte file
            ' becomes about 4,000,000 characters in the request. pDimensioneFile and pSHA are sent
            ' exactly as given, and nothing here derives them from FileBinario.
            Dim results() As Object = Me.Invoke("UploadFileSuAmbienteProtetto", New Object() {pSessionID, pPathFileServer, pIDDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto})
            ' The server answers with a String. This side does not check that the upload matched
            ' the given size or hash.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UploadFileSuAmbienteProtettoAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String)
            ' The eleventh argument, Nothing, is the user state. The other ten are passed on
            ' unchanged.
            Me.UploadFileSuAmbienteProtettoAsync(pSessionID, pPathFileServer, pIDDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UploadFileSuAmbienteProtettoAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String, ByVal userState As Object)
            ' Created on the first asynchronous upload only.
            If (Me.UploadFileSuAmbienteProtettoOperationCompleted Is Nothing) Then
                ' All later asynchronous uploads share this delegate and raise
                ' UploadFileSuAmbienteProtettoCompleted.
                Me.UploadFileSuAmbienteProtettoOperationCompleted = AddressOf Me.OnUploadFileSuAmbienteProtettoOperationCompleted
            End If
            ' The asynchronous upload serializes the same ten values. The array is built from the
            ' arguments at call time, so changing FileBinario afterwards is not guarded against
            ' here.
            Me.InvokeAsync("UploadFileSuAmbienteProtetto", New Object() {pSessionID, pPathFileServer, pIDDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto}, Me.UploadFileSuAmbienteProtettoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for uploads. The server's String is passed on only through the event.
        ''' </summary>
        Private Sub OnUploadFileSuAmbienteProtettoOperationCompleted(ByVal arg As Object)
            ' With no subscriber, a failed asynchronous upload goes unreported.
            If (Not (Me.UploadFileSuAmbienteProtettoCompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync's standard completion arguments.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is copied through, so a handler can match this completion to the
                ' upload that began it.
                RaiseEvent UploadFileSuAmbienteProtettoCompleted(Me, New UploadFileSuAmbienteProtettoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDocFileList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocFileList(ByVal pSessionID As String, ByVal pIDPubblicazione As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            ' The four values are sent in the order session, publication id, entity code,
            ' environment code.
            Dim results() As Object = Me.Invoke("GetDocFileList", New Object() {pSessionID, pIDPubblicazione, pCodEnteInLinea, pCodAmbienteInLinea})
            ' If the response has no array, CType of Nothing gives Nothing. Callers must handle
            ' Nothing as well as an empty array.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDocFileListAsync(ByVal pSessionID As String, ByVal pIDPubblicazione As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' Forwards with Nothing as user state.
            Me.GetDocFileListAsync(pSessionID, pIDPubblicazione, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDocFileListAsync(ByVal pSessionID As String, ByVal pIDPubblicazione As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' Lazy creation of the list callback.
            If (Me.GetDocFileListOperationCompleted Is Nothing) Then
                ' The same delegate is used for every later asynchronous list request.
                Me.GetDocFileListOperationCompleted = AddressOf Me.OnGetDocFileListOperationCompleted
            End If
            ' The list arrives only in the GetDocFileListCompleted event arguments.
            Me.InvokeAsync("GetDocFileList", New Object() {pSessionID, pIDPubblicazione, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetDocFileListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetDocFileListCompleted when an asynchronous list request ends.
        ''' </summary>
        Private Sub OnGetDocFileListOperationCompleted(ByVal arg As Object)
            ' Checking the hidden event field avoids building arguments when nobody is listening.
            If (Not (Me.GetDocFileListCompletedEvent) Is Nothing) Then
                ' Results in this object holds the String() when there is no error.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The list goes to handlers as it came back, and may be Nothing.
                RaiseEvent GetDocFileListCompleted(Me, New GetDocFileListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TestaDocFileAperto", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TestaDocFileAperto(ByVal pSessionID As String, ByVal pIDDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String
            ' The answer comes back as a String. Its meaning is defined by the server.
            Dim results() As Object = Me.Invoke("TestaDocFileAperto", New Object() {pSessionID, pIDDocFile, pCodEnteInLinea, pCodAmbienteInLinea})
            ' A missing response value becomes Nothing, not an empty String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TestaDocFileApertoAsync(ByVal pSessionID As String, ByVal pIDDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' Forwards with Nothing as user state, like the other shorter overloads.
            Me.TestaDocFileApertoAsync(pSessionID, pIDDocFile, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TestaDocFileApertoAsync(ByVal pSessionID As String, ByVal pIDDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' Lazy creation, done once per instance.
            If (Me.TestaDocFileApertoOperationCompleted Is Nothing) Then
                ' Bound to OnTestaDocFileApertoOperationCompleted on this instance.
                Me.TestaDocFileApertoOperationCompleted = AddressOf Me.OnTestaDocFileApertoOperationCompleted
            End If
            ' Four values in the same order as the blocking TestaDocFileAperto.
            Me.InvokeAsync("TestaDocFileAperto", New Object() {pSessionID, pIDDocFile, pCodEnteInLinea, pCodAmbienteInLinea}, Me.TestaDocFileApertoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises TestaDocFileApertoCompleted for each finished asynchronous check.
        ''' </summary>
        Private Sub OnTestaDocFileApertoOperationCompleted(ByVal arg As Object)
            ' Nothing is raised and nothing is stored if no handler is attached.
            If (Not (Me.TestaDocFileApertoCompletedEvent) Is Nothing) Then
                ' Standard cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The server's String reaches the handler through the event arguments, with Error
                ' and Cancelled alongside it.
                RaiseEvent TestaDocFileApertoCompleted(Me, New TestaDocFileApertoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FirmaFile_SalvaInfoDB", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FirmaFile_SalvaInfoDB(ByVal pIDSessionLogin As String, ByVal pIDDocumento As Long, ByVal pIDDocFile As Long, ByVal pTipoTesto As String, ByVal pNomeFileFirmato As String, ByVal pFirmatari As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String
            ' pIDSessionLogin comes first here, where most other operations start with pSessionID.
            ' The position matters, the name does not.
            Dim results() As Object = Me.Invoke("FirmaFile_SalvaInfoDB", New Object() {pIDSessionLogin, pIDDocumento, pIDDocFile, pTipoTesto, pNomeFileFirmato, pFirmatari, pCodEnteInLinea, pCodAmbienteInLinea})
            ' The value returned is the server's String, converted the same way as the other
            ' String results.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FirmaFile_SalvaInfoDBAsync(ByVal pIDSessionLogin As String, ByVal pIDDocumento As Long, ByVal pIDDocFile As Long, ByVal pTipoTesto As String, ByVal pNomeFileFirmato As String, ByVal pFirmatari As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' Adds the Nothing user state and delegates. The eight other values are passed on in
            ' order.
            Me.FirmaFile_SalvaInfoDBAsync(pIDSessionLogin, pIDDocumento, pIDDocFile, pTipoTesto, pNomeFileFirmato, pFirmatari, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FirmaFile_SalvaInfoDBAsync(ByVal pIDSessionLogin As String, ByVal pIDDocumento As Long, ByVal pIDDocFile As Long, ByVal pTipoTesto As String, ByVal pNomeFileFirmato As String, ByVal pFirmatari As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' The first asynchronous call creates the delegate.
            If (Me.FirmaFile_SalvaInfoDBOperationCompleted Is Nothing) Then
                ' Bound to OnFirmaFile_SalvaInfoDBOperationCompleted.
                Me.FirmaFile_SalvaInfoDBOperationCompleted = AddressOf Me.OnFirmaFile_SalvaInfoDBOperationCompleted
            End If
            ' Eight values, with pIDDocumento and pIDDocFile second and third. Both are Long, so
            ' swapping them still compiles.
            Me.InvokeAsync("FirmaFile_SalvaInfoDB", New Object() {pIDSessionLogin, pIDDocumento, pIDDocFile, pTipoTesto, pNomeFileFirmato, pFirmatari, pCodEnteInLinea, pCodAmbienteInLinea}, Me.FirmaFile_SalvaInfoDBOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises FirmaFile_SalvaInfoDBCompleted once per finished asynchronous call.
        ''' </summary>
        Private Sub OnFirmaFile_SalvaInfoDBOperationCompleted(ByVal arg As Object)
            ' Skipped entirely when no handler is attached.
            If (Not (Me.FirmaFile_SalvaInfoDBCompletedEvent) Is Nothing) Then
                ' Standard cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is copied through, so a server fault surfaces only inside the handler.
                RaiseEvent FirmaFile_SalvaInfoDBCompleted(Me, New FirmaFile_SalvaInfoDBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/InsertNewDoc", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InsertNewDoc(ByVal pSessionID As String, ByVal pIDAtto As Long, ByVal pNomeFileOriginale As String, ByVal pTipoTesto As String, ByVal pIDRif As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus1 As Long, ByVal pIDAus2 As Long) As String
            ' Nine arguments, with pIDAus1 and pIDAus2 last. Swapping any two Long values would
            ' still compile but would send them to the wrong fields.
            Dim results() As Object = Me.Invoke("InsertNewDoc", New Object() {pSessionID, pIDAtto, pNomeFileOriginale, pTipoTesto, pIDRif, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus1, pIDAus2})
            ' A missing response value becomes Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub InsertNewDocAsync(ByVal pSessionID As String, ByVal pIDAtto As Long, ByVal pNomeFileOriginale As String, ByVal pTipoTesto As String, ByVal pIDRif As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus1 As Long, ByVal pIDAus2 As Long)
            ' Forwards the nine values with Nothing as user state.
            Me.InsertNewDocAsync(pSessionID, pIDAtto, pNomeFileOriginale, pTipoTesto, pIDRif, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus1, pIDAus2, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InsertNewDocAsync(ByVal pSessionID As String, ByVal pIDAtto As Long, ByVal pNomeFileOriginale As String, ByVal pTipoTesto As String, ByVal pIDRif As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus1 As Long, ByVal pIDAus2 As Long, ByVal userState As Object)
            ' Lazy creation of the InsertNewDoc callback.
            If (Me.InsertNewDocOperationCompleted Is Nothing) Then
                ' Bound to this instance's handler and reused afterwards.
                Me.InsertNewDocOperationCompleted = AddressOf Me.OnInsertNewDocOperationCompleted
            End If
            ' Same nine values in the same order as the blocking InsertNewDoc, including the two
            ' trailing Long values.
            Me.InvokeAsync("InsertNewDoc", New Object() {pSessionID, pIDAtto, pNomeFileOriginale, pTipoTesto, pIDRif, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus1, pIDAus2}, Me.InsertNewDocOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises InsertNewDocCompleted for each finished asynchronous insert.
        ''' </summary>
        Private Sub OnInsertNewDocOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the result of the insert is dropped.
            If (Not (Me.InsertNewDocCompletedEvent) Is Nothing) Then
                ' Standard cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is copied through so that overlapping inserts can be told apart.
                RaiseEvent InsertNewDocCompleted(Me, New InsertNewDocCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetTipoOffice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTipoOffice(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String
            ' Takes only the session and the two codes.
            Dim results() As Object = Me.Invoke("GetTipoOffice", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea})
            ' A missing response value becomes Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTipoOfficeAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' Forwards with Nothing as user state.
            Me.GetTipoOfficeAsync(pSessionID, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTipoOfficeAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' Lazy creation of the GetTipoOffice callback.
            If (Me.GetTipoOfficeOperationCompleted Is Nothing) Then
                ' Reused by every later GetTipoOfficeAsync call.
                Me.GetTipoOfficeOperationCompleted = AddressOf Me.OnGetTipoOfficeOperationCompleted
            End If
            ' Three values in the order session, entity code, environment code.
            Me.InvokeAsync("GetTipoOffice", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetTipoOfficeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetTipoOfficeCompleted when the call ends.
        ''' </summary>
        Private Sub OnGetTipoOfficeOperationCompleted(ByVal arg As Object)
            ' Tests the event's hidden backing field before doing any work.
            If (Not (Me.GetTipoOfficeCompletedEvent) Is Nothing) Then
                ' Standard cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String result is passed on as the server sent it.
                RaiseEvent GetTipoOfficeCompleted(Me, New GetTipoOfficeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ImpostaStatoClientAvviato_INI", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaStatoClientAvviato_INI(ByVal pSessionID As String, ByVal pCodEnteSaturnPubbl As String, ByVal pCodAmbienteInLinea As String) As String
            ' This operation takes pCodEnteSaturnPubbl where most others take pCodEnteInLinea.
            Dim results() As Object = Me.Invoke("ImpostaStatoClientAvviato_INI", New Object() {pSessionID, pCodEnteSaturnPubbl, pCodAmbienteInLinea})
            ' A missing response value becomes Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal pSessionID As String, ByVal pCodEnteSaturnPubbl As String, ByVal pCodAmbienteInLinea As String)
            ' Forwards with Nothing as user state.
            Me.ImpostaStatoClientAvviato_INIAsync(pSessionID, pCodEnteSaturnPubbl, pCodAmbienteInLinea, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal pSessionID As String, ByVal pCodEnteSaturnPubbl As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' Created only on the first asynchronous call.
            If (Me.ImpostaStatoClientAvviato_INIOperationCompleted Is Nothing) Then
                ' Bound to OnImpostaStatoClientAvviato_INIOperationCompleted.
                Me.ImpostaStatoClientAvviato_INIOperationCompleted = AddressOf Me.OnImpostaStatoClientAvviato_INIOperationCompleted
            End If
            ' Three values in the same order as the blocking method, with the SaturnPubbl entity
            ' code second.
            Me.InvokeAsync("ImpostaStatoClientAvviato_INI", New Object() {pSessionID, pCodEnteSaturnPubbl, pCodAmbienteInLinea}, Me.ImpostaStatoClientAvviato_INIOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ImpostaStatoClientAvviato_INICompleted for each finished asynchronous call.
        ''' </summary>
        Private Sub OnImpostaStatoClientAvviato_INIOperationCompleted(ByVal arg As Object)
            ' Nothing happens here if no handler is attached.
            If (Not (Me.ImpostaStatoClientAvviato_INICompletedEvent) Is Nothing) Then
                ' Standard cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are copied through as they are.
                RaiseEvent ImpostaStatoClientAvviato_INICompleted(Me, New ImpostaStatoClientAvviato_INICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CreaPdf", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreaPdf(ByVal pSessionID As String, ByVal pIDPubblicazione As Long, ByVal pIDPubblFile As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pTipoTesto As String) As String
            ' This operation takes pCodEnte and pCodAmbiente rather than the "InLinea" variants.
            ' The values are sent in this order: session, two ids, the two codes, then pTipoTesto.
            Dim results() As Object = Me.Invoke("CreaPdf", New Object() {pSessionID, pIDPubblicazione, pIDPubblFile, pCodEnte, pCodAmbiente, pTipoTesto})
            ' A missing response value becomes Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreaPdfAsync(ByVal pSessionID As String, ByVal pIDPubblicazione As Long, ByVal pIDPubblFile As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pTipoTesto As String)
            ' Forwards the six values with Nothing as user state.
            Me.CreaPdfAsync(pSessionID, pIDPubblicazione, pIDPubblFile, pCodEnte, pCodAmbiente, pTipoTesto, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreaPdfAsync(ByVal pSessionID As String, ByVal pIDPubblicazione As Long, ByVal pIDPubblFile As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pTipoTesto As String, ByVal userState As Object)
            ' Lazy creation of the CreaPdf callback.
            If (Me.CreaPdfOperationCompleted Is Nothing) Then
                ' Reused by every later CreaPdfAsync call on this instance.
                Me.CreaPdfOperationCompleted = AddressOf Me.OnCreaPdfOperationCompleted
            End If
            ' Six values, with pIDPubblicazione before pIDPubblFile. Both are Long, so only their
            ' position tells them apart.
            Me.InvokeAsync("CreaPdf", New Object() {pSessionID, pIDPubblicazione, pIDPubblFile, pCodEnte, pCodAmbiente, pTipoTesto}, Me.CreaPdfOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CreaPdfCompleted when an asynchronous CreaPdf ends.
        ''' </summary>
        Private Sub OnCreaPdfOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the outcome is dropped.
            If (Not (Me.CreaPdfCompletedEvent) Is Nothing) Then
                ' Standard cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The server's String reaches handlers through the event arguments.
                RaiseEvent CreaPdfCompleted(Me, New CreaPdfCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetTestiBaseList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTestiBaseList(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            ' Three values in the order session, entity code, environment code.
            Dim results() As Object = Me.Invoke("GetTestiBaseList", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea})
            ' A missing response value gives Nothing, so callers should test for it before reading
            ' Length.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTestiBaseListAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' Forwards with Nothing as user state.
            Me.GetTestiBaseListAsync(pSessionID, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTestiBaseListAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' Lazy creation of the GetTestiBaseList callback.
            If (Me.GetTestiBaseListOperationCompleted Is Nothing) Then
                ' Bound to OnGetTestiBaseListOperationCompleted.
                Me.GetTestiBaseListOperationCompleted = AddressOf Me.OnGetTestiBaseListOperationCompleted
            End If
            ' Same three values in the same order as the blocking call.
            Me.InvokeAsync("GetTestiBaseList", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetTestiBaseListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetTestiBaseListCompleted for each finished asynchronous request.
        ''' </summary>
        Private Sub OnGetTestiBaseListOperationCompleted(ByVal arg As Object)
            ' Skipped when no handler is attached.
            If (Not (Me.GetTestiBaseListCompletedEvent) Is Nothing) Then
                ' Standard cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String() result is passed on unchanged and may be Nothing.
                RaiseEvent GetTestiBaseListCompleted(Me, New GetTestiBaseListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCampiTestoBaseList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCampiTestoBaseList(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            ' Here pTipoTesto is an Integer, while other operations send it as a String. Each type
            ' is fixed by its own method signature. pVediTuttiCampi is sent as an XML boolean.
            Dim results() As Object = Me.Invoke("GetCampiTestoBaseList", New Object() {pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnteInLinea, pCodAmbienteInLinea})
            ' A missing response value becomes Nothing here too.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCampiTestoBaseListAsync(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' Forwards the seven values with Nothing as user state.
            Me.GetCampiTestoBaseListAsync(pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCampiTestoBaseListAsync(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' Lazy creation of the GetCampiTestoBaseList callback.
            If (Me.GetCampiTestoBaseListOperationCompleted Is Nothing) Then
                ' Reused by every later call of this operation.
                Me.GetCampiTestoBaseListOperationCompleted = AddressOf Me.OnGetCampiTestoBaseListOperationCompleted
            End If
            ' Seven values. pTipoTesto is still an Integer here, matching the blocking signature.
            Me.InvokeAsync("GetCampiTestoBaseList", New Object() {pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetCampiTestoBaseListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetCampiTestoBaseListCompleted for each finished asynchronous request.
        ''' </summary>
        Private Sub OnGetCampiTestoBaseListOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the result is dropped.
            If (Not (Me.GetCampiTestoBaseListCompletedEvent) Is Nothing) Then
                ' Standard cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String() result reaches the handler as it came back.
                RaiseEvent GetCampiTestoBaseListCompleted(Me, New GetCampiTestoBaseListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GartevexConnecting", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String
            ' FileBinario goes as base64, like the other byte arrays.
            Dim results() As Object = Me.Invoke("GartevexConnecting", New Object() {pConnectingString, FileBinario})
            ' A missing response value becomes Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GartevexConnectingAsync(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            ' Forwards with Nothing as user state.
            Me.GartevexConnectingAsync(pConnectingString, FileBinario, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GartevexConnectingAsync(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            ' Lazy creation of the GartevexConnecting callback.
            If (Me.GartevexConnectingOperationCompleted Is Nothing) Then
                ' Bound to this instance's handler and reused afterwards.
                Me.GartevexConnectingOperationCompleted = AddressOf Me.OnGartevexConnectingOperationCompleted
            End If
            ' Two values: the connecting string, then the byte array.
            Me.InvokeAsync("GartevexConnecting", New Object() {pConnectingString, FileBinario}, Me.GartevexConnectingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GartevexConnectingCompleted when the asynchronous call ends.
        ''' </summary>
        Private Sub OnGartevexConnectingOperationCompleted(ByVal arg As Object)
            ' Skipped when no handler is attached.
            If (Not (Me.GartevexConnectingCompletedEvent) Is Nothing) Then
                ' Standard cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String result and any Error are passed on as they are.
                RaiseEvent GartevexConnectingCompleted(Me, New GartevexConnectingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GartevexConnecting_1", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_1(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As Boolean
            ' The same two arguments as GartevexConnecting, sent under a different action name.
            Dim results() As Object = Me.Invoke("GartevexConnecting_1", New Object() {pConnectingString, FileBinario})
            ' A Nothing result converts to False under CType, so False alone does not tell a
            ' missing value from a real False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GartevexConnecting_1Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            ' Forwards with Nothing as user state.
            Me.GartevexConnecting_1Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GartevexConnecting_1Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            ' Lazy creation of the _1 callback.
            If (Me.GartevexConnecting_1OperationCompleted Is Nothing) Then
                ' Bound to OnGartevexConnecting_1OperationCompleted.
                Me.GartevexConnecting_1OperationCompleted = AddressOf Me.OnGartevexConnecting_1OperationCompleted
            End If
            ' Same two values in the same order as the blocking _1 call.
            Me.InvokeAsync("GartevexConnecting_1", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GartevexConnecting_1Completed for each finished asynchronous call.
        ''' </summary>
        Private Sub OnGartevexConnecting_1OperationCompleted(ByVal arg As Object)
            ' With no subscriber, the Boolean outcome is dropped.
            If (Not (Me.GartevexConnecting_1CompletedEvent) Is Nothing) Then
                ' Standard cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should check Error before trusting the Boolean, because a failed call
                ' carries no result.
                RaiseEvent GartevexConnecting_1Completed(Me, New GartevexConnecting_1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GartevexConnecting_2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_2(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Same request shape as the other Gartevex operations, but the response is binary.
            Dim results() As Object = Me.Invoke("GartevexConnecting_2", New Object() {pConnectingString, FileBinario})
            ' Both the request and the response carry binary data as base64.
            Return CType(results(0),Byte())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GartevexConnecting_2Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            ' Forwards with Nothing as user state.
            Me.GartevexConnecting_2Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GartevexConnecting_2Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            ' Lazy creation of the _2 callback.
            If (Me.GartevexConnecting_2OperationCompleted Is Nothing) Then
                ' Reused by every later _2 asynchronous call.
                Me.GartevexConnecting_2OperationCompleted = AddressOf Me.OnGartevexConnecting_2OperationCompleted
            End If
            ' Two values, connecting string then bytes.
            Me.InvokeAsync("GartevexConnecting_2", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GartevexConnecting_2Completed when the call ends.
        ''' </summary>
        Private Sub OnGartevexConnecting_2OperationCompleted(ByVal arg As Object)
            ' Skipped when no handler is attached.
            If (Not (Me.GartevexConnecting_2CompletedEvent) Is Nothing) Then
                ' Standard cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The byte array result is passed through unchanged.
                RaiseEvent GartevexConnecting_2Completed(Me, New GartevexConnecting_2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GartevexConnecting_3", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_3(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As DataSet
            ' Same two request values. The response carries a DataSet instead of a simple type.
            Dim results() As Object = Me.Invoke("GartevexConnecting_3", New Object() {pConnectingString, FileBinario})
            ' The DataSet is rebuilt from the XML in the response.
            Return CType(results(0),DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            ' Forwards with Nothing as user state.
            Me.GartevexConnecting_3Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            ' Lazy creation of the _3 callback.
            If (Me.GartevexConnecting_3OperationCompleted Is Nothing) Then
                ' Bound to OnGartevexConnecting_3OperationCompleted.
                Me.GartevexConnecting_3OperationCompleted = AddressOf Me.OnGartevexConnecting_3OperationCompleted
            End If
            ' Same two values as the blocking _3 call.
            Me.InvokeAsync("GartevexConnecting_3", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_3OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GartevexConnecting_3Completed for each finished asynchronous call.
        ''' </summary>
        Private Sub OnGartevexConnecting_3OperationCompleted(ByVal arg As Object)
            ' With no subscriber, the DataSet is discarded.
            If (Not (Me.GartevexConnecting_3CompletedEvent) Is Nothing) Then
                ' Standard cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet reaches the handler inside the event arguments.
                RaiseEvent GartevexConnecting_3Completed(Me, New GartevexConnecting_3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GartevexConnecting_4", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_4(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String()
            ' Same two request values as the other Gartevex operations.
            Dim results() As Object = Me.Invoke("GartevexConnecting_4", New Object() {pConnectingString, FileBinario})
            ' A missing response value becomes Nothing, not an empty array.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GartevexConnecting_4Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            ' Forwards with Nothing as user state.
            Me.GartevexConnecting_4Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GartevexConnecting_4Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            ' Lazy creation of the _4 callback.
            If (Me.GartevexConnecting_4OperationCompleted Is Nothing) Then
                ' Reused by every later _4 asynchronous call.
                Me.GartevexConnecting_4OperationCompleted = AddressOf Me.OnGartevexConnecting_4OperationCompleted
            End If
            ' Two values, connecting string then bytes.
            Me.InvokeAsync("GartevexConnecting_4", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_4OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GartevexConnecting_4Completed when the asynchronous call ends.
        ''' </summary>
        Private Sub OnGartevexConnecting_4OperationCompleted(ByVal arg As Object)
            ' Skipped when no handler is attached.
            If (Not (Me.GartevexConnecting_4CompletedEvent) Is Nothing) Then
                ' Standard cast of the completion argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String() result, possibly Nothing, is passed on with Error and Cancelled.
                RaiseEvent GartevexConnecting_4Completed(Me, New GartevexConnecting_4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels only the pending call started with the same userState object. The overloads
            ' without a user state pass Nothing for it.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Used by the constructor and by the Url setter to decide whether default credentials are
        ''' switched on or off automatically. It looks only at the host name and the port, never at
        ''' the path.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing url returns False before the Uri constructor can throw.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' A Nothing or empty address counts as remote, so it never switches default
                ' credentials on.
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed string, so a bad
            ' address in settings makes the constructor fail.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Both conditions held, so the address counts as local.
                Return true
            End If
            ' Every other address counts as remote.
            Return false
        End Function
    End Class
    
End Namespace
