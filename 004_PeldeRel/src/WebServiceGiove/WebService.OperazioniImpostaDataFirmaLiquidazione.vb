' Client-side calls to a SOAP web service, each remote operation exposed in up to three forms: a
' blocking function, a short async overload and a full async overload. The blocking function
' passes its arguments, in declaration order, to Invoke and casts the first element of the
' returned array to the declared result type. The short async overload forwards Nothing as
' userState to the full one. The full one creates the per-operation completion delegate on first
' use and hands it to InvokeAsync. When the call finishes, that delegate's target wraps the
' library's InvokeCompletedEventArgs into the operation's own event args and raises the matching
' Completed event, but only if a handler is attached, so handlers must be attached before the
' async call starts or the result and any error are dropped.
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
        ''' Because userState is Nothing here, a handler on AnnullaImpegnoAccertamentoCompleted gets
        ''' Nothing in UserState and cannot use it to tell overlapping calls of this operation
        ''' apart; use the userState overload when that matters.
        ''' </summary>
        Public Overloads Sub AnnullaImpegnoAccertamentoAsync(ByVal TipoMovimentoEQ As String, ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal IDImpegnoAccertamento As Long, ByVal NumeroImpegnoAccertamento As Long, ByVal NumeroSubImpegnoAccertamento As Long, ByVal AnnoImpegnoAccertamento As Long, ByVal NomeUtenteVenerePerSalvarloNeiLOG As String)
            Me.AnnullaImpegnoAccertamentoAsync(TipoMovimentoEQ, DirEnteGiove, AnnoGestione, IDImpegnoAccertamento, NumeroImpegnoAccertamento, NumeroSubImpegnoAccertamento, AnnoImpegnoAccertamento, NomeUtenteVenerePerSalvarloNeiLOG, Nothing)
        End Sub
        
        ''' <summary>
        ''' The operation name string passed to InvokeAsync must equal the name of a method of this
        ''' class that carries the SOAP method attribute, since the protocol reads the action,
        ''' namespaces and parameter layout from that method; the object array must follow that
        ''' method's parameter order and types.
        ''' </summary>
        Public Overloads Sub AnnullaImpegnoAccertamentoAsync(ByVal TipoMovimentoEQ As String, ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal IDImpegnoAccertamento As Long, ByVal NumeroImpegnoAccertamento As Long, ByVal NumeroSubImpegnoAccertamento As Long, ByVal AnnoImpegnoAccertamento As Long, ByVal NomeUtenteVenerePerSalvarloNeiLOG As String, ByVal userState As Object)
            ' The completion delegate is created once per instance and then reused by every later
            ' async call of this operation, so calls after the first skip the AddressOf
            ' allocation.
            If (Me.AnnullaImpegnoAccertamentoOperationCompleted Is Nothing) Then
                Me.AnnullaImpegnoAccertamentoOperationCompleted = AddressOf Me.OnAnnullaImpegnoAccertamentoOperationCompleted
            End If
            ' InvokeAsync returns at once; the reply, a fault or a cancellation all arrive later
            ' through the delegate, together with the userState given here.
            Me.InvokeAsync("AnnullaImpegnoAccertamento", New Object() {TipoMovimentoEQ, DirEnteGiove, AnnoGestione, IDImpegnoAccertamento, NumeroImpegnoAccertamento, NumeroSubImpegnoAccertamento, AnnoImpegnoAccertamento, NomeUtenteVenerePerSalvarloNeiLOG}, Me.AnnullaImpegnoAccertamentoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous AnnullaImpegnoAccertamento call ends, whether it succeeded,
        ''' failed or was cancelled; it only repackages the outcome and does no processing of its
        ''' own.
        ''' </summary>
        Private Sub OnAnnullaImpegnoAccertamentoOperationCompleted(ByVal arg As Object)
            ' Is binds tighter than Not, so this reads as Not (event backing field Is Nothing):
            ' the event is raised only when at least one handler is attached, and without one the
            ' outcome, including any Error, is silently discarded.
            If (Not (Me.AnnullaImpegnoAccertamentoCompletedEvent) Is Nothing) Then
                ' The protocol passes its callback argument as Object; the cast is needed to reach
                ' Results, Error, Cancelled and UserState, and it throws InvalidCastException if
                ' anything else is passed.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values are passed on unchanged, so a fault shows up to the handler as a
                ' non-null Error rather than as an exception thrown here.
                RaiseEvent AnnullaImpegnoAccertamentoCompleted(Me, New AnnullaImpegnoAccertamentoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SoapHeader names the member AuthenticationValue, whose value is serialized as a SOAP
        ''' header on each call of this method. Document/literal Wrapped means the arguments travel
        ''' inside one element named after the operation, with each child element named after a
        ''' parameter, so renaming a parameter changes the XML sent. If the header member is
        ''' Nothing, no header goes out with the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.fornitore.example/ImpostaDataFirmaLiquidazione", RequestNamespace:="http://www.fornitore.example/", ResponseNamespace:="http://www.fornitore.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaDataFirmaLiquidazione(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal IDDocOlimpo As Long, ByVal VenereIDDetermina As Long, ByVal DataFirma As String, ByVal TipoProvvedimento As String, ByVal NumeroProvvedimento As Long, ByVal DataProvvedimento As String) As String
            ' Invoke blocks the calling thread until the reply arrives; a SOAP fault surfaces as
            ' an exception from this line, so the cast below runs only on a successful response.
            ' The two date arguments are Strings and are sent exactly as the caller formatted
            ' them, with no parsing or conversion here.
            Dim results() As Object = Me.Invoke("ImpostaDataFirmaLiquidazione", New Object() {DirEnteGiove, AnnoGestione, IDDocOlimpo, VenereIDDetermina, DataFirma, TipoProvvedimento, NumeroProvvedimento, DataProvvedimento})
            ' results(0) holds the single return element of the wrapped response; if the service
            ' returns an empty or nil element the function may yield Nothing, so callers should
            ' check before using the string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same forwarding pattern: userState becomes Nothing, so every completion of this
        ''' operation started through this overload reports Nothing in UserState.
        ''' </summary>
        Public Overloads Sub ImpostaDataFirmaLiquidazioneAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal IDDocOlimpo As Long, ByVal VenereIDDetermina As Long, ByVal DataFirma As String, ByVal TipoProvvedimento As String, ByVal NumeroProvvedimento As Long, ByVal DataProvvedimento As String)
            Me.ImpostaDataFirmaLiquidazioneAsync(DirEnteGiove, AnnoGestione, IDDocOlimpo, VenereIDDetermina, DataFirma, TipoProvvedimento, NumeroProvvedimento, DataProvvedimento, Nothing)
        End Sub
        
        ''' <summary>
        ''' Eight arguments go into the array in the same order as the blocking
        ''' ImpostaDataFirmaLiquidazione function declares them; swapping two Long values such as
        ''' IDDocOlimpo and VenereIDDetermina would still compile but send the wrong numbers under
        ''' the right names.
        ''' </summary>
        Public Overloads Sub ImpostaDataFirmaLiquidazioneAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal IDDocOlimpo As Long, ByVal VenereIDDetermina As Long, ByVal DataFirma As String, ByVal TipoProvvedimento As String, ByVal NumeroProvvedimento As Long, ByVal DataProvvedimento As String, ByVal userState As Object)
            ' The delegate check makes the first call of this operation also set up the reusable
            ' callback; it is independent of the callbacks of the other operations.
            If (Me.ImpostaDataFirmaLiquidazioneOperationCompleted Is Nothing) Then
                Me.ImpostaDataFirmaLiquidazioneOperationCompleted = AddressOf Me.OnImpostaDataFirmaLiquidazioneOperationCompleted
            End If
            ' The operation name string must match the ImpostaDataFirmaLiquidazione function name
            ' exactly, because that method's attributes drive serialization of the async request.
            Me.InvokeAsync("ImpostaDataFirmaLiquidazione", New Object() {DirEnteGiove, AnnoGestione, IDDocOlimpo, VenereIDDetermina, DataFirma, TipoProvvedimento, NumeroProvvedimento, DataProvvedimento}, Me.ImpostaDataFirmaLiquidazioneOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Mirrors the other completion methods but builds
        ''' ImpostaDataFirmaLiquidazioneCompletedEventArgs, so handlers of this operation receive
        ''' its own args type.
        ''' </summary>
        Private Sub OnImpostaDataFirmaLiquidazioneOperationCompleted(ByVal arg As Object)
            ' When no handler is attached to ImpostaDataFirmaLiquidazioneCompleted, nothing is
            ' raised and the server's reply is lost, even when it reports an error.
            If (Not (Me.ImpostaDataFirmaLiquidazioneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through in that order to the
                ' operation's args constructor.
                RaiseEvent ImpostaDataFirmaLiquidazioneCompleted(Me, New ImpostaDataFirmaLiquidazioneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same header and wrapped-literal binding as the other operations; only the action and the
        ''' operation element name differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.fornitore.example/ElencoCreditori", RequestNamespace:="http://www.fornitore.example/", ResponseNamespace:="http://www.fornitore.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ElencoCreditori(ByVal DirEnteGiove As String, ByVal CodiceCreditore As String, ByVal RagioneSociale As String, ByVal RicercaSuTuttaLaStringa As Boolean, ByVal CodiceFiscaleCreditore As String, ByVal PartitaIVACreditore As String, ByVal SoloAttivi As Boolean) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' The two Boolean flags are serialized as XML boolean values under their parameter
            ' names; empty or Nothing strings among the search fields are sent as the serializer
            ' renders them, with no filtering done here.
            Dim results() As Object = Me.Invoke("ElencoCreditori", New Object() {DirEnteGiove, CodiceCreditore, RagioneSociale, RicercaSuTuttaLaStringa, CodiceFiscaleCreditore, PartitaIVACreditore, SoloAttivi})
            ' An absent result element yields Nothing rather than an empty array, so check for
            ' Nothing before reading Length.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Seven search arguments plus a Nothing userState are forwarded unchanged; no argument is
        ''' validated or trimmed before sending.
        ''' </summary>
        Public Overloads Sub ElencoCreditoriAsync(ByVal DirEnteGiove As String, ByVal CodiceCreditore As String, ByVal RagioneSociale As String, ByVal RicercaSuTuttaLaStringa As Boolean, ByVal CodiceFiscaleCreditore As String, ByVal PartitaIVACreditore As String, ByVal SoloAttivi As Boolean)
            Me.ElencoCreditoriAsync(DirEnteGiove, CodiceCreditore, RagioneSociale, RicercaSuTuttaLaStringa, CodiceFiscaleCreditore, PartitaIVACreditore, SoloAttivi, Nothing)
        End Sub
        
        ''' <summary>
        ''' The array's seven entries must stay aligned with the ElencoCreditori signature, since
        ''' the two Booleans sit at positions four and seven.
        ''' </summary>
        Public Overloads Sub ElencoCreditoriAsync(ByVal DirEnteGiove As String, ByVal CodiceCreditore As String, ByVal RagioneSociale As String, ByVal RicercaSuTuttaLaStringa As Boolean, ByVal CodiceFiscaleCreditore As String, ByVal PartitaIVACreditore As String, ByVal SoloAttivi As Boolean, ByVal userState As Object)
            If (Me.ElencoCreditoriOperationCompleted Is Nothing) Then
                Me.ElencoCreditoriOperationCompleted = AddressOf Me.OnElencoCreditoriOperationCompleted
            End If
            ' The caller regains control immediately; the decoded byte array reaches the handler
            ' through ElencoCreditoriCompletedEventArgs.
            Me.InvokeAsync("ElencoCreditori", New Object() {DirEnteGiove, CodiceCreditore, RagioneSociale, RicercaSuTuttaLaStringa, CodiceFiscaleCreditore, PartitaIVACreditore, SoloAttivi}, Me.ElencoCreditoriOperationCompleted, userState)
        End Sub
        
        Private Sub OnElencoCreditoriOperationCompleted(ByVal arg As Object)
            ' As with the other operations, a missing ElencoCreditoriCompleted handler means the
            ' reply is discarded.
            If (Not (Me.ElencoCreditoriCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ElencoCreditoriCompleted(Me, New ElencoCreditoriCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation name contains an accented character; the action URI, the method name and
        ''' the strings given to Invoke and InvokeAsync must all keep it identical, or the protocol
        ''' cannot match the method and the request goes out under a different name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.fornitore.example/ImpostaEsecutivitàMovimenti", RequestNamespace:="http://www.fornitore.example/", ResponseNamespace:="http://www.fornitore.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaEsecutivitàMovimenti(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal IDOperatoreGiove As Long, ByVal TipoMovVenere As String, ByVal pAnnoMovimento As Integer, ByVal pNumeroMovimento As Long, ByVal pNumeroSubMovimento As Long, ByVal pVenereIDDetermina As Long, ByVal pTipoProvv As String, ByVal pNumProvvedimento As Long, ByVal pDataProvvedimento As String, ByVal pIDMovimentoIntegrazione As Long, ByVal NonModificareStatoMovimento As Boolean) As String
            ' Array order equals the parameter order, for example position five is pAnnoMovimento
            ' and position thirteen is NonModificareStatoMovimento.
            Dim results() As Object = Me.Invoke("ImpostaEsecutivitàMovimenti", New Object() {DirEnteGiove, AnnoGestione, IDOperatoreGiove, TipoMovVenere, pAnnoMovimento, pNumeroMovimento, pNumeroSubMovimento, pVenereIDDetermina, pTipoProvv, pNumProvvedimento, pDataProvvedimento, pIDMovimentoIntegrazione, NonModificareStatoMovimento})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all thirteen values plus Nothing; the event handler therefore sees Nothing as
        ''' UserState.
        ''' </summary>
        Public Overloads Sub ImpostaEsecutivitàMovimentiAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal IDOperatoreGiove As Long, ByVal TipoMovVenere As String, ByVal pAnnoMovimento As Integer, ByVal pNumeroMovimento As Long, ByVal pNumeroSubMovimento As Long, ByVal pVenereIDDetermina As Long, ByVal pTipoProvv As String, ByVal pNumProvvedimento As Long, ByVal pDataProvvedimento As String, ByVal pIDMovimentoIntegrazione As Long, ByVal NonModificareStatoMovimento As Boolean)
            Me.ImpostaEsecutivitàMovimentiAsync(DirEnteGiove, AnnoGestione, IDOperatoreGiove, TipoMovVenere, pAnnoMovimento, pNumeroMovimento, pNumeroSubMovimento, pVenereIDDetermina, pTipoProvv, pNumProvvedimento, pDataProvvedimento, pIDMovimentoIntegrazione, NonModificareStatoMovimento, Nothing)
        End Sub
        
        ''' <summary>
        ''' The extra userState is passed separately to InvokeAsync and is never part of the SOAP
        ''' request itself.
        ''' </summary>
        Public Overloads Sub ImpostaEsecutivitàMovimentiAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal IDOperatoreGiove As Long, ByVal TipoMovVenere As String, ByVal pAnnoMovimento As Integer, ByVal pNumeroMovimento As Long, ByVal pNumeroSubMovimento As Long, ByVal pVenereIDDetermina As Long, ByVal pTipoProvv As String, ByVal pNumProvvedimento As Long, ByVal pDataProvvedimento As String, ByVal pIDMovimentoIntegrazione As Long, ByVal NonModificareStatoMovimento As Boolean, ByVal userState As Object)
            If (Me.ImpostaEsecutivitàMovimentiOperationCompleted Is Nothing) Then
                Me.ImpostaEsecutivitàMovimentiOperationCompleted = AddressOf Me.OnImpostaEsecutivitàMovimentiOperationCompleted
            End If
            ' The object array has thirteen entries, matching the blocking
            ' ImpostaEsecutivitàMovimenti function one to one.
            Me.InvokeAsync("ImpostaEsecutivitàMovimenti", New Object() {DirEnteGiove, AnnoGestione, IDOperatoreGiove, TipoMovVenere, pAnnoMovimento, pNumeroMovimento, pNumeroSubMovimento, pVenereIDDetermina, pTipoProvv, pNumProvvedimento, pDataProvvedimento, pIDMovimentoIntegrazione, NonModificareStatoMovimento}, Me.ImpostaEsecutivitàMovimentiOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the outcome in ImpostaEsecutivitàMovimentiCompletedEventArgs; the two
        ''' accent-bearing operation names use separate delegates and events, so handlers of one
        ''' never see results of the other.
        ''' </summary>
        Private Sub OnImpostaEsecutivitàMovimentiOperationCompleted(ByVal arg As Object)
            If (Not (Me.ImpostaEsecutivitàMovimentiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImpostaEsecutivitàMovimentiCompleted(Me, New ImpostaEsecutivitàMovimentiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding as ImpostaEsecutivitàMovimenti, with its own action and operation element
        ''' name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.fornitore.example/ImpostaEsecutivitàMovimentiDataAttestazione", RequestNamespace:="http://www.fornitore.example/", ResponseNamespace:="http://www.fornitore.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaEsecutivitàMovimentiDataAttestazione(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal IDOperatoreGiove As Long, ByVal TipoMovVenere As String, ByVal pAnnoMovimento As Integer, ByVal pNumeroMovimento As Long, ByVal pNumeroSubMovimento As Long, ByVal pVenereIDDetermina As Long, ByVal pTipoProvv As String, ByVal pNumProvvedimento As Long, ByVal pDataProvvedimento As String, ByVal pIDMovimentoIntegrazione As Long, ByVal NonModificareStatoMovimento As Boolean, ByVal DataAttestazioneComeDataMovimento As String) As String
            ' Fourteen entries: the first thirteen in the same order as
            ' ImpostaEsecutivitàMovimenti, then DataAttestazioneComeDataMovimento.
            Dim results() As Object = Me.Invoke("ImpostaEsecutivitàMovimentiDataAttestazione", New Object() {DirEnteGiove, AnnoGestione, IDOperatoreGiove, TipoMovVenere, pAnnoMovimento, pNumeroMovimento, pNumeroSubMovimento, pVenereIDDetermina, pTipoProvv, pNumProvvedimento, pDataProvvedimento, pIDMovimentoIntegrazione, NonModificareStatoMovimento, DataAttestazioneComeDataMovimento})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards fourteen values and a Nothing userState to the full async overload.
        ''' </summary>
        Public Overloads Sub ImpostaEsecutivitàMovimentiDataAttestazioneAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal IDOperatoreGiove As Long, ByVal TipoMovVenere As String, ByVal pAnnoMovimento As Integer, ByVal pNumeroMovimento As Long, ByVal pNumeroSubMovimento As Long, ByVal pVenereIDDetermina As Long, ByVal pTipoProvv As String, ByVal pNumProvvedimento As Long, ByVal pDataProvvedimento As String, ByVal pIDMovimentoIntegrazione As Long, ByVal NonModificareStatoMovimento As Boolean, ByVal DataAttestazioneComeDataMovimento As String)
            Me.ImpostaEsecutivitàMovimentiDataAttestazioneAsync(DirEnteGiove, AnnoGestione, IDOperatoreGiove, TipoMovVenere, pAnnoMovimento, pNumeroMovimento, pNumeroSubMovimento, pVenereIDDetermina, pTipoProvv, pNumProvvedimento, pDataProvvedimento, pIDMovimentoIntegrazione, NonModificareStatoMovimento, DataAttestazioneComeDataMovimento, Nothing)
        End Sub
        
        ''' <summary>
        ''' Keeps its own delegate, independent of the shorter operation with a similar name.
        ''' </summary>
        Public Overloads Sub ImpostaEsecutivitàMovimentiDataAttestazioneAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal IDOperatoreGiove As Long, ByVal TipoMovVenere As String, ByVal pAnnoMovimento As Integer, ByVal pNumeroMovimento As Long, ByVal pNumeroSubMovimento As Long, ByVal pVenereIDDetermina As Long, ByVal pTipoProvv As String, ByVal pNumProvvedimento As Long, ByVal pDataProvvedimento As String, ByVal pIDMovimentoIntegrazione As Long, ByVal NonModificareStatoMovimento As Boolean, ByVal DataAttestazioneComeDataMovimento As String, ByVal userState As Object)
            If (Me.ImpostaEsecutivitàMovimentiDataAttestazioneOperationCompleted Is Nothing) Then
                Me.ImpostaEsecutivitàMovimentiDataAttestazioneOperationCompleted = AddressOf Me.OnImpostaEsecutivitàMovimentiDataAttestazioneOperationCompleted
            End If
            ' The array must stay fourteen long and in signature order; dropping the last value
            ' would misalign the call against the method's parameter list.
            Me.InvokeAsync("ImpostaEsecutivitàMovimentiDataAttestazione", New Object() {DirEnteGiove, AnnoGestione, IDOperatoreGiove, TipoMovVenere, pAnnoMovimento, pNumeroMovimento, pNumeroSubMovimento, pVenereIDDetermina, pTipoProvv, pNumProvvedimento, pDataProvvedimento, pIDMovimentoIntegrazione, NonModificareStatoMovimento, DataAttestazioneComeDataMovimento}, Me.ImpostaEsecutivitàMovimentiDataAttestazioneOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ImpostaEsecutivitàMovimentiDataAttestazioneCompleted only when subscribed, with
        ''' the same pass-through of result, error, cancel flag and state.
        ''' </summary>
        Private Sub OnImpostaEsecutivitàMovimentiDataAttestazioneOperationCompleted(ByVal arg As Object)
            If (Not (Me.ImpostaEsecutivitàMovimentiDataAttestazioneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImpostaEsecutivitàMovimentiDataAttestazioneCompleted(Me, New ImpostaEsecutivitàMovimentiDataAttestazioneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same header and binding as the other operations, under its own action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.fornitore.example/ElencoAreeGestione", RequestNamespace:="http://www.fornitore.example/", ResponseNamespace:="http://www.fornitore.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ElencoAreeGestione(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Two-element array: DirEnteGiove at index zero, AnnoGestione at index one.
            Dim results() As Object = Me.Invoke("ElencoAreeGestione", New Object() {DirEnteGiove, AnnoGestione})
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub ElencoAreeGestioneAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long)
            Me.ElencoAreeGestioneAsync(DirEnteGiove, AnnoGestione, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds OnElencoAreeGestioneOperationCompleted on the first async call, then starts
        ''' the call.
        ''' </summary>
        Public Overloads Sub ElencoAreeGestioneAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal userState As Object)
            If (Me.ElencoAreeGestioneOperationCompleted Is Nothing) Then
                Me.ElencoAreeGestioneOperationCompleted = AddressOf Me.OnElencoAreeGestioneOperationCompleted
            End If
            Me.InvokeAsync("ElencoAreeGestione", New Object() {DirEnteGiove, AnnoGestione}, Me.ElencoAreeGestioneOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the decoded byte array, error, cancel flag and state to
        ''' ElencoAreeGestioneCompletedEventArgs.
        ''' </summary>
        Private Sub OnElencoAreeGestioneOperationCompleted(ByVal arg As Object)
            If (Not (Me.ElencoAreeGestioneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ElencoAreeGestioneCompleted(Me, New ElencoAreeGestioneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding as the rest; the single result is a plain string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.fornitore.example/CastellettoVenere", RequestNamespace:="http://www.fornitore.example/", ResponseNamespace:="http://www.fornitore.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CastellettoVenere(ByVal GioveFZ82INI As String, ByVal AnnoGestione As Integer, ByVal DirEnteGiove As String) As String
            ' The array follows this method's own order, GioveFZ82INI, AnnoGestione, DirEnteGiove,
            ' not the DirEnteGiove-first order used elsewhere.
            Dim results() As Object = Me.Invoke("CastellettoVenere", New Object() {GioveFZ82INI, AnnoGestione, DirEnteGiove})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the three values with a Nothing userState.
        ''' </summary>
        Public Overloads Sub CastellettoVenereAsync(ByVal GioveFZ82INI As String, ByVal AnnoGestione As Integer, ByVal DirEnteGiove As String)
            Me.CastellettoVenereAsync(GioveFZ82INI, AnnoGestione, DirEnteGiove, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call asynchronously after ensuring the reusable callback exists.
        ''' </summary>
        Public Overloads Sub CastellettoVenereAsync(ByVal GioveFZ82INI As String, ByVal AnnoGestione As Integer, ByVal DirEnteGiove As String, ByVal userState As Object)
            If (Me.CastellettoVenereOperationCompleted Is Nothing) Then
                Me.CastellettoVenereOperationCompleted = AddressOf Me.OnCastellettoVenereOperationCompleted
            End If
            Me.InvokeAsync("CastellettoVenere", New Object() {GioveFZ82INI, AnnoGestione, DirEnteGiove}, Me.CastellettoVenereOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CastellettoVenereCompleted when subscribed; otherwise the string result is
        ''' discarded.
        ''' </summary>
        Private Sub OnCastellettoVenereOperationCompleted(ByVal arg As Object)
            If (Not (Me.CastellettoVenereCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CastellettoVenereCompleted(Me, New CastellettoVenereCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding under the ElencoProvvedimenti action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.fornitore.example/ElencoProvvedimenti", RequestNamespace:="http://www.fornitore.example/", ResponseNamespace:="http://www.fornitore.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ElencoProvvedimenti(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Sends DirEnteGiove and AnnoGestione in that order.
            Dim results() As Object = Me.Invoke("ElencoProvvedimenti", New Object() {DirEnteGiove, AnnoGestione})
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub ElencoProvvedimentiAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long)
            Me.ElencoProvvedimentiAsync(DirEnteGiove, AnnoGestione, Nothing)
        End Sub
        
        ''' <summary>
        ''' Sets up the callback once, then sends the two values asynchronously.
        ''' </summary>
        Public Overloads Sub ElencoProvvedimentiAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal userState As Object)
            If (Me.ElencoProvvedimentiOperationCompleted Is Nothing) Then
                Me.ElencoProvvedimentiOperationCompleted = AddressOf Me.OnElencoProvvedimentiOperationCompleted
            End If
            Me.InvokeAsync("ElencoProvvedimenti", New Object() {DirEnteGiove, AnnoGestione}, Me.ElencoProvvedimentiOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the completed call's outcome on to ElencoProvvedimentiCompleted subscribers, if
        ''' there are any.
        ''' </summary>
        Private Sub OnElencoProvvedimentiOperationCompleted(ByVal arg As Object)
            If (Not (Me.ElencoProvvedimentiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ElencoProvvedimentiCompleted(Me, New ElencoProvvedimentiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same header and binding as the rest.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.fornitore.example/ControllaAbilitazioniTokenBDAP", RequestNamespace:="http://www.fornitore.example/", ResponseNamespace:="http://www.fornitore.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ControllaAbilitazioniTokenBDAP(ByVal DirEnte As String, ByVal IDOperatoreGiove As Long, ByVal IDSessioneLogin As Long) As String
            ' The three values go out in the order DirEnte, IDOperatoreGiove, IDSessioneLogin; the
            ' string result is returned unparsed.
            Dim results() As Object = Me.Invoke("ControllaAbilitazioniTokenBDAP", New Object() {DirEnte, IDOperatoreGiove, IDSessioneLogin})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub ControllaAbilitazioniTokenBDAPAsync(ByVal DirEnte As String, ByVal IDOperatoreGiove As Long, ByVal IDSessioneLogin As Long)
            Me.ControllaAbilitazioniTokenBDAPAsync(DirEnte, IDOperatoreGiove, IDSessioneLogin, Nothing)
        End Sub
        
        ''' <summary>
        ''' Its delegate and event are separate from those of ControllaAbilitazioniTokenCALLISTO
        ''' despite the identical signature.
        ''' </summary>
        Public Overloads Sub ControllaAbilitazioniTokenBDAPAsync(ByVal DirEnte As String, ByVal IDOperatoreGiove As Long, ByVal IDSessioneLogin As Long, ByVal userState As Object)
            If (Me.ControllaAbilitazioniTokenBDAPOperationCompleted Is Nothing) Then
                Me.ControllaAbilitazioniTokenBDAPOperationCompleted = AddressOf Me.OnControllaAbilitazioniTokenBDAPOperationCompleted
            End If
            Me.InvokeAsync("ControllaAbilitazioniTokenBDAP", New Object() {DirEnte, IDOperatoreGiove, IDSessioneLogin}, Me.ControllaAbilitazioniTokenBDAPOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ControllaAbilitazioniTokenBDAPCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnControllaAbilitazioniTokenBDAPOperationCompleted(ByVal arg As Object)
            If (Not (Me.ControllaAbilitazioniTokenBDAPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ControllaAbilitazioniTokenBDAPCompleted(Me, New ControllaAbilitazioniTokenBDAPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding, with its own action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.fornitore.example/ControllaAbilitazioniTokenCALLISTO", RequestNamespace:="http://www.fornitore.example/", ResponseNamespace:="http://www.fornitore.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ControllaAbilitazioniTokenCALLISTO(ByVal DirEnte As String, ByVal IDOperatoreGiove As Long, ByVal IDSessioneLogin As Long) As String
            ' The operation name string here selects which remote check runs, so copying code
            ' between the two token methods needs this string updated too.
            Dim results() As Object = Me.Invoke("ControllaAbilitazioniTokenCALLISTO", New Object() {DirEnte, IDOperatoreGiove, IDSessioneLogin})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub ControllaAbilitazioniTokenCALLISTOAsync(ByVal DirEnte As String, ByVal IDOperatoreGiove As Long, ByVal IDSessioneLogin As Long)
            Me.ControllaAbilitazioniTokenCALLISTOAsync(DirEnte, IDOperatoreGiove, IDSessioneLogin, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates its own callback delegate and starts the asynchronous call.
        ''' </summary>
        Public Overloads Sub ControllaAbilitazioniTokenCALLISTOAsync(ByVal DirEnte As String, ByVal IDOperatoreGiove As Long, ByVal IDSessioneLogin As Long, ByVal userState As Object)
            If (Me.ControllaAbilitazioniTokenCALLISTOOperationCompleted Is Nothing) Then
                Me.ControllaAbilitazioniTokenCALLISTOOperationCompleted = AddressOf Me.OnControllaAbilitazioniTokenCALLISTOOperationCompleted
            End If
            Me.InvokeAsync("ControllaAbilitazioniTokenCALLISTO", New Object() {DirEnte, IDOperatoreGiove, IDSessioneLogin}, Me.ControllaAbilitazioniTokenCALLISTOOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the outcome on to ControllaAbilitazioniTokenCALLISTOCompleted subscribers.
        ''' </summary>
        Private Sub OnControllaAbilitazioniTokenCALLISTOOperationCompleted(ByVal arg As Object)
            If (Not (Me.ControllaAbilitazioniTokenCALLISTOCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ControllaAbilitazioniTokenCALLISTOCompleted(Me, New ControllaAbilitazioniTokenCALLISTOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same header and binding, under this operation's action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.fornitore.example/ImpostaDataPubblicazioneOrdinativoDaSaturn", RequestNamespace:="http://www.fornitore.example/", ResponseNamespace:="http://www.fornitore.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaDataPubblicazioneOrdinativoDaSaturn(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal IDOrdinativo As Long, ByVal DataPubblicazione As String) As String
            ' Array order is DirEnteGiove, AnnoGestione, IDOrdinativo, DataPubblicazione.
            Dim results() As Object = Me.Invoke("ImpostaDataPubblicazioneOrdinativoDaSaturn", New Object() {DirEnteGiove, AnnoGestione, IDOrdinativo, DataPubblicazione})
            ' The service's string reply is returned as is.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the four values and a Nothing userState to the overload that takes userState.
        ''' </summary>
        Public Overloads Sub ImpostaDataPubblicazioneOrdinativoDaSaturnAsync(ByVal DirEnteGiove As String, ByVal AnnoGestione As Long, ByVal IDOrdinativo As Long, ByVal DataPubblicazione As String)
            Me.ImpostaDataPubblicazioneOrdinativoDaSaturnAsync(DirEnteGiove, AnnoGestione, IDOrdinativo, DataPubblicazione, Nothing)
        End Sub
        
    End Class
    
End Namespace
