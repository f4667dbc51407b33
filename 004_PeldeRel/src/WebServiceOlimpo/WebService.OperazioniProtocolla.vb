' Calls a set of remote SOAP operations over HTTP, each in up to three forms: a blocking function
' that passes its arguments to Invoke and casts the first result, a pair of async overloads that
' start the same call through InvokeAsync, and a private completion handler that wraps the outcome
' in an operation-specific event args object and raises the matching Completed event. The string
' passed to Invoke or InvokeAsync must equal the blocking function's name, because the base class
' finds that function's SOAP attributes and parameter list by that name; the async path relies on
' the same metadata. Per-operation callback fields are created lazily and reused, and the
' AuthenticationValue member is sent as a SOAP header with each call that carries the header
' attribute.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceOlimpo
    
    Partial Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Runs once per finished AggiornaCampiAsync call, on the context captured when the call
        ''' started (the UI thread in a Windows Forms app), and turns the base class's generic
        ''' completion data into the typed event.
        ''' </summary>
        Private Sub OnAggiornaCampiOperationCompleted(ByVal arg As Object)
            ' AggiornaCampiCompletedEvent is the hidden backing field of the
            ' AggiornaCampiCompleted event, so it is Nothing when no handler is attached; in that
            ' case the result is dropped and no event args object is built.
            If (Not (Me.AggiornaCampiCompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands its callback an InvokeCompletedEventArgs boxed as
                ' Object, so this cast does not fail for callbacks started by this class.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error holds any SOAP fault or transport exception instead of it being thrown, so
                ' handlers must check Error and Cancelled before reading the result; UserState is
                ' the object given to the async call and tells concurrent calls apart.
                RaiseEvent AggiornaCampiCompleted(Me, New AggiornaCampiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The header attribute makes the base class read the AuthenticationValue member at call
        ''' time and serialize it into the SOAP header, so that member must be set before calling;
        ''' the document attribute fixes the SOAPAction and wraps the parameters in a request
        ''' element named after the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/Protocolla", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Protocolla(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFileRiferimento As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As String
            ' The base class maps the array to the method's parameters by position, so the order
            ' here must match the signature exactly; a SOAP fault surfaces as a SoapException and
            ' a network failure as a WebException, both thrown to the caller.
            Dim results() As Object = Me.Invoke("Protocolla", New Object() {pSessionID, pIDOlimpoDoc, pIDOlimpoDocFileRiferimento, pCodEnte, pCodAmbiente})
            ' Element 0 of the results array is the deserialized return value; any further
            ' elements would be out or ByRef parameters, which this operation has none of.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload with no user state; the call cannot then be singled out through
        ''' CancelAsync or matched by UserState in the Completed handler.
        ''' </summary>
        Public Overloads Sub ProtocollaAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFileRiferimento As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            Me.ProtocollaAsync(pSessionID, pIDOlimpoDoc, pIDOlimpoDocFileRiferimento, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        Public Overloads Sub ProtocollaAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFileRiferimento As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            ' The callback delegate is created only on the first async call and kept in the field,
            ' so later calls reuse one delegate instance per client object.
            If (Me.ProtocollaOperationCompleted Is Nothing) Then
                Me.ProtocollaOperationCompleted = AddressOf Me.OnProtocollaOperationCompleted
            End If
            ' Returns at once; the result arrives only through OnProtocollaOperationCompleted and
            ' the ProtocollaCompleted event, never as a return value here.
            Me.InvokeAsync("Protocolla", New Object() {pSessionID, pIDOlimpoDoc, pIDOlimpoDocFileRiferimento, pCodEnte, pCodAmbiente}, Me.ProtocollaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other handlers: nothing happens unless ProtocollaCompleted has a
        ''' subscriber.
        ''' </summary>
        Private Sub OnProtocollaOperationCompleted(ByVal arg As Object)
            If (Not (Me.ProtocollaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string result stays inside Results(0); the typed event args object is the
                ' only way a handler reaches it.
                RaiseEvent ProtocollaCompleted(Me, New ProtocollaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Seven parameters travel in this fixed order, and both Long values are sent as XML
        ''' integers; the reply is a string returned as is, with no parsing on this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/RinominaFileOlimpo", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RinominaFileOlimpo(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFileRiferimento As Long, ByVal pNuovaDescrizioneFile As String, ByVal pNuovoProgressivoFile As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As String
            ' Renaming the function without changing this string would make the base class look up
            ' a method that no longer exists and fail at run time.
            Dim results() As Object = Me.Invoke("RinominaFileOlimpo", New Object() {pSessionID, pIDOlimpoDoc, pIDOlimpoDocFileRiferimento, pNuovaDescrizioneFile, pNuovoProgressivoFile, pCodEnte, pCodAmbiente})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Delegates to the full overload with Nothing as user state.
        ''' </summary>
        Public Overloads Sub RinominaFileOlimpoAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFileRiferimento As Long, ByVal pNuovaDescrizioneFile As String, ByVal pNuovoProgressivoFile As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            Me.RinominaFileOlimpoAsync(pSessionID, pIDOlimpoDoc, pIDOlimpoDocFileRiferimento, pNuovaDescrizioneFile, pNuovoProgressivoFile, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same parameter list as the blocking call plus userState, which is kept with the pending
        ''' request and handed back in the completion event.
        ''' </summary>
        Public Overloads Sub RinominaFileOlimpoAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFileRiferimento As Long, ByVal pNuovaDescrizioneFile As String, ByVal pNuovoProgressivoFile As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            ' Lazy creation of the shared RinominaFileOlimpo callback, as for the other
            ' operations.
            If (Me.RinominaFileOlimpoOperationCompleted Is Nothing) Then
                Me.RinominaFileOlimpoOperationCompleted = AddressOf Me.OnRinominaFileOlimpoOperationCompleted
            End If
            ' The argument array must repeat the blocking function's parameter order, since the
            ' metadata used for serialization comes from RinominaFileOlimpo.
            Me.InvokeAsync("RinominaFileOlimpo", New Object() {pSessionID, pIDOlimpoDoc, pIDOlimpoDocFileRiferimento, pNuovaDescrizioneFile, pNuovoProgressivoFile, pCodEnte, pCodAmbiente}, Me.RinominaFileOlimpoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises RinominaFileOlimpoCompleted only when someone listens; an exception from the call
        ''' reaches the handler through the Error property.
        ''' </summary>
        Private Sub OnRinominaFileOlimpoOperationCompleted(ByVal arg As Object)
            If (Not (Me.RinominaFileOlimpoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RinominaFileOlimpoCompleted(Me, New RinominaFileOlimpoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes no arguments, so the session and caller identity travel only in the
        ''' AuthenticationValue header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/ImpostaStatoClientAvviato", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaStatoClientAvviato() As String
            ' New Object(-1) {} is a zero-length array, matching the empty parameter list; passing
            ' Nothing instead of an empty array is not the same thing.
            Dim results() As Object = Me.Invoke("ImpostaStatoClientAvviato", New Object(-1) {})
            ' The service reply is a single string, taken from the first result slot.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' No-argument async form; forwards Nothing as user state.
        ''' </summary>
        Public Overloads Sub ImpostaStatoClientAvviatoAsync()
            Me.ImpostaStatoClientAvviatoAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Only userState is passed in, because the remote operation itself has no parameters.
        ''' </summary>
        Public Overloads Sub ImpostaStatoClientAvviatoAsync(ByVal userState As Object)
            If (Me.ImpostaStatoClientAvviatoOperationCompleted Is Nothing) Then
                Me.ImpostaStatoClientAvviatoOperationCompleted = AddressOf Me.OnImpostaStatoClientAvviatoOperationCompleted
            End If
            ' Again an empty argument array, mirroring the blocking call.
            Me.InvokeAsync("ImpostaStatoClientAvviato", New Object(-1) {}, Me.ImpostaStatoClientAvviatoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for ImpostaStatoClientAvviatoAsync; skipped when the event has no
        ''' subscriber.
        ''' </summary>
        Private Sub OnImpostaStatoClientAvviatoOperationCompleted(ByVal arg As Object)
            If (Not (Me.ImpostaStatoClientAvviatoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImpostaStatoClientAvviatoCompleted(Me, New ImpostaStatoClientAvviatoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the string-returning operations, this one returns a System.Data.DataSet, which
        ''' the XML serializer rebuilds from the schema and data sent in the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/ElencoFascicoliDigitali", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ElencoFascicoliDigitali(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As System.Data.DataSet
            ' Four arguments in declaration order: session, document id, entity code, environment
            ' code.
            Dim results() As Object = Me.Invoke("ElencoFascicoliDigitali", New Object() {pSessionID, pIDOlimpoDoc, pCodEnte, pCodAmbiente})
            ' The cast to DataSet yields Nothing if the service sent an empty result element, so
            ' callers should test for Nothing before reading tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards to the overload that takes user state, passing Nothing.
        ''' </summary>
        Public Overloads Sub ElencoFascicoliDigitaliAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            Me.ElencoFascicoliDigitaliAsync(pSessionID, pIDOlimpoDoc, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        ''' <summary>
        ''' The DataSet produced by this async call is reached through the typed event args raised
        ''' in OnElencoFascicoliDigitaliOperationCompleted.
        ''' </summary>
        Public Overloads Sub ElencoFascicoliDigitaliAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            ' The callback field is filled on first use and shared by every later async call on
            ' this instance.
            If (Me.ElencoFascicoliDigitaliOperationCompleted Is Nothing) Then
                Me.ElencoFascicoliDigitaliOperationCompleted = AddressOf Me.OnElencoFascicoliDigitaliOperationCompleted
            End If
            Me.InvokeAsync("ElencoFascicoliDigitali", New Object() {pSessionID, pIDOlimpoDoc, pCodEnte, pCodAmbiente}, Me.ElencoFascicoliDigitaliOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the finished call so handlers get the DataSet through
        ''' ElencoFascicoliDigitaliCompletedEventArgs rather than an untyped object array.
        ''' </summary>
        Private Sub OnElencoFascicoliDigitaliOperationCompleted(ByVal arg As Object)
            If (Not (Me.ElencoFascicoliDigitaliCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ElencoFascicoliDigitaliCompleted(Me, New ElencoFascicoliDigitaliCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Six parameters, two of them Long ids and one a file extension string; the answer comes
        ''' back as a string, not as a number, even though the operation name refers to an id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/DammiIDDocFileCollegatoADocFile", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DammiIDDocFileCollegatoADocFile(ByVal pSessionID As String, ByVal pIDDocumento As Long, ByVal pIDDocFileAlQualeCercoRiferimento As Long, ByVal pEstensioneFileCercato As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As String
            ' Order matches the signature: session, document id, reference file id, extension,
            ' entity code, environment code.
            Dim results() As Object = Me.Invoke("DammiIDDocFileCollegatoADocFile", New Object() {pSessionID, pIDDocumento, pIDDocFileAlQualeCercoRiferimento, pEstensioneFileCercato, pCodEnte, pCodAmbiente})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short async form with no user state.
        ''' </summary>
        Public Overloads Sub DammiIDDocFileCollegatoADocFileAsync(ByVal pSessionID As String, ByVal pIDDocumento As Long, ByVal pIDDocFileAlQualeCercoRiferimento As Long, ByVal pEstensioneFileCercato As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            Me.DammiIDDocFileCollegatoADocFileAsync(pSessionID, pIDDocumento, pIDDocFileAlQualeCercoRiferimento, pEstensioneFileCercato, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full async form; userState identifies this pending call in the completion event and for
        ''' CancelAsync.
        ''' </summary>
        Public Overloads Sub DammiIDDocFileCollegatoADocFileAsync(ByVal pSessionID As String, ByVal pIDDocumento As Long, ByVal pIDDocFileAlQualeCercoRiferimento As Long, ByVal pEstensioneFileCercato As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            If (Me.DammiIDDocFileCollegatoADocFileOperationCompleted Is Nothing) Then
                Me.DammiIDDocFileCollegatoADocFileOperationCompleted = AddressOf Me.OnDammiIDDocFileCollegatoADocFileOperationCompleted
            End If
            ' The same six-element array as the blocking call, in the same order.
            Me.InvokeAsync("DammiIDDocFileCollegatoADocFile", New Object() {pSessionID, pIDDocumento, pIDDocFileAlQualeCercoRiferimento, pEstensioneFileCercato, pCodEnte, pCodAmbiente}, Me.DammiIDDocFileCollegatoADocFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Delivers the string answer through DammiIDDocFileCollegatoADocFileCompleted when a
        ''' handler is attached.
        ''' </summary>
        Private Sub OnDammiIDDocFileCollegatoADocFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.DammiIDDocFileCollegatoADocFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DammiIDDocFileCollegatoADocFileCompleted(Me, New DammiIDDocFileCollegatoADocFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the pTipoTesto string in last position, after the entity and environment codes;
        ''' DuplicaDocFileEsistenteInDocumento has the same parameter list but a different
        ''' SOAPAction, so swapping the two sends a different operation to the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/AggiungiDocFileEsistenteADocumento", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AggiungiDocFileEsistenteADocumento(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFileDaDuplicare As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pTipoTesto As String) As String
            ' Argument order follows the signature, ending with pTipoTesto.
            Dim results() As Object = Me.Invoke("AggiungiDocFileEsistenteADocumento", New Object() {pSessionID, pIDOlimpoDoc, pIDOlimpoDocFileDaDuplicare, pCodEnte, pCodAmbiente, pTipoTesto})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Async form without user state.
        ''' </summary>
        Public Overloads Sub AggiungiDocFileEsistenteADocumentoAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFileDaDuplicare As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pTipoTesto As String)
            Me.AggiungiDocFileEsistenteADocumentoAsync(pSessionID, pIDOlimpoDoc, pIDOlimpoDocFileDaDuplicare, pCodEnte, pCodAmbiente, pTipoTesto, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form carrying userState back to the completion event.
        ''' </summary>
        Public Overloads Sub AggiungiDocFileEsistenteADocumentoAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFileDaDuplicare As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pTipoTesto As String, ByVal userState As Object)
            If (Me.AggiungiDocFileEsistenteADocumentoOperationCompleted Is Nothing) Then
                Me.AggiungiDocFileEsistenteADocumentoOperationCompleted = AddressOf Me.OnAggiungiDocFileEsistenteADocumentoOperationCompleted
            End If
            ' Array order must stay in step with AggiungiDocFileEsistenteADocumento's parameter
            ' list.
            Me.InvokeAsync("AggiungiDocFileEsistenteADocumento", New Object() {pSessionID, pIDOlimpoDoc, pIDOlimpoDocFileDaDuplicare, pCodEnte, pCodAmbiente, pTipoTesto}, Me.AggiungiDocFileEsistenteADocumentoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for AggiungiDocFileEsistenteADocumentoAsync; no event args object is
        ''' built when the event has no subscriber.
        ''' </summary>
        Private Sub OnAggiungiDocFileEsistenteADocumentoOperationCompleted(ByVal arg As Object)
            If (Not (Me.AggiungiDocFileEsistenteADocumentoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AggiungiDocFileEsistenteADocumentoCompleted(Me, New AggiungiDocFileEsistenteADocumentoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same five-parameter shape as Protocolla and GeneraPdfDestinatariSingoli; only the
        ''' operation name and SOAPAction tell the calls apart.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/GeneraLettereDestinatariSingoli", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraLettereDestinatariSingoli(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As String
            ' Sends session, document id, file id, entity code and environment code, in that
            ' order.
            Dim results() As Object = Me.Invoke("GeneraLettereDestinatariSingoli", New Object() {pSessionID, pIDOlimpoDoc, pIDOlimpoDocFile, pCodEnte, pCodAmbiente})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short async overload forwarding Nothing as user state.
        ''' </summary>
        Public Overloads Sub GeneraLettereDestinatariSingoliAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            Me.GeneraLettereDestinatariSingoliAsync(pSessionID, pIDOlimpoDoc, pIDOlimpoDocFile, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        ''' <summary>
        ''' Long async overload; the field assignment below happens at most once per instance.
        ''' </summary>
        Public Overloads Sub GeneraLettereDestinatariSingoliAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            If (Me.GeneraLettereDestinatariSingoliOperationCompleted Is Nothing) Then
                Me.GeneraLettereDestinatariSingoliOperationCompleted = AddressOf Me.OnGeneraLettereDestinatariSingoliOperationCompleted
            End If
            ' Runs the request in the background and returns immediately.
            Me.InvokeAsync("GeneraLettereDestinatariSingoli", New Object() {pSessionID, pIDOlimpoDoc, pIDOlimpoDocFile, pCodEnte, pCodAmbiente}, Me.GeneraLettereDestinatariSingoliOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GeneraLettereDestinatariSingoliCompleted with the string result, or with Error
        ''' set if the call failed.
        ''' </summary>
        Private Sub OnGeneraLettereDestinatariSingoliOperationCompleted(ByVal arg As Object)
            If (Not (Me.GeneraLettereDestinatariSingoliCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GeneraLettereDestinatariSingoliCompleted(Me, New GeneraLettereDestinatariSingoliCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other operations it takes no session id: it sends an operator id and password
        ''' as plain parameters, raw bytes as pFileXML, and an array of DocInput objects, together
        ''' with the AuthenticationValue header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/ArchiviaSuOlimpo", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ArchiviaSuOlimpo(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreOlimpo As Long, ByVal pPasswordOlimpo As String, ByVal pCodEnte As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pFileXML() As Byte, ByVal pFileInput() As DocInput, ByVal pComando As String) As String
            ' pFileXML goes out as base64 text because of its XmlElement attribute; a large byte
            ' array therefore grows by about a third on the wire, e.g. 3000 bytes become 4000
            ' characters.
            Dim results() As Object = Me.Invoke("ArchiviaSuOlimpo", New Object() {pIDSessioneProcedura, pIDOperatoreOlimpo, pPasswordOlimpo, pCodEnte, pFileXML, pFileInput, pComando})
            ' The reply is a string taken from the first result slot.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Async form without user state; note that it has no base64 attribute on pFileXML because
        ''' the serializer takes that from the blocking function.
        ''' </summary>
        Public Overloads Sub ArchiviaSuOlimpoAsync(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreOlimpo As Long, ByVal pPasswordOlimpo As String, ByVal pCodEnte As String, ByVal pFileXML() As Byte, ByVal pFileInput() As DocInput, ByVal pComando As String)
            Me.ArchiviaSuOlimpoAsync(pIDSessioneProcedura, pIDOperatoreOlimpo, pPasswordOlimpo, pCodEnte, pFileXML, pFileInput, pComando, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full async form; the byte array and DocInput array are serialized only when the
        ''' background request runs.
        ''' </summary>
        Public Overloads Sub ArchiviaSuOlimpoAsync(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreOlimpo As Long, ByVal pPasswordOlimpo As String, ByVal pCodEnte As String, ByVal pFileXML() As Byte, ByVal pFileInput() As DocInput, ByVal pComando As String, ByVal userState As Object)
            If (Me.ArchiviaSuOlimpoOperationCompleted Is Nothing) Then
                Me.ArchiviaSuOlimpoOperationCompleted = AddressOf Me.OnArchiviaSuOlimpoOperationCompleted
            End If
            ' The seven arguments keep the blocking function's order so that the base64 and array
            ' element metadata line up by position.
            Me.InvokeAsync("ArchiviaSuOlimpo", New Object() {pIDSessioneProcedura, pIDOperatoreOlimpo, pPasswordOlimpo, pCodEnte, pFileXML, pFileInput, pComando}, Me.ArchiviaSuOlimpoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for ArchiviaSuOlimpoAsync, raising ArchiviaSuOlimpoCompleted when
        ''' subscribed.
        ''' </summary>
        Private Sub OnArchiviaSuOlimpoOperationCompleted(ByVal arg As Object)
            If (Not (Me.ArchiviaSuOlimpoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ArchiviaSuOlimpoCompleted(Me, New ArchiviaSuOlimpoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same argument list as GeneraLettereDestinatariSingoli but bound to a separate
        ''' SOAPAction, so the two are not interchangeable.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/GeneraPdfDestinatariSingoli", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraPdfDestinatariSingoli(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As String
            ' Five arguments in declaration order.
            Dim results() As Object = Me.Invoke("GeneraPdfDestinatariSingoli", New Object() {pSessionID, pIDOlimpoDoc, pIDOlimpoDocFile, pCodEnte, pCodAmbiente})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Async form with user state set to Nothing.
        ''' </summary>
        Public Overloads Sub GeneraPdfDestinatariSingoliAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            Me.GeneraPdfDestinatariSingoliAsync(pSessionID, pIDOlimpoDoc, pIDOlimpoDocFile, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form passing the caller's userState through to the event.
        ''' </summary>
        Public Overloads Sub GeneraPdfDestinatariSingoliAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            If (Me.GeneraPdfDestinatariSingoliOperationCompleted Is Nothing) Then
                Me.GeneraPdfDestinatariSingoliOperationCompleted = AddressOf Me.OnGeneraPdfDestinatariSingoliOperationCompleted
            End If
            ' Starts the background request with the cached callback.
            Me.InvokeAsync("GeneraPdfDestinatariSingoli", New Object() {pSessionID, pIDOlimpoDoc, pIDOlimpoDocFile, pCodEnte, pCodAmbiente}, Me.GeneraPdfDestinatariSingoliOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GeneraPdfDestinatariSingoliCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGeneraPdfDestinatariSingoliOperationCompleted(ByVal arg As Object)
            If (Not (Me.GeneraPdfDestinatariSingoliCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GeneraPdfDestinatariSingoliCompleted(Me, New GeneraPdfDestinatariSingoliCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameter list identical to AggiungiDocFileEsistenteADocumento, including pTipoTesto
        ''' last; the SOAPAction alone selects this operation on the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/DuplicaDocFileEsistenteInDocumento", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DuplicaDocFileEsistenteInDocumento(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFileDaDuplicare As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pTipoTesto As String) As String
            ' Positional array matching the six parameters above.
            Dim results() As Object = Me.Invoke("DuplicaDocFileEsistenteInDocumento", New Object() {pSessionID, pIDOlimpoDoc, pIDOlimpoDocFileDaDuplicare, pCodEnte, pCodAmbiente, pTipoTesto})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the overload below with no user state.
        ''' </summary>
        Public Overloads Sub DuplicaDocFileEsistenteInDocumentoAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFileDaDuplicare As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pTipoTesto As String)
            Me.DuplicaDocFileEsistenteInDocumentoAsync(pSessionID, pIDOlimpoDoc, pIDOlimpoDocFileDaDuplicare, pCodEnte, pCodAmbiente, pTipoTesto, Nothing)
        End Sub
        
        ''' <summary>
        ''' Keeps userState with the pending request for the completion event.
        ''' </summary>
        Public Overloads Sub DuplicaDocFileEsistenteInDocumentoAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFileDaDuplicare As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pTipoTesto As String, ByVal userState As Object)
            If (Me.DuplicaDocFileEsistenteInDocumentoOperationCompleted Is Nothing) Then
                Me.DuplicaDocFileEsistenteInDocumentoOperationCompleted = AddressOf Me.OnDuplicaDocFileEsistenteInDocumentoOperationCompleted
            End If
            ' Uses the DuplicaDocFileEsistenteInDocumento name so the base class picks up this
            ' method's SOAP metadata.
            Me.InvokeAsync("DuplicaDocFileEsistenteInDocumento", New Object() {pSessionID, pIDOlimpoDoc, pIDOlimpoDocFileDaDuplicare, pCodEnte, pCodAmbiente, pTipoTesto}, Me.DuplicaDocFileEsistenteInDocumentoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for DuplicaDocFileEsistenteInDocumentoAsync.
        ''' </summary>
        Private Sub OnDuplicaDocFileEsistenteInDocumentoOperationCompleted(ByVal arg As Object)
            If (Not (Me.DuplicaDocFileEsistenteInDocumentoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DuplicaDocFileEsistenteInDocumentoCompleted(Me, New DuplicaDocFileEsistenteInDocumentoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Variant of ImpostaStatoClientAvviato that does take arguments: a session id plus entity
        ''' and environment codes, each passed as a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvoro.it/ImpostaStatoClientAvviato_INI", RequestNamespace:="http://www.talvoro.it", ResponseNamespace:="http://www.talvoro.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaStatoClientAvviato_INI(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String
            ' Three arguments, in the order session, entity code, environment code.
            Dim results() As Object = Me.Invoke("ImpostaStatoClientAvviato_INI", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Async form with no user state.
        ''' </summary>
        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.ImpostaStatoClientAvviato_INIAsync(pSessionID, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form with userState; the callback field below is filled only on first use.
        ''' </summary>
        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal pSessionID As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.ImpostaStatoClientAvviato_INIOperationCompleted Is Nothing) Then
                Me.ImpostaStatoClientAvviato_INIOperationCompleted = AddressOf Me.OnImpostaStatoClientAvviato_INIOperationCompleted
            End If
            ' The name string here includes the _INI suffix and must keep matching the blocking
            ' function's name.
            Me.InvokeAsync("ImpostaStatoClientAvviato_INI", New Object() {pSessionID, pCodEnteInLinea, pCodAmbienteInLinea}, Me.ImpostaStatoClientAvviato_INIOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Last completion handler: builds ImpostaStatoClientAvviato_INICompletedEventArgs only
        ''' when the event has a subscriber.
        ''' </summary>
        Private Sub OnImpostaStatoClientAvviato_INIOperationCompleted(ByVal arg As Object)
            If (Not (Me.ImpostaStatoClientAvviato_INICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged, so
                ' handlers see exactly what the base class reported for this call.
                RaiseEvent ImpostaStatoClientAvviato_INICompleted(Me, New ImpostaStatoClientAvviato_INICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
