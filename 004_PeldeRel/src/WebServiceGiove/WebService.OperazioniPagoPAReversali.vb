' Declares client-side SOAP calls to a group of remote operations, each sent with the member named
' AuthenticationValue as a SOAP header. Each operation has a blocking method that packs its
' arguments into an object array, passes them to the inherited Invoke under the operation's name,
' and casts the first returned element. Its asynchronous pair first forwards to an overload that
' takes userState. That overload creates a completion callback once, keeps it in a field for that
' operation, and starts InvokeAsync. When the call ends, a private handler turns the framework's
' completion object into the operation's own event arguments and raises the matching Completed
' event, but only if a handler is attached.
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
        ''' The SoapHeader attribute makes the framework write the AuthenticationValue member into
        ''' the header of this request. The document attribute sets the SOAPAction, and
        ''' Wrapped/Literal puts each parameter as a plain child element inside an element named
        ''' after the operation in the given namespace. Changing any of these strings changes what
        ''' the server receives, and the compiler gives no error.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.gestionale.example/PagoPAReversali", RequestNamespace:="http://www.gestionale.example/", ResponseNamespace:="http://www.gestionale.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PagoPAReversali(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileDatiMovimenti() As Byte) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Invoke finds this method's metadata by the name passed, so the string must equal the
            ' method name. Values are serialized by position, so the array order must follow the
            ' parameter list. FileDatiMovimenti goes as base64 text, so 3 bytes become 4
            ' characters. Errors the server reports come back here as a SoapException, not as a
            ' return value.
            Dim results() As Object = Me.Invoke("PagoPAReversali", New Object() {DirEnteGiove, AnnoGestione, FileDatiMovimenti})
            ' The reply holds one value. When results(0) is Nothing, CType passes Nothing through
            ' rather than returning an empty array, so callers must check for Nothing.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Short asynchronous form. With no user state, overlapping calls cannot be told apart in
        ''' the Completed handler.
        ''' </summary>
        Public Overloads Sub PagoPAReversaliAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal FileDatiMovimenti() As Byte)
            ' Hands Nothing as userState to the full overload, so the UserState of the raised
            ' event will be Nothing.
            Me.PagoPAReversaliAsync(DirEnteGiove, AnnoGestione, FileDatiMovimenti, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState given here comes back unchanged as UserState in the event arguments. A
        ''' caller uses it to match a completion to the call that started it.
        ''' </summary>
        Public Overloads Sub PagoPAReversaliAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal FileDatiMovimenti() As Byte, ByVal userState As Object)
            ' The callback is created on first use and then reused, so every asynchronous call to
            ' this operation on this instance shares one delegate.
            If (Me.PagoPAReversaliOperationCompleted Is Nothing) Then
                ' InvokeAsync takes a SendOrPostCallback, so the field holds a delegate of that
                ' type pointing at the private completion handler below.
                Me.PagoPAReversaliOperationCompleted = AddressOf Me.OnPagoPAReversaliOperationCompleted
            End If
            ' InvokeAsync returns at once. The positional array rule of the blocking call also
            ' applies here. Errors and cancellation are not thrown here; they arrive later through
            ' the callback.
            Me.InvokeAsync("PagoPAReversali", New Object() {DirEnteGiove, AnnoGestione, FileDatiMovimenti}, Me.PagoPAReversaliOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous call ends, posted back through the context captured when
        ''' InvokeAsync started. The framework passes arg typed as Object.
        ''' </summary>
        Private Sub OnPagoPAReversaliOperationCompleted(ByVal arg As Object)
            ' Reads the event's backing delegate, which VB names by adding Event to the event
            ' name. With no subscriber, the result, error and cancel flag are dropped silently.
            If (Not (Me.PagoPAReversaliCompletedEvent) Is Nothing) Then
                ' InvokeAsync supplies an InvokeCompletedEventArgs, so the cast holds for calls it
                ' started. Any other object passed in would raise InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the raw results array, error, cancel flag and user state into this
                ' operation's own event arguments type, with this proxy as sender.
                RaiseEvent PagoPAReversaliCompleted(Me, New PagoPAReversaliCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same header and wrapped literal binding as the other operations, under its own
        ''' SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.gestionale.example/LeggiFileFatturaElettronica", RequestNamespace:="http://www.gestionale.example/", ResponseNamespace:="http://www.gestionale.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LeggiFileFatturaElettronica(ByVal Procedura As String, ByVal DirEnteGiove As String, ByVal AnnoGestione As Integer, ByVal PercorsoEGISTO As String, ByVal IDOperatoreGiove As Long, ByVal PasswordGIOVE As String, ByVal PercorsoFileMetaDatiONotifiche As String, ByVal PercorsoFileFattura As String, ByVal LeggiFileFatturaAutomaticamente As Boolean, ByVal txtCartellaLetturaFattureCumulative As String, ByVal DuplicaFatturaSeDoppione As Boolean, ByVal InserimentoDaEGISTO As Boolean, ByVal NumeroProtocollo As String, ByVal DataProtocollo As String, ByVal AnnoProtocollo As String, ByVal AreaGestioneGIOVEdaProtocollo As String, ByVal DataPEC As String, ByVal AttivaFTP As Boolean) As String
            ' Sends eighteen values in declaration order. AnnoGestione is Integer here, not Long
            ' as in PagoPAReversali, so it goes as a 32-bit xs:int. The Boolean flags go as
            ' xs:boolean.
            Dim results() As Object = Me.Invoke("LeggiFileFatturaElettronica", New Object() {Procedura, DirEnteGiove, AnnoGestione, PercorsoEGISTO, IDOperatoreGiove, PasswordGIOVE, PercorsoFileMetaDatiONotifiche, PercorsoFileFattura, LeggiFileFatturaAutomaticamente, txtCartellaLetturaFattureCumulative, DuplicaFatturaSeDoppione, InserimentoDaEGISTO, NumeroProtocollo, DataProtocollo, AnnoProtocollo, AreaGestioneGIOVEdaProtocollo, DataPEC, AttivaFTP})
            ' The string reply is returned as received and is not examined on the client side.
            ' Nothing in results(0) comes back as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form with the same eighteen parameters and no user state.
        ''' </summary>
        Public Overloads Sub LeggiFileFatturaElettronicaAsync(ByVal Procedura As String, ByVal DirEnteGiove As String, ByVal AnnoGestione As Integer, ByVal PercorsoEGISTO As String, ByVal IDOperatoreGiove As Long, ByVal PasswordGIOVE As String, ByVal PercorsoFileMetaDatiONotifiche As String, ByVal PercorsoFileFattura As String, ByVal LeggiFileFatturaAutomaticamente As Boolean, ByVal txtCartellaLetturaFattureCumulative As String, ByVal DuplicaFatturaSeDoppione As Boolean, ByVal InserimentoDaEGISTO As Boolean, ByVal NumeroProtocollo As String, ByVal DataProtocollo As String, ByVal AnnoProtocollo As String, ByVal AreaGestioneGIOVEdaProtocollo As String, ByVal DataPEC As String, ByVal AttivaFTP As Boolean)
            ' Passes all eighteen values unchanged and adds Nothing as userState.
            Me.LeggiFileFatturaElettronicaAsync(Procedura, DirEnteGiove, AnnoGestione, PercorsoEGISTO, IDOperatoreGiove, PasswordGIOVE, PercorsoFileMetaDatiONotifiche, PercorsoFileFattura, LeggiFileFatturaAutomaticamente, txtCartellaLetturaFattureCumulative, DuplicaFatturaSeDoppione, InserimentoDaEGISTO, NumeroProtocollo, DataProtocollo, AnnoProtocollo, AreaGestioneGIOVEdaProtocollo, DataPEC, AttivaFTP, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full asynchronous form. userState comes back in LeggiFileFatturaElettronicaCompleted.
        ''' </summary>
        Public Overloads Sub LeggiFileFatturaElettronicaAsync(ByVal Procedura As String, ByVal DirEnteGiove As String, ByVal AnnoGestione As Integer, ByVal PercorsoEGISTO As String, ByVal IDOperatoreGiove As Long, ByVal PasswordGIOVE As String, ByVal PercorsoFileMetaDatiONotifiche As String, ByVal PercorsoFileFattura As String, ByVal LeggiFileFatturaAutomaticamente As Boolean, ByVal txtCartellaLetturaFattureCumulative As String, ByVal DuplicaFatturaSeDoppione As Boolean, ByVal InserimentoDaEGISTO As Boolean, ByVal NumeroProtocollo As String, ByVal DataProtocollo As String, ByVal AnnoProtocollo As String, ByVal AreaGestioneGIOVEdaProtocollo As String, ByVal DataPEC As String, ByVal AttivaFTP As Boolean, ByVal userState As Object)
            ' Creates the shared callback lazily, the same way as the other operations.
            If (Me.LeggiFileFatturaElettronicaOperationCompleted Is Nothing) Then
                Me.LeggiFileFatturaElettronicaOperationCompleted = AddressOf Me.OnLeggiFileFatturaElettronicaOperationCompleted
            End If
            ' The argument order must match the blocking call's array exactly. If one array is
            ' changed and the other is not, the two paths send different messages for the same
            ' operation.
            Me.InvokeAsync("LeggiFileFatturaElettronica", New Object() {Procedura, DirEnteGiove, AnnoGestione, PercorsoEGISTO, IDOperatoreGiove, PasswordGIOVE, PercorsoFileMetaDatiONotifiche, PercorsoFileFattura, LeggiFileFatturaAutomaticamente, txtCartellaLetturaFattureCumulative, DuplicaFatturaSeDoppione, InserimentoDaEGISTO, NumeroProtocollo, DataProtocollo, AnnoProtocollo, AreaGestioneGIOVEdaProtocollo, DataPEC, AttivaFTP}, Me.LeggiFileFatturaElettronicaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns a finished LeggiFileFatturaElettronica call into its typed event.
        ''' </summary>
        Private Sub OnLeggiFileFatturaElettronicaOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler is attached.
            If (Not (Me.LeggiFileFatturaElettronicaCompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync having supplied InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments keep the whole results array. The string reply is its first
                ' element.
                RaiseEvent LeggiFileFatturaElettronicaCompleted(Me, New LeggiFileFatturaElettronicaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The signature is the one of LeggiFileFatturaElettronica with one more Boolean,
        ''' SenzaFileMT, at the end. It is sent under a separate SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.gestionale.example/LeggiFileFatturaElettronicaSenzaMT", RequestNamespace:="http://www.gestionale.example/", ResponseNamespace:="http://www.gestionale.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LeggiFileFatturaElettronicaSenzaMT(ByVal Procedura As String, ByVal DirEnteGiove As String, ByVal AnnoGestione As Integer, ByVal PercorsoEGISTO As String, ByVal IDOperatoreGiove As Long, ByVal PasswordGIOVE As String, ByVal PercorsoFileMetaDatiONotifiche As String, ByVal PercorsoFileFattura As String, ByVal LeggiFileFatturaAutomaticamente As Boolean, ByVal txtCartellaLetturaFattureCumulative As String, ByVal DuplicaFatturaSeDoppione As Boolean, ByVal InserimentoDaEGISTO As Boolean, ByVal NumeroProtocollo As String, ByVal DataProtocollo As String, ByVal AnnoProtocollo As String, ByVal AreaGestioneGIOVEdaProtocollo As String, ByVal DataPEC As String, ByVal AttivaFTP As Boolean, ByVal SenzaFileMT As Boolean) As String
            ' Sends nineteen values: the eighteen of LeggiFileFatturaElettronica in the same
            ' order, then SenzaFileMT last.
            Dim results() As Object = Me.Invoke("LeggiFileFatturaElettronicaSenzaMT", New Object() {Procedura, DirEnteGiove, AnnoGestione, PercorsoEGISTO, IDOperatoreGiove, PasswordGIOVE, PercorsoFileMetaDatiONotifiche, PercorsoFileFattura, LeggiFileFatturaAutomaticamente, txtCartellaLetturaFattureCumulative, DuplicaFatturaSeDoppione, InserimentoDaEGISTO, NumeroProtocollo, DataProtocollo, AnnoProtocollo, AreaGestioneGIOVEdaProtocollo, DataPEC, AttivaFTP, SenzaFileMT})
            ' Returns the first result as a string. Nothing stays Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form without user state.
        ''' </summary>
        Public Overloads Sub LeggiFileFatturaElettronicaSenzaMTAsync(ByVal Procedura As String, ByVal DirEnteGiove As String, ByVal AnnoGestione As Integer, ByVal PercorsoEGISTO As String, ByVal IDOperatoreGiove As Long, ByVal PasswordGIOVE As String, ByVal PercorsoFileMetaDatiONotifiche As String, ByVal PercorsoFileFattura As String, ByVal LeggiFileFatturaAutomaticamente As Boolean, ByVal txtCartellaLetturaFattureCumulative As String, ByVal DuplicaFatturaSeDoppione As Boolean, ByVal InserimentoDaEGISTO As Boolean, ByVal NumeroProtocollo As String, ByVal DataProtocollo As String, ByVal AnnoProtocollo As String, ByVal AreaGestioneGIOVEdaProtocollo As String, ByVal DataPEC As String, ByVal AttivaFTP As Boolean, ByVal SenzaFileMT As Boolean)
            ' Adds Nothing as userState after SenzaFileMT.
            Me.LeggiFileFatturaElettronicaSenzaMTAsync(Procedura, DirEnteGiove, AnnoGestione, PercorsoEGISTO, IDOperatoreGiove, PasswordGIOVE, PercorsoFileMetaDatiONotifiche, PercorsoFileFattura, LeggiFileFatturaAutomaticamente, txtCartellaLetturaFattureCumulative, DuplicaFatturaSeDoppione, InserimentoDaEGISTO, NumeroProtocollo, DataProtocollo, AnnoProtocollo, AreaGestioneGIOVEdaProtocollo, DataPEC, AttivaFTP, SenzaFileMT, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full asynchronous form. It has its own callback field, separate from the one for
        ''' LeggiFileFatturaElettronica, so the two operations raise different Completed events.
        ''' </summary>
        Public Overloads Sub LeggiFileFatturaElettronicaSenzaMTAsync(ByVal Procedura As String, ByVal DirEnteGiove As String, ByVal AnnoGestione As Integer, ByVal PercorsoEGISTO As String, ByVal IDOperatoreGiove As Long, ByVal PasswordGIOVE As String, ByVal PercorsoFileMetaDatiONotifiche As String, ByVal PercorsoFileFattura As String, ByVal LeggiFileFatturaAutomaticamente As Boolean, ByVal txtCartellaLetturaFattureCumulative As String, ByVal DuplicaFatturaSeDoppione As Boolean, ByVal InserimentoDaEGISTO As Boolean, ByVal NumeroProtocollo As String, ByVal DataProtocollo As String, ByVal AnnoProtocollo As String, ByVal AreaGestioneGIOVEdaProtocollo As String, ByVal DataPEC As String, ByVal AttivaFTP As Boolean, ByVal SenzaFileMT As Boolean, ByVal userState As Object)
            ' The callback is created once per instance and reused for later calls.
            If (Me.LeggiFileFatturaElettronicaSenzaMTOperationCompleted Is Nothing) Then
                Me.LeggiFileFatturaElettronicaSenzaMTOperationCompleted = AddressOf Me.OnLeggiFileFatturaElettronicaSenzaMTOperationCompleted
            End If
            ' SenzaFileMT must stay the nineteenth element to match the message of the blocking
            ' call.
            Me.InvokeAsync("LeggiFileFatturaElettronicaSenzaMT", New Object() {Procedura, DirEnteGiove, AnnoGestione, PercorsoEGISTO, IDOperatoreGiove, PasswordGIOVE, PercorsoFileMetaDatiONotifiche, PercorsoFileFattura, LeggiFileFatturaAutomaticamente, txtCartellaLetturaFattureCumulative, DuplicaFatturaSeDoppione, InserimentoDaEGISTO, NumeroProtocollo, DataProtocollo, AnnoProtocollo, AreaGestioneGIOVEdaProtocollo, DataPEC, AttivaFTP, SenzaFileMT}, Me.LeggiFileFatturaElettronicaSenzaMTOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the SenzaFileMT operation only.
        ''' </summary>
        Private Sub OnLeggiFileFatturaElettronicaSenzaMTOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the outcome of the call is discarded.
            If (Not (Me.LeggiFileFatturaElettronicaSenzaMTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises LeggiFileFatturaElettronicaSenzaMTCompleted with the framework's results,
                ' error, cancel flag and user state.
                RaiseEvent LeggiFileFatturaElettronicaSenzaMTCompleted(Me, New LeggiFileFatturaElettronicaSenzaMTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes three string parameters and uses the same binding as the rest.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.gestionale.example/RichiamaAltraVideata", RequestNamespace:="http://www.gestionale.example/", ResponseNamespace:="http://www.gestionale.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RichiamaAltraVideata(ByVal DirEnte As String, ByVal File As String, ByVal IDSessioni As String) As String
            ' Sends DirEnte, File, IDSessioni in that order. Their position in the array decides
            ' which element each value fills.
            Dim results() As Object = Me.Invoke("RichiamaAltraVideata", New Object() {DirEnte, File, IDSessioni})
            ' The first and only result is cast to String. Nothing passes through unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form without user state.
        ''' </summary>
        Public Overloads Sub RichiamaAltraVideataAsync(ByVal DirEnte As String, ByVal File As String, ByVal IDSessioni As String)
            ' Passes Nothing as userState.
            Me.RichiamaAltraVideataAsync(DirEnte, File, IDSessioni, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full asynchronous form. The given userState is returned in the event.
        ''' </summary>
        Public Overloads Sub RichiamaAltraVideataAsync(ByVal DirEnte As String, ByVal File As String, ByVal IDSessioni As String, ByVal userState As Object)
            ' Creates the callback on first use and reuses it afterwards.
            If (Me.RichiamaAltraVideataOperationCompleted Is Nothing) Then
                Me.RichiamaAltraVideataOperationCompleted = AddressOf Me.OnRichiamaAltraVideataOperationCompleted
            End If
            ' Starts the call without blocking. Outcomes arrive through
            ' OnRichiamaAltraVideataOperationCompleted.
            Me.InvokeAsync("RichiamaAltraVideata", New Object() {DirEnte, File, IDSessioni}, Me.RichiamaAltraVideataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the completion object into RichiamaAltraVideataCompletedEventArgs.
        ''' </summary>
        Private Sub OnRichiamaAltraVideataOperationCompleted(ByVal arg As Object)
            ' Raises nothing when no handler is attached.
            If (Not (Me.RichiamaAltraVideataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender is this proxy. The arguments carry results, error, cancel flag and
                ' user state.
                RaiseEvent RichiamaAltraVideataCompleted(Me, New RichiamaAltraVideataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' In wrapped literal style, each child element is named after its parameter, so the p
        ''' prefixes appear in the XML sent. Renaming a parameter therefore changes the message.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.gestionale.example/TestaDocFileAperto", RequestNamespace:="http://www.gestionale.example/", ResponseNamespace:="http://www.gestionale.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TestaDocFileAperto(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pByPassaSeApertoDaMe As Boolean, ByVal pPathFileServer As String) As String
            ' Sends six values. pIDOlimpoDocFile is Long, so it goes as xs:long, and
            ' pByPassaSeApertoDaMe goes as xs:boolean. pPathFileServer is last here.
            Dim results() As Object = Me.Invoke("TestaDocFileAperto", New Object() {pSessionID, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea, pByPassaSeApertoDaMe, pPathFileServer})
            ' Returns the string reply, or Nothing if results(0) is Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form without user state.
        ''' </summary>
        Public Overloads Sub TestaDocFileApertoAsync(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pByPassaSeApertoDaMe As Boolean, ByVal pPathFileServer As String)
            ' Forwards all six values and adds Nothing as userState.
            Me.TestaDocFileApertoAsync(pSessionID, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea, pByPassaSeApertoDaMe, pPathFileServer, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full asynchronous form. userState comes back as UserState in the event.
        ''' </summary>
        Public Overloads Sub TestaDocFileApertoAsync(ByVal pSessionID As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pByPassaSeApertoDaMe As Boolean, ByVal pPathFileServer As String, ByVal userState As Object)
            ' The callback delegate is created lazily and shared by every later call on this
            ' instance.
            If (Me.TestaDocFileApertoOperationCompleted Is Nothing) Then
                Me.TestaDocFileApertoOperationCompleted = AddressOf Me.OnTestaDocFileApertoOperationCompleted
            End If
            ' Uses the same six-value order as the blocking call, so both paths produce the same
            ' request.
            Me.InvokeAsync("TestaDocFileAperto", New Object() {pSessionID, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea, pByPassaSeApertoDaMe, pPathFileServer}, Me.TestaDocFileApertoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for TestaDocFileAperto.
        ''' </summary>
        Private Sub OnTestaDocFileApertoOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when there is no subscriber.
            If (Not (Me.TestaDocFileApertoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the framework's outcome in TestaDocFileApertoCompletedEventArgs and raises
                ' the event.
                RaiseEvent TestaDocFileApertoCompleted(Me, New TestaDocFileApertoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same header and binding, under the AggiornaDataAffidamento SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.gestionale.example/AggiornaDataAffidamento", RequestNamespace:="http://www.gestionale.example/", ResponseNamespace:="http://www.gestionale.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AggiornaDataAffidamento(ByVal ComandoVenere As String, ByVal IDSessioneVenere As Long, ByVal DirEnteGiove As String, ByVal IDOperatoreGiove As Long, ByVal Password As String, ByVal AnnoGestione As Integer, ByVal File As String) As String
            ' Sends seven values, ComandoVenere first and File last. IDSessioneVenere and
            ' IDOperatoreGiove are Long, and AnnoGestione is Integer.
            Dim results() As Object = Me.Invoke("AggiornaDataAffidamento", New Object() {ComandoVenere, IDSessioneVenere, DirEnteGiove, IDOperatoreGiove, Password, AnnoGestione, File})
            ' Returns the first result as a string. Nothing passes through.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form without user state.
        ''' </summary>
        Public Overloads Sub AggiornaDataAffidamentoAsync(ByVal ComandoVenere As String, ByVal IDSessioneVenere As Long, ByVal DirEnteGiove As String, ByVal IDOperatoreGiove As Long, ByVal Password As String, ByVal AnnoGestione As Integer, ByVal File As String)
            ' Adds Nothing as userState after File.
            Me.AggiornaDataAffidamentoAsync(ComandoVenere, IDSessioneVenere, DirEnteGiove, IDOperatoreGiove, Password, AnnoGestione, File, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full asynchronous form. The given userState identifies this call in the Completed event.
        ''' </summary>
        Public Overloads Sub AggiornaDataAffidamentoAsync(ByVal ComandoVenere As String, ByVal IDSessioneVenere As Long, ByVal DirEnteGiove As String, ByVal IDOperatoreGiove As Long, ByVal Password As String, ByVal AnnoGestione As Integer, ByVal File As String, ByVal userState As Object)
            ' Creates the callback once per instance.
            If (Me.AggiornaDataAffidamentoOperationCompleted Is Nothing) Then
                Me.AggiornaDataAffidamentoOperationCompleted = AddressOf Me.OnAggiornaDataAffidamentoOperationCompleted
            End If
            ' The array order must match the blocking call, or the two paths send different
            ' requests.
            Me.InvokeAsync("AggiornaDataAffidamento", New Object() {ComandoVenere, IDSessioneVenere, DirEnteGiove, IDOperatoreGiove, Password, AnnoGestione, File}, Me.AggiornaDataAffidamentoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for AggiornaDataAffidamento.
        ''' </summary>
        Private Sub OnAggiornaDataAffidamentoOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the outcome is dropped.
            If (Not (Me.AggiornaDataAffidamentoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises AggiornaDataAffidamentoCompleted with results, error, cancel flag and
                ' user state.
                RaiseEvent AggiornaDataAffidamentoCompleted(Me, New AggiornaDataAffidamentoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same three string parameters as RichiamaAltraVideata but its own SOAPAction. The
        ''' action string alone decides which operation the server runs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.gestionale.example/VisualizzaProtocolloEGISTO", RequestNamespace:="http://www.gestionale.example/", ResponseNamespace:="http://www.gestionale.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VisualizzaProtocolloEGISTO(ByVal DirEnte As String, ByVal File As String, ByVal IDSessioni As String) As String
            ' Sends DirEnte, File, IDSessioni in declaration order.
            Dim results() As Object = Me.Invoke("VisualizzaProtocolloEGISTO", New Object() {DirEnte, File, IDSessioni})
            ' Returns the string reply, or Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form without user state.
        ''' </summary>
        Public Overloads Sub VisualizzaProtocolloEGISTOAsync(ByVal DirEnte As String, ByVal File As String, ByVal IDSessioni As String)
            ' Passes Nothing as userState.
            Me.VisualizzaProtocolloEGISTOAsync(DirEnte, File, IDSessioni, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full asynchronous form that carries userState.
        ''' </summary>
        Public Overloads Sub VisualizzaProtocolloEGISTOAsync(ByVal DirEnte As String, ByVal File As String, ByVal IDSessioni As String, ByVal userState As Object)
            ' Creates the callback lazily and reuses it.
            If (Me.VisualizzaProtocolloEGISTOOperationCompleted Is Nothing) Then
                Me.VisualizzaProtocolloEGISTOOperationCompleted = AddressOf Me.OnVisualizzaProtocolloEGISTOOperationCompleted
            End If
            ' Starts the call and returns at once. Errors come back through the event, not as
            ' exceptions here.
            Me.InvokeAsync("VisualizzaProtocolloEGISTO", New Object() {DirEnte, File, IDSessioni}, Me.VisualizzaProtocolloEGISTOOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for VisualizzaProtocolloEGISTO.
        ''' </summary>
        Private Sub OnVisualizzaProtocolloEGISTOOperationCompleted(ByVal arg As Object)
            ' Raises nothing without a subscriber.
            If (Not (Me.VisualizzaProtocolloEGISTOCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds VisualizzaProtocolloEGISTOCompletedEventArgs from the framework's outcome
                ' and raises the event.
                RaiseEvent VisualizzaProtocolloEGISTOCompleted(Me, New VisualizzaProtocolloEGISTOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' TipoOperazione is an Integer passed through as given. The client gives no meaning to its
        ''' values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.gestionale.example/ImpostaRifiutoAccettazione", RequestNamespace:="http://www.gestionale.example/", ResponseNamespace:="http://www.gestionale.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaRifiutoAccettazione(ByVal AnnoProtocollo As String, ByVal DataProtocollo As String, ByVal NumeroProtocollo As String, ByVal IDLinkGiove As String, ByVal IDSessionLoginGIOVE As String, ByVal DirEnteGiove As String, ByVal IDFattura As Long, ByVal TipoOperazione As Integer) As String
            ' Sends eight values: the three protocol strings, IDLinkGiove, IDSessionLoginGIOVE,
            ' DirEnteGiove, then IDFattura as Long and TipoOperazione as Integer.
            Dim results() As Object = Me.Invoke("ImpostaRifiutoAccettazione", New Object() {AnnoProtocollo, DataProtocollo, NumeroProtocollo, IDLinkGiove, IDSessionLoginGIOVE, DirEnteGiove, IDFattura, TipoOperazione})
            ' Returns the string reply, or Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form without user state.
        ''' </summary>
        Public Overloads Sub ImpostaRifiutoAccettazioneAsync(ByVal AnnoProtocollo As String, ByVal DataProtocollo As String, ByVal NumeroProtocollo As String, ByVal IDLinkGiove As String, ByVal IDSessionLoginGIOVE As String, ByVal DirEnteGiove As String, ByVal IDFattura As Long, ByVal TipoOperazione As Integer)
            ' Adds Nothing as userState after TipoOperazione.
            Me.ImpostaRifiutoAccettazioneAsync(AnnoProtocollo, DataProtocollo, NumeroProtocollo, IDLinkGiove, IDSessionLoginGIOVE, DirEnteGiove, IDFattura, TipoOperazione, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full asynchronous form. userState is returned in ImpostaRifiutoAccettazioneCompleted.
        ''' </summary>
        Public Overloads Sub ImpostaRifiutoAccettazioneAsync(ByVal AnnoProtocollo As String, ByVal DataProtocollo As String, ByVal NumeroProtocollo As String, ByVal IDLinkGiove As String, ByVal IDSessionLoginGIOVE As String, ByVal DirEnteGiove As String, ByVal IDFattura As Long, ByVal TipoOperazione As Integer, ByVal userState As Object)
            ' Creates the callback once per instance.
            If (Me.ImpostaRifiutoAccettazioneOperationCompleted Is Nothing) Then
                Me.ImpostaRifiutoAccettazioneOperationCompleted = AddressOf Me.OnImpostaRifiutoAccettazioneOperationCompleted
            End If
            ' Keeps the same eight-value order as the blocking call.
            Me.InvokeAsync("ImpostaRifiutoAccettazione", New Object() {AnnoProtocollo, DataProtocollo, NumeroProtocollo, IDLinkGiove, IDSessionLoginGIOVE, DirEnteGiove, IDFattura, TipoOperazione}, Me.ImpostaRifiutoAccettazioneOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ImpostaRifiutoAccettazione.
        ''' </summary>
        Private Sub OnImpostaRifiutoAccettazioneOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no handler is attached.
            If (Not (Me.ImpostaRifiutoAccettazioneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event with results, error, cancel flag and user state.
                RaiseEvent ImpostaRifiutoAccettazioneCompleted(Me, New ImpostaRifiutoAccettazioneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the first six parameters of ImpostaRifiutoAccettazione in the same order, without
        ''' IDFattura and TipoOperazione, under a separate SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.gestionale.example/ImpostaProtocolloRifiutoAccettazione", RequestNamespace:="http://www.gestionale.example/", ResponseNamespace:="http://www.gestionale.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaProtocolloRifiutoAccettazione(ByVal AnnoProtocollo As String, ByVal DataProtocollo As String, ByVal NumeroProtocollo As String, ByVal IDLinkGiove As String, ByVal IDSessionLoginGIOVE As String, ByVal DirEnteGiove As String) As String
            ' Sends six values, all strings, in declaration order.
            Dim results() As Object = Me.Invoke("ImpostaProtocolloRifiutoAccettazione", New Object() {AnnoProtocollo, DataProtocollo, NumeroProtocollo, IDLinkGiove, IDSessionLoginGIOVE, DirEnteGiove})
            ' Returns the string reply, or Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form without user state.
        ''' </summary>
        Public Overloads Sub ImpostaProtocolloRifiutoAccettazioneAsync(ByVal AnnoProtocollo As String, ByVal DataProtocollo As String, ByVal NumeroProtocollo As String, ByVal IDLinkGiove As String, ByVal IDSessionLoginGIOVE As String, ByVal DirEnteGiove As String)
            ' Passes Nothing as userState.
            Me.ImpostaProtocolloRifiutoAccettazioneAsync(AnnoProtocollo, DataProtocollo, NumeroProtocollo, IDLinkGiove, IDSessionLoginGIOVE, DirEnteGiove, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full asynchronous form that carries userState into the event.
        ''' </summary>
        Public Overloads Sub ImpostaProtocolloRifiutoAccettazioneAsync(ByVal AnnoProtocollo As String, ByVal DataProtocollo As String, ByVal NumeroProtocollo As String, ByVal IDLinkGiove As String, ByVal IDSessionLoginGIOVE As String, ByVal DirEnteGiove As String, ByVal userState As Object)
            ' Creates the callback lazily and reuses it for later calls.
            If (Me.ImpostaProtocolloRifiutoAccettazioneOperationCompleted Is Nothing) Then
                Me.ImpostaProtocolloRifiutoAccettazioneOperationCompleted = AddressOf Me.OnImpostaProtocolloRifiutoAccettazioneOperationCompleted
            End If
            ' The array order must match the blocking call's order.
            Me.InvokeAsync("ImpostaProtocolloRifiutoAccettazione", New Object() {AnnoProtocollo, DataProtocollo, NumeroProtocollo, IDLinkGiove, IDSessionLoginGIOVE, DirEnteGiove}, Me.ImpostaProtocolloRifiutoAccettazioneOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ImpostaProtocolloRifiutoAccettazione.
        ''' </summary>
        Private Sub OnImpostaProtocolloRifiutoAccettazioneOperationCompleted(ByVal arg As Object)
            ' Nothing happens when no subscriber is attached.
            If (Not (Me.ImpostaProtocolloRifiutoAccettazioneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises ImpostaProtocolloRifiutoAccettazioneCompleted with the framework's
                ' outcome.
                RaiseEvent ImpostaProtocolloRifiutoAccettazioneCompleted(Me, New ImpostaProtocolloRifiutoAccettazioneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The return is declared base64Binary, so the serializer decodes the reply text into a
        ''' Byte array before Invoke returns it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.gestionale.example/DownloadFileSuAmbienteLavoroTemp", RequestNamespace:="http://www.gestionale.example/", ResponseNamespace:="http://www.gestionale.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFileSuAmbienteLavoroTemp(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Sends five values. pPathFileServer is second here, but last in TestaDocFileAperto,
            ' so the two argument arrays cannot be swapped even though they share parameter names.
            Dim results() As Object = Me.Invoke("DownloadFileSuAmbienteLavoroTemp", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea})
            ' Returns the decoded bytes. When results(0) is Nothing, CType passes Nothing through
            ' rather than returning an empty array.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Asynchronous download form without user state. Callers cannot tell overlapping downloads
        ''' apart by UserState.
        ''' </summary>
        Public Overloads Sub DownloadFileSuAmbienteLavoroTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' Forwards the five values and adds Nothing as userState.
            Me.DownloadFileSuAmbienteLavoroTempAsync(pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
    End Class
    
End Namespace
