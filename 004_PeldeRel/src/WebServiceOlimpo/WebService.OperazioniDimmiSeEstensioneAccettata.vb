' Calls remote SOAP operations, each through a group of members: a blocking function, two Async
' overloads and a private completion handler. The blocking function packs its arguments into an
' object array in declared order and passes them to the base Invoke. Invoke sends a
' document/literal wrapped request and returns the reply as an object array, whose first element
' is cast to the declared return type. The Async overloads create one callback delegate per
' operation on first use, keep it in a field, and hand it to InvokeAsync. When a call ends, the
' handler copies the base completion data into that operation's own event args and raises its
' Completed event. CancelAsync stops a pending async call by the userState it was started with,
' and IsLocalFileSystemWebService classifies a URL as local by host name and port.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceOlimpo
    
    Partial Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Sends NomeFile and returns the Boolean from the reply. This operation and
        ''' ControlloFileUpload are the only ones here without a SoapHeaderAttribute, so no
        ''' AuthenticationValue header goes with either request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/DimmiSeEstensioneAccettata", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DimmiSeEstensioneAccettata(ByVal NomeFile As String) As Boolean
            ' Invoke finds this proxy method by the name passed here and reads its SOAP
            ' attributes, so the string must stay equal to the function name, or the call fails at
            ' run time. Server faults surface from this call as SoapException, and transport
            ' failures as WebException.
            Dim results() As Object = Me.Invoke("DimmiSeEstensioneAccettata", New Object() {NomeFile})
            ' results(0) is the deserialized return value. If it were Nothing, CType to Boolean
            ' would give False rather than throw, so a False result does not prove that the server
            ' answered False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState. The Completed event then carries Nothing as
        ''' UserState, so overlapping calls of this operation can't be told apart by it.
        ''' </summary>
        Public Overloads Sub DimmiSeEstensioneAccettataAsync(ByVal NomeFile As String)
            Me.DimmiSeEstensioneAccettataAsync(NomeFile, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies this call to CancelAsync and to the event handler. Calls that must
        ''' be outstanding at the same time should each get a distinct object.
        ''' </summary>
        Public Overloads Sub DimmiSeEstensioneAccettataAsync(ByVal NomeFile As String, ByVal userState As Object)
            ' The delegate is built on the first async call and reused for every later one, so all
            ' async calls of this operation share one callback that points at the handler below.
            If (Me.DimmiSeEstensioneAccettataOperationCompleted Is Nothing) Then
                Me.DimmiSeEstensioneAccettataOperationCompleted = AddressOf Me.OnDimmiSeEstensioneAccettataOperationCompleted
            End If
            ' InvokeAsync returns at once. The base class later calls the stored delegate with an
            ' InvokeCompletedEventArgs, on the synchronization context that was current when the
            ' call started, so a call begun on a UI thread completes on that thread.
            Me.InvokeAsync("DimmiSeEstensioneAccettata", New Object() {NomeFile}, Me.DimmiSeEstensioneAccettataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished async call, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnDimmiSeEstensioneAccettataOperationCompleted(ByVal arg As Object)
            ' DimmiSeEstensioneAccettataCompletedEvent is the delegate field that VB keeps behind
            ' the DimmiSeEstensioneAccettataCompleted event. With no handler attached, the result,
            ' any error and any cancellation are all dropped without notice.
            If (Not (Me.DimmiSeEstensioneAccettataCompletedEvent) Is Nothing) Then
                ' The cast holds because the base class passes an InvokeCompletedEventArgs to
                ' every completion delegate registered through InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors are not thrown here. They travel in Error, next to Cancelled and
                ' UserState, so handlers must check those before they use the result.
                RaiseEvent DimmiSeEstensioneAccettataCompleted(Me, New DimmiSeEstensioneAccettataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SoapHeaderAttribute makes Invoke write the value of the AuthenticationValue member
        ''' as a SOAP header, read when the call is made, so set it before calling. pSessionID still
        ''' travels as an ordinary parameter besides that header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/AggiornaDataDocumento", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AggiornaDataDocumento(ByVal pSessionID As String, ByVal pIDDocumento As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As Boolean
            ' The array is typed Object, so swapping two same-typed arguments, such as pCodEnte
            ' and pCodAmbiente, compiles fine and sends the values in the wrong elements. The
            ' order here must follow the parameter list.
            Dim results() As Object = Me.Invoke("AggiornaDataDocumento", New Object() {pSessionID, pIDDocumento, pCodEnte, pCodAmbiente})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Convenience overload. The result arrives only through AggiornaDataDocumentoCompleted,
        ''' never as a return value.
        ''' </summary>
        Public Overloads Sub AggiornaDataDocumentoAsync(ByVal pSessionID As String, ByVal pIDDocumento As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            Me.AggiornaDataDocumentoAsync(pSessionID, pIDDocumento, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        Public Overloads Sub AggiornaDataDocumentoAsync(ByVal pSessionID As String, ByVal pIDDocumento As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            ' Same lazy set-up as the other operations: the field keeps the delegate once it has
            ' been created, and every later call reuses it.
            If (Me.AggiornaDataDocumentoOperationCompleted Is Nothing) Then
                Me.AggiornaDataDocumentoOperationCompleted = AddressOf Me.OnAggiornaDataDocumentoOperationCompleted
            End If
            ' The four values are captured in the array when the call starts. Changing the
            ' caller's variables afterwards has no effect on the request in flight.
            Me.InvokeAsync("AggiornaDataDocumento", New Object() {pSessionID, pIDDocumento, pCodEnte, pCodAmbiente}, Me.AggiornaDataDocumentoOperationCompleted, userState)
        End Sub
        
        Private Sub OnAggiornaDataDocumentoOperationCompleted(ByVal arg As Object)
            ' With no AggiornaDataDocumentoCompleted handler, a failed update is lost silently.
            ' Attach a handler before starting the call if failures matter.
            If (Not (Me.AggiornaDataDocumentoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean result is read from the new event args, not from invokeArgs
                ' directly.
                RaiseEvent AggiornaDataDocumentoCompleted(Me, New AggiornaDataDocumentoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Needs the AuthenticationValue header like AggiornaDataDocumento. It takes pIDOlimpoDoc
        ''' as a Long and returns a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/ElencoDocumentiCorrelati", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ElencoDocumentiCorrelati(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As System.Data.DataSet
            ' Same four-argument shape as AggiornaDataDocumento, but under a different operation
            ' name and action.
            Dim results() As Object = Me.Invoke("ElencoDocumentiCorrelati", New Object() {pSessionID, pIDOlimpoDoc, pCodEnte, pCodAmbiente})
            ' The DataSet is rebuilt from the schema and rows carried in the reply, so each call
            ' yields its own instance. If results(0) is Nothing, CType passes Nothing through to
            ' the caller.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub ElencoDocumentiCorrelatiAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            Me.ElencoDocumentiCorrelatiAsync(pSessionID, pIDOlimpoDoc, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState goes to InvokeAsync unchanged and comes back as UserState in
        ''' ElencoDocumentiCorrelatiCompleted.
        ''' </summary>
        Public Overloads Sub ElencoDocumentiCorrelatiAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            If (Me.ElencoDocumentiCorrelatiOperationCompleted Is Nothing) Then
                Me.ElencoDocumentiCorrelatiOperationCompleted = AddressOf Me.OnElencoDocumentiCorrelatiOperationCompleted
            End If
            Me.InvokeAsync("ElencoDocumentiCorrelati", New Object() {pSessionID, pIDOlimpoDoc, pCodEnte, pCodAmbiente}, Me.ElencoDocumentiCorrelatiOperationCompleted, userState)
        End Sub
        
        Private Sub OnElencoDocumentiCorrelatiOperationCompleted(ByVal arg As Object)
            If (Not (Me.ElencoDocumentiCorrelatiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet in Results is handed on as it is, and reading it is only meaningful
                ' when Error is Nothing and Cancelled is False.
                RaiseEvent ElencoDocumentiCorrelatiCompleted(Me, New ElencoDocumentiCorrelatiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request has exactly the same shape as ElencoDocumentiCorrelati. Only the action and
        ''' the name passed to Invoke tell the two apart, so a mix-up between the two strings would
        ''' silently call the other operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/ElencoDocumentiProcesso", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ElencoDocumentiProcesso(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As System.Data.DataSet
            ' The name here must match both this function and the action's last segment above.
            Dim results() As Object = Me.Invoke("ElencoDocumentiProcesso", New Object() {pSessionID, pIDOlimpoDoc, pCodEnte, pCodAmbiente})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub ElencoDocumentiProcessoAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            Me.ElencoDocumentiProcessoAsync(pSessionID, pIDOlimpoDoc, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns. The DataSet arrives later through
        ''' ElencoDocumentiProcessoCompleted.
        ''' </summary>
        Public Overloads Sub ElencoDocumentiProcessoAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            If (Me.ElencoDocumentiProcessoOperationCompleted Is Nothing) Then
                Me.ElencoDocumentiProcessoOperationCompleted = AddressOf Me.OnElencoDocumentiProcessoOperationCompleted
            End If
            Me.InvokeAsync("ElencoDocumentiProcesso", New Object() {pSessionID, pIDOlimpoDoc, pCodEnte, pCodAmbiente}, Me.ElencoDocumentiProcessoOperationCompleted, userState)
        End Sub
        
        Private Sub OnElencoDocumentiProcessoOperationCompleted(ByVal arg As Object)
            If (Not (Me.ElencoDocumentiProcessoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ElencoDocumentiProcessoCompleted(Me, New ElencoDocumentiProcessoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends two path strings as plain text. Nothing on this side checks them or touches the
        ''' file system, so they must be meaningful to the remote side, and the String reply is
        ''' returned as it is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/CreaPdfSenzaRecord", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreaPdfSenzaRecord(ByVal pSessionID As String, ByVal pPercorsoFileDaConvertire As String, ByVal pPercorsoFileConvertito As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As String
            ' Five strings in fixed order: session, source path, target path, then the two codes.
            ' A swap of the two paths would compile and go unnoticed until the server acts on
            ' them.
            Dim results() As Object = Me.Invoke("CreaPdfSenzaRecord", New Object() {pSessionID, pPercorsoFileDaConvertire, pPercorsoFileConvertito, pCodEnte, pCodAmbiente})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState, so the result can only be matched to its call by
        ''' order or by other means.
        ''' </summary>
        Public Overloads Sub CreaPdfSenzaRecordAsync(ByVal pSessionID As String, ByVal pPercorsoFileDaConvertire As String, ByVal pPercorsoFileConvertito As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            Me.CreaPdfSenzaRecordAsync(pSessionID, pPercorsoFileDaConvertire, pPercorsoFileConvertito, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        Public Overloads Sub CreaPdfSenzaRecordAsync(ByVal pSessionID As String, ByVal pPercorsoFileDaConvertire As String, ByVal pPercorsoFileConvertito As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            If (Me.CreaPdfSenzaRecordOperationCompleted Is Nothing) Then
                Me.CreaPdfSenzaRecordOperationCompleted = AddressOf Me.OnCreaPdfSenzaRecordOperationCompleted
            End If
            Me.InvokeAsync("CreaPdfSenzaRecord", New Object() {pSessionID, pPercorsoFileDaConvertire, pPercorsoFileConvertito, pCodEnte, pCodAmbiente}, Me.CreaPdfSenzaRecordOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreaPdfSenzaRecordOperationCompleted(ByVal arg As Object)
            ' As for the other operations, the event is raised only when at least one handler is
            ' attached.
            If (Not (Me.CreaPdfSenzaRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreaPdfSenzaRecordCompleted(Me, New CreaPdfSenzaRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Seven arguments of mixed types. pTipoTesto is an Integer, pIDAtto a Long and
        ''' pVediTuttiCampi a Boolean, and each is boxed into the array and serialized as that type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GetCampiTestoBaseList", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCampiTestoBaseList(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As String()
            ' Boxing keeps the declared type, so passing an Integer where the Long pIDAtto sits
            ' would still be sent with its own type. The values come from the typed parameters,
            ' which avoids this.
            Dim results() As Object = Me.Invoke("GetCampiTestoBaseList", New Object() {pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnte, pCodAmbiente})
            ' CType passes a Nothing array through unchanged, so callers should handle Nothing as
            ' well as an empty array.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetCampiTestoBaseListAsync(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            Me.GetCampiTestoBaseListAsync(pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        ''' <summary>
        ''' The longest Async overload so far. The eighth parameter is userState and is not sent to
        ''' the server.
        ''' </summary>
        Public Overloads Sub GetCampiTestoBaseListAsync(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            If (Me.GetCampiTestoBaseListOperationCompleted Is Nothing) Then
                Me.GetCampiTestoBaseListOperationCompleted = AddressOf Me.OnGetCampiTestoBaseListOperationCompleted
            End If
            Me.InvokeAsync("GetCampiTestoBaseList", New Object() {pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnte, pCodAmbiente}, Me.GetCampiTestoBaseListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCampiTestoBaseListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCampiTestoBaseListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCampiTestoBaseListCompleted(Me, New GetCampiTestoBaseListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Eight arguments: three text filters, the Boolean RicercaStringa, the Integer TopQuery,
        ''' then the session-independent codes. Only the values in the array reach the server, and
        ''' userState in the Async form stays local.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/Selene_ElencoSoggettiRubrica", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Selene_ElencoSoggettiRubrica(ByVal pSessionID As String, ByVal DebitRagSocCognome As String, ByVal DebitNome As String, ByVal DebitCodFiscale As String, ByVal RicercaStringa As Boolean, ByVal TopQuery As Integer, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As System.Data.DataSet
            ' The three filter strings are all String, so the compiler can't catch them being
            ' reordered in this array. Keep the order identical to the parameter list.
            Dim results() As Object = Me.Invoke("Selene_ElencoSoggettiRubrica", New Object() {pSessionID, DebitRagSocCognome, DebitNome, DebitCodFiscale, RicercaStringa, TopQuery, pCodEnte, pCodAmbiente})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Selene_ElencoSoggettiRubricaAsync(ByVal pSessionID As String, ByVal DebitRagSocCognome As String, ByVal DebitNome As String, ByVal DebitCodFiscale As String, ByVal RicercaStringa As Boolean, ByVal TopQuery As Integer, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            Me.Selene_ElencoSoggettiRubricaAsync(pSessionID, DebitRagSocCognome, DebitNome, DebitCodFiscale, RicercaStringa, TopQuery, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        ''' <summary>
        ''' The same array appears here as in the blocking call. A change to one must be mirrored in
        ''' the other, or the two paths send different requests.
        ''' </summary>
        Public Overloads Sub Selene_ElencoSoggettiRubricaAsync(ByVal pSessionID As String, ByVal DebitRagSocCognome As String, ByVal DebitNome As String, ByVal DebitCodFiscale As String, ByVal RicercaStringa As Boolean, ByVal TopQuery As Integer, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            If (Me.Selene_ElencoSoggettiRubricaOperationCompleted Is Nothing) Then
                Me.Selene_ElencoSoggettiRubricaOperationCompleted = AddressOf Me.OnSelene_ElencoSoggettiRubricaOperationCompleted
            End If
            Me.InvokeAsync("Selene_ElencoSoggettiRubrica", New Object() {pSessionID, DebitRagSocCognome, DebitNome, DebitCodFiscale, RicercaStringa, TopQuery, pCodEnte, pCodAmbiente}, Me.Selene_ElencoSoggettiRubricaOperationCompleted, userState)
        End Sub
        
        Private Sub OnSelene_ElencoSoggettiRubricaOperationCompleted(ByVal arg As Object)
            If (Not (Me.Selene_ElencoSoggettiRubricaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the DataSet exactly as deserialized, and is Nothing when the
                ' server returned no element.
                RaiseEvent Selene_ElencoSoggettiRubricaCompleted(Me, New Selene_ElencoSoggettiRubricaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' No SOAP header is attached. FileSize is declared String, so a numeric size must be
        ''' formatted to text by the caller before the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/ControlloFileUpload", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ControlloFileUpload(ByVal NomeFile As String, ByVal FileSize As String) As String
            ' Two string arguments, NomeFile first. The String reply is returned without any
            ' checks or parsing.
            Dim results() As Object = Me.Invoke("ControlloFileUpload", New Object() {NomeFile, FileSize})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ControlloFileUploadAsync(ByVal NomeFile As String, ByVal FileSize As String)
            Me.ControlloFileUploadAsync(NomeFile, FileSize, Nothing)
        End Sub
        
        ''' <summary>
        ''' Works like the other Async overloads. The String result arrives through
        ''' ControlloFileUploadCompleted.
        ''' </summary>
        Public Overloads Sub ControlloFileUploadAsync(ByVal NomeFile As String, ByVal FileSize As String, ByVal userState As Object)
            If (Me.ControlloFileUploadOperationCompleted Is Nothing) Then
                Me.ControlloFileUploadOperationCompleted = AddressOf Me.OnControlloFileUploadOperationCompleted
            End If
            Me.InvokeAsync("ControlloFileUpload", New Object() {NomeFile, FileSize}, Me.ControlloFileUploadOperationCompleted, userState)
        End Sub
        
        Private Sub OnControlloFileUploadOperationCompleted(ByVal arg As Object)
            If (Not (Me.ControlloFileUploadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ControlloFileUploadCompleted(Me, New ControlloFileUploadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The XmlElementAttribute with base64Binary makes FileBinario go out as base64 text inside
        ''' its element. Four characters are written per three bytes, so a 3,000,000-byte array
        ''' becomes about 4,000,000 characters of request body, all built in memory.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GartevexConnecting", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String
            ' The whole FileBinario array is encoded within this single request. There is no
            ' chunking, so memory use and request size grow with the file.
            Dim results() As Object = Me.Invoke("GartevexConnecting", New Object() {pConnectingString, FileBinario})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GartevexConnectingAsync(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnectingAsync(pConnectingString, FileBinario, Nothing)
        End Sub
        
        ''' <summary>
        ''' The byte array is captured in the array passed to InvokeAsync. Changing its contents
        ''' before the request has been sent could change what is uploaded.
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
                ' The String reply from GartevexConnecting is carried in Results and reaches
                ' handlers through GartevexConnectingCompletedEventArgs.
                RaiseEvent GartevexConnectingCompleted(Me, New GartevexConnectingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GartevexConnecting_1", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_1(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As Boolean
            ' The request has the same shape as GartevexConnecting and goes under another
            ' operation name. Only the action and the Boolean return type differ.
            Dim results() As Object = Me.Invoke("GartevexConnecting_1", New Object() {pConnectingString, FileBinario})
            ' A Nothing result would become False through CType, the same as for
            ' DimmiSeEstensioneAccettata.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub GartevexConnecting_1Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_1Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate field is separate from GartevexConnecting's, so the handlers of the two
        ''' variants never receive each other's results.
        ''' </summary>
        Public Overloads Sub GartevexConnecting_1Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_1OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_1OperationCompleted = AddressOf Me.OnGartevexConnecting_1OperationCompleted
            End If
            Me.InvokeAsync("GartevexConnecting_1", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_1OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_1OperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnecting_1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args type is specific to this variant, so a handler written for
                ' GartevexConnectingCompleted can't be reused here unchanged.
                RaiseEvent GartevexConnecting_1Completed(Me, New GartevexConnecting_1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GartevexConnecting_2", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_2(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' The request shape is again the same as GartevexConnecting. The reply is base64 as
            ' well and is decoded into a Byte array.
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
            ' Same upload as the other variants. The decoded Byte array reply arrives later
            ' through GartevexConnecting_2Completed.
            Me.InvokeAsync("GartevexConnecting_2", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnecting_2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_2Completed(Me, New GartevexConnecting_2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A fourth variant with the same request as GartevexConnecting, whose reply is read as a
        ''' DataSet. The operation name alone decides which reply shape the server sends.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GartevexConnecting_3", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_3(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GartevexConnecting_3", New Object() {pConnectingString, FileBinario})
            ' A missing reply element gives Nothing here rather than an empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_3Async(pConnectingString, FileBinario, Nothing)
        End Sub
        
        Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_3OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_3OperationCompleted = AddressOf Me.OnGartevexConnecting_3OperationCompleted
            End If
            ' Each GartevexConnecting variant keeps its own completion field and event, so several
            ' variants may be pending at once without sharing a callback.
            Me.InvokeAsync("GartevexConnecting_3", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_3OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_3OperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnecting_3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_3Completed(Me, New GartevexConnecting_3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The last variant of the same request, returning a String array. As elsewhere, CType
        ''' passes Nothing through unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GartevexConnecting_4", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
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
            ' The same pConnectingString and FileBinario order as every other variant. A change to
            ' the request shape would have to be repeated across all five.
            Me.InvokeAsync("GartevexConnecting_4", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_4OperationCompleted, userState)
        End Sub
        
        Private Sub OnGartevexConnecting_4OperationCompleted(ByVal arg As Object)
            If (Not (Me.GartevexConnecting_4CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get the String array through GartevexConnecting_4CompletedEventArgs
                ' once Error and Cancelled have been checked.
                RaiseEvent GartevexConnecting_4Completed(Me, New GartevexConnecting_4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base member of the same signature, but the body only calls MyBase, so
        ''' behaviour is the base class's. The pending call started with this same userState object
        ''' is cancelled, and its Completed event reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for an absolute URL whose host is localhost and whose port is 1024 or
        ''' higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and the empty-string instance return False before the Uri constructor, which
            ' would throw on them, is reached.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed url makes this constructor throw UriFormatException. It is
            ' not caught here and reaches the caller.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
