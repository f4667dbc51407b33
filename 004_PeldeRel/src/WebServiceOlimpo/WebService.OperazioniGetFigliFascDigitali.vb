' Adds further remote operations to the SOAP client class, and most of them follow one pattern. A
' blocking function calls Invoke with the operation name and an ordered argument array, then casts
' the first result. A pair of Async overloads start the same call through InvokeAsync. On the
' async path, the overload without userState forwards Nothing to the overload with userState. That
' overload creates the operation's callback field on first use, and when the request finishes the
' framework calls the private On...Completed handler, which wraps the InvokeCompletedEventArgs in
' an operation-specific args object and raises the matching Completed event. The callback fields
' are instance state shared by every async call of one operation on the same proxy object.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceOlimpo
    
    Partial Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        'OPERAZIONI AGGIUNTE SUCCESSIVAMENTE
        
        '''<remarks/>
        Public Overloads Sub GetOlimpoDocumentiParamAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' Passes Nothing as userState, so the Completed event reports Nothing in UserState and
            ' cannot tell apart two overlapping calls made through this overload.
            Me.GetOlimpoDocumentiParamAsync(pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOlimpoDocumentiParamAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' The delegate is created once and kept in the field, so later calls reuse it. It has
            ' to exist before InvokeAsync runs, because InvokeAsync receives it as the completion
            ' target.
            If (Me.GetOlimpoDocumentiParamOperationCompleted Is Nothing) Then
                Me.GetOlimpoDocumentiParamOperationCompleted = AddressOf Me.OnGetOlimpoDocumentiParamOperationCompleted
            End If
            ' InvokeAsync finds the SOAP metadata by this name string, so the string must match a
            ' method on the class that carries SoapDocumentMethodAttribute. The array is
            ' serialized by position and must follow that method's parameter order. userState is
            ' handed back unchanged in the event and is the value CancelAsync takes.
            Me.InvokeAsync("GetOlimpoDocumentiParam", New Object() {pSessionID, pIDOlimpoDoc, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetOlimpoDocumentiParamOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The framework runs this callback on the synchronization context captured when
        ''' InvokeAsync was called, so in a Windows Forms client the event is raised on the UI
        ''' thread.
        ''' </summary>
        Private Sub OnGetOlimpoDocumentiParamOperationCompleted(ByVal arg As Object)
            ' The implicit event field is Nothing while no handler is attached. Testing it first
            ' skips building an args object that nobody would read.
            If (Not (Me.GetOlimpoDocumentiParamCompletedEvent) Is Nothing) Then
                ' The framework passes InvokeCompletedEventArgs to this callback. With Option
                ' Strict Off, the conversion from Object compiles without a check and would throw
                ' InvalidCastException for any other type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error and Cancelled are forwarded as received. A SOAP fault or
                ' transport failure therefore reaches subscribers in Error instead of being
                ' thrown, and Results is the raw array whose element 0 is the return value.
                RaiseEvent GetOlimpoDocumentiParamCompleted(Me, New GetOlimpoDocumentiParamCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GetFigliFascDigitali", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFigliFascDigitali(ByVal pSessionID As String, ByVal pIDPadre As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            ' Invoke serializes the arguments, sends the request, and blocks the calling thread
            ' until the response arrives. On failure it throws (SoapException for a fault,
            ' WebException for a transport error) instead of returning. The SoapHeader attribute
            ' makes it also send the AuthenticationValue member as a header. The order is
            ' pSessionID, pIDPadre, then the two code strings.
            Dim results() As Object = Me.Invoke("GetFigliFascDigitali", New Object() {pSessionID, pIDPadre, pCodEnteInLinea, pCodAmbienteInLinea})
            ' Element 0 is the return value. An absent array element in the response comes back as
            ' Nothing, which CType passes through, so callers should expect either Nothing or an
            ' empty array when there are no entries.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFigliFascDigitaliAsync(ByVal pSessionID As String, ByVal pIDPadre As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' Same forwarding as the other parameterless-state overloads: the event's UserState
            ' will be Nothing.
            Me.GetFigliFascDigitaliAsync(pSessionID, pIDPadre, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFigliFascDigitaliAsync(ByVal pSessionID As String, ByVal pIDPadre As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' This field is separate from the ones used by the other operations, so subscribers to
            ' GetFigliFascDigitaliCompleted only hear about this operation.
            If (Me.GetFigliFascDigitaliOperationCompleted Is Nothing) Then
                Me.GetFigliFascDigitaliOperationCompleted = AddressOf Me.OnGetFigliFascDigitaliOperationCompleted
            End If
            ' The argument array repeats the one in GetFigliFascDigitali. If a parameter is added
            ' to one method, it must be added to the other in the same position.
            Me.InvokeAsync("GetFigliFascDigitali", New Object() {pSessionID, pIDPadre, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetFigliFascDigitaliOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFigliFascDigitaliOperationCompleted(ByVal arg As Object)
            ' Handler calls made with no subscriber are dropped without any effect, so an event
            ' attached after the request finishes receives nothing.
            If (Not (Me.GetFigliFascDigitaliCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result is not read here. Subscribers get the raw Results array inside the
                ' args object, and element 0 is the String() array.
                RaiseEvent GetFigliFascDigitaliCompleted(Me, New GetFigliFascDigitaliCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/GetDocCollegatiFascDigitali", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocCollegatiFascDigitali(ByVal pSessionID As String, ByVal pIDFascicoloDigitale As Long, ByVal pVediDatiOlimpoDocFile As Boolean, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As String()
            ' pVediDatiOlimpoDocFile sits third in the array, between the numeric ID and the code
            ' strings, as in the signature. It is written as the xsd boolean text true or false.
            Dim results() As Object = Me.Invoke("GetDocCollegatiFascDigitali", New Object() {pSessionID, pIDFascicoloDigitale, pVediDatiOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea})
            ' The cast works like the one in GetFigliFascDigitali: an absent element gives Nothing
            ' rather than an empty array.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDocCollegatiFascDigitaliAsync(ByVal pSessionID As String, ByVal pIDFascicoloDigitale As Long, ByVal pVediDatiOlimpoDocFile As Boolean, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' Forwards all five arguments unchanged and adds Nothing as the user state.
            Me.GetDocCollegatiFascDigitaliAsync(pSessionID, pIDFascicoloDigitale, pVediDatiOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDocCollegatiFascDigitaliAsync(ByVal pSessionID As String, ByVal pIDFascicoloDigitale As Long, ByVal pVediDatiOlimpoDocFile As Boolean, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' The delegate is assigned only when the field is still Nothing, so a handler stored
            ' here earlier is kept.
            If (Me.GetDocCollegatiFascDigitaliOperationCompleted Is Nothing) Then
                Me.GetDocCollegatiFascDigitaliOperationCompleted = AddressOf Me.OnGetDocCollegatiFascDigitaliOperationCompleted
            End If
            ' The five values are placed in the same order as in the synchronous call, so both
            ' paths produce the same message body.
            Me.InvokeAsync("GetDocCollegatiFascDigitali", New Object() {pSessionID, pIDFascicoloDigitale, pVediDatiOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea}, Me.GetDocCollegatiFascDigitaliOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDocCollegatiFascDigitaliOperationCompleted(ByVal arg As Object)
            ' Same guard as the other handlers: no subscriber means no args object and no event.
            If (Not (Me.GetDocCollegatiFascDigitaliCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args object wraps the whole result array, and a subscriber reads element 0
                ' for the String() result.
                RaiseEvent GetDocCollegatiFascDigitaliCompleted(Me, New GetDocCollegatiFascDigitaliCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/NuovaEMail", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NuovaEMail(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreOlimpo As Long, ByVal pPasswordOlimpo As String, ByVal pDestinatari As String, ByVal pOggetto As String, ByVal pAllegati As String, ByVal pTestoMessaggio As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As String
            ' Nine arguments are sent in signature order, starting with pIDSessioneProcedura
            ' instead of the pSessionID used by the operations above, and ending with pCodEnte and
            ' pCodAmbiente. pDestinatari and pAllegati are single strings, so several recipients
            ' or attachments must already be packed into one string by the caller.
            Dim results() As Object = Me.Invoke("NuovaEMail", New Object() {pIDSessioneProcedura, pIDOperatoreOlimpo, pPasswordOlimpo, pDestinatari, pOggetto, pAllegati, pTestoMessaggio, pCodEnte, pCodAmbiente})
            ' The response string is returned as is. Any success or error code in it is left for
            ' the caller to interpret.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub NuovaEMailAsync(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreOlimpo As Long, ByVal pPasswordOlimpo As String, ByVal pDestinatari As String, ByVal pOggetto As String, ByVal pAllegati As String, ByVal pTestoMessaggio As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            ' Ten-argument overload call, with Nothing as the user state after pCodAmbiente.
            Me.NuovaEMailAsync(pIDSessioneProcedura, pIDOperatoreOlimpo, pPasswordOlimpo, pDestinatari, pOggetto, pAllegati, pTestoMessaggio, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NuovaEMailAsync(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreOlimpo As Long, ByVal pPasswordOlimpo As String, ByVal pDestinatari As String, ByVal pOggetto As String, ByVal pAllegati As String, ByVal pTestoMessaggio As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            ' The delegate is stored on the instance, so every NuovaEMailAsync call on this proxy
            ' reuses it.
            If (Me.NuovaEMailOperationCompleted Is Nothing) Then
                Me.NuovaEMailOperationCompleted = AddressOf Me.OnNuovaEMailOperationCompleted
            End If
            ' The argument list must stay in the same nine-item order as in NuovaEMail, because
            ' positions, not names, map values to message elements.
            Me.InvokeAsync("NuovaEMail", New Object() {pIDSessioneProcedura, pIDOperatoreOlimpo, pPasswordOlimpo, pDestinatari, pOggetto, pAllegati, pTestoMessaggio, pCodEnte, pCodAmbiente}, Me.NuovaEMailOperationCompleted, userState)
        End Sub
        
        Private Sub OnNuovaEMailOperationCompleted(ByVal arg As Object)
            ' The NuovaEMailCompleted event field is tested before the cast, so no work is done
            ' without a listener.
            If (Not (Me.NuovaEMailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is copied as received, so a subscriber can tell a cancelled request
                ' from one that failed with an Error.
                RaiseEvent NuovaEMailCompleted(Me, New NuovaEMailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/ProtocollaSuEgisto", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProtocollaSuEgisto(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreEgisto As Long, ByVal pPasswordEgisto As String, ByVal pProtocollo As Protocollo, ByVal pIDODG As String, ByVal pTipoAnagrafica As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As String
            ' pProtocollo is the only argument in this file of a type other than a string, number,
            ' Boolean or byte array. XmlSerializer writes it as a nested element built from its
            ' public members, so renaming those members changes the request. The other seven
            ' values are simple types placed around it in signature order.
            Dim results() As Object = Me.Invoke("ProtocollaSuEgisto", New Object() {pIDSessioneProcedura, pIDOperatoreEgisto, pPasswordEgisto, pProtocollo, pIDODG, pTipoAnagrafica, pCodEnte, pCodAmbiente})
            ' The single string result is returned unchanged, and its content is not checked here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ProtocollaSuEgistoAsync(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreEgisto As Long, ByVal pPasswordEgisto As String, ByVal pProtocollo As Protocollo, ByVal pIDODG As String, ByVal pTipoAnagrafica As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            ' Passes the eight arguments, including the pProtocollo object by reference, and adds
            ' Nothing as the user state.
            Me.ProtocollaSuEgistoAsync(pIDSessioneProcedura, pIDOperatoreEgisto, pPasswordEgisto, pProtocollo, pIDODG, pTipoAnagrafica, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ProtocollaSuEgistoAsync(ByVal pIDSessioneProcedura As String, ByVal pIDOperatoreEgisto As Long, ByVal pPasswordEgisto As String, ByVal pProtocollo As Protocollo, ByVal pIDODG As String, ByVal pTipoAnagrafica As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            ' Created once per proxy instance, like the callbacks of the other operations.
            If (Me.ProtocollaSuEgistoOperationCompleted Is Nothing) Then
                Me.ProtocollaSuEgistoOperationCompleted = AddressOf Me.OnProtocollaSuEgistoOperationCompleted
            End If
            ' The pProtocollo object is serialized only when the request is actually written. A
            ' caller that changes it right after this call returns may alter what is sent.
            Me.InvokeAsync("ProtocollaSuEgisto", New Object() {pIDSessioneProcedura, pIDOperatoreEgisto, pPasswordEgisto, pProtocollo, pIDODG, pTipoAnagrafica, pCodEnte, pCodAmbiente}, Me.ProtocollaSuEgistoOperationCompleted, userState)
        End Sub
        
        Private Sub OnProtocollaSuEgistoOperationCompleted(ByVal arg As Object)
            ' No subscriber means the completion is ignored and the result is discarded.
            If (Not (Me.ProtocollaSuEgistoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result, an error or the cancelled flag reaches subscribers only through the
                ' ProtocollaSuEgistoCompleted args.
                RaiseEvent ProtocollaSuEgistoCompleted(Me, New ProtocollaSuEgistoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/ArchiviaFileSuOlimpoPerConservaz", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ArchiviaFileSuOlimpoPerConservaz(ByVal pIDOperatoreOlimpo As Long, ByVal pOperatoreOlimpo As String, ByVal pPasswordOlimpo As String, ByVal pTipoProcedura As Integer, ByVal pTipoFunzione As String, ByVal pTipoDocumento As String, ByVal pCodProcedura As String, ByVal pOggetto As String, ByVal pTipoAPI As String, ByVal pNatura As Integer, ByVal pDocData As String, ByVal pProtAnno As Integer, ByVal pProtNum As Long, ByVal pAutore As String, ByVal pMDRagSociale As String, ByVal pMDPartitaIVA As String, ByVal pMDCodFiscale As String, ByVal pNomeFile As String, ByVal pDescrizioneFile As String, ByVal pFileSHA As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pFileBinario() As Byte, ByVal pIDDocRifEsistente As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pTipoConservazione As String) As String
            ' Twenty-five values are sent. pFileBinario is index 20 of the zero-based array, and
            ' its XmlElement DataType makes the serializer write it as base64 text, which grows by
            ' a third. For example, a 3,000,000-byte file becomes 4,000,000 characters in the
            ' body. pFileSHA and pDocData are strings sent as supplied, and nothing here computes
            ' or checks them against the bytes.
            Dim results() As Object = Me.Invoke("ArchiviaFileSuOlimpoPerConservaz", New Object() {pIDOperatoreOlimpo, pOperatoreOlimpo, pPasswordOlimpo, pTipoProcedura, pTipoFunzione, pTipoDocumento, pCodProcedura, pOggetto, pTipoAPI, pNatura, pDocData, pProtAnno, pProtNum, pAutore, pMDRagSociale, pMDPartitaIVA, pMDCodFiscale, pNomeFile, pDescrizioneFile, pFileSHA, pFileBinario, pIDDocRifEsistente, pCodEnte, pCodAmbiente, pTipoConservazione})
            ' Returns element 0 as a string. Any identifier or status it contains is not parsed
            ' here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ArchiviaFileSuOlimpoPerConservazAsync(ByVal pIDOperatoreOlimpo As Long, ByVal pOperatoreOlimpo As String, ByVal pPasswordOlimpo As String, ByVal pTipoProcedura As Integer, ByVal pTipoFunzione As String, ByVal pTipoDocumento As String, ByVal pCodProcedura As String, ByVal pOggetto As String, ByVal pTipoAPI As String, ByVal pNatura As Integer, ByVal pDocData As String, ByVal pProtAnno As Integer, ByVal pProtNum As Long, ByVal pAutore As String, ByVal pMDRagSociale As String, ByVal pMDPartitaIVA As String, ByVal pMDCodFiscale As String, ByVal pNomeFile As String, ByVal pDescrizioneFile As String, ByVal pFileSHA As String, ByVal pFileBinario() As Byte, ByVal pIDDocRifEsistente As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pTipoConservazione As String)
            ' Forwards all twenty-five arguments in order, followed by Nothing as the user state.
            Me.ArchiviaFileSuOlimpoPerConservazAsync(pIDOperatoreOlimpo, pOperatoreOlimpo, pPasswordOlimpo, pTipoProcedura, pTipoFunzione, pTipoDocumento, pCodProcedura, pOggetto, pTipoAPI, pNatura, pDocData, pProtAnno, pProtNum, pAutore, pMDRagSociale, pMDPartitaIVA, pMDCodFiscale, pNomeFile, pDescrizioneFile, pFileSHA, pFileBinario, pIDDocRifEsistente, pCodEnte, pCodAmbiente, pTipoConservazione, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ArchiviaFileSuOlimpoPerConservazAsync(ByVal pIDOperatoreOlimpo As Long, ByVal pOperatoreOlimpo As String, ByVal pPasswordOlimpo As String, ByVal pTipoProcedura As Integer, ByVal pTipoFunzione As String, ByVal pTipoDocumento As String, ByVal pCodProcedura As String, ByVal pOggetto As String, ByVal pTipoAPI As String, ByVal pNatura As Integer, ByVal pDocData As String, ByVal pProtAnno As Integer, ByVal pProtNum As Long, ByVal pAutore As String, ByVal pMDRagSociale As String, ByVal pMDPartitaIVA As String, ByVal pMDCodFiscale As String, ByVal pNomeFile As String, ByVal pDescrizioneFile As String, ByVal pFileSHA As String, ByVal pFileBinario() As Byte, ByVal pIDDocRifEsistente As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pTipoConservazione As String, ByVal userState As Object)
            ' The overload does not repeat the base64Binary attribute. It does not need to,
            ' because InvokeAsync serializes with the metadata of ArchiviaFileSuOlimpoPerConservaz
            ' found by name.
            If (Me.ArchiviaFileSuOlimpoPerConservazOperationCompleted Is Nothing) Then
                Me.ArchiviaFileSuOlimpoPerConservazOperationCompleted = AddressOf Me.OnArchiviaFileSuOlimpoPerConservazOperationCompleted
            End If
            ' The byte array is passed by reference and read when the request is written. It
            ' should not be changed until ArchiviaFileSuOlimpoPerConservazCompleted has fired.
            Me.InvokeAsync("ArchiviaFileSuOlimpoPerConservaz", New Object() {pIDOperatoreOlimpo, pOperatoreOlimpo, pPasswordOlimpo, pTipoProcedura, pTipoFunzione, pTipoDocumento, pCodProcedura, pOggetto, pTipoAPI, pNatura, pDocData, pProtAnno, pProtNum, pAutore, pMDRagSociale, pMDPartitaIVA, pMDCodFiscale, pNomeFile, pDescrizioneFile, pFileSHA, pFileBinario, pIDDocRifEsistente, pCodEnte, pCodAmbiente, pTipoConservazione}, Me.ArchiviaFileSuOlimpoPerConservazOperationCompleted, userState)
        End Sub
        
        Private Sub OnArchiviaFileSuOlimpoPerConservazOperationCompleted(ByVal arg As Object)
            ' Skips building the args object when nobody listens.
            If (Not (Me.ArchiviaFileSuOlimpoPerConservazCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Error property is where a failed upload shows up on this path, since nothing
                ' is thrown to the caller of the Async method.
                RaiseEvent ArchiviaFileSuOlimpoPerConservazCompleted(Me, New ArchiviaFileSuOlimpoPerConservazCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/ScriviLottoArchiviazione", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ScriviLottoArchiviazione(ByVal pIDOperatoreOlimpo As Long, ByVal pOperatoreOlimpo As String, ByVal pPasswordOlimpo As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pEntePartitaIVA As String, ByVal pEnteCodFiscale As String, ByVal pNomeProceduraArrivo As String, ByVal pOperatoreProcedura As String, ByVal pTotDocFileInviati As Long, ByVal pDescrLotto As String, ByVal pTipoDocConservazione As String) As String
            ' Twelve values are sent in signature order, beginning with the same three operator
            ' values as ArchiviaFileSuOlimpoPerConservaz. pTotDocFileInviati is a Long written as
            ' an xsd long. The client does not enforce any call order between this operation and
            ' the file upload, because each call is an independent request.
            Dim results() As Object = Me.Invoke("ScriviLottoArchiviazione", New Object() {pIDOperatoreOlimpo, pOperatoreOlimpo, pPasswordOlimpo, pCodEnte, pCodAmbiente, pEntePartitaIVA, pEnteCodFiscale, pNomeProceduraArrivo, pOperatoreProcedura, pTotDocFileInviati, pDescrLotto, pTipoDocConservazione})
            ' The string result is returned without inspection.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ScriviLottoArchiviazioneAsync(ByVal pIDOperatoreOlimpo As Long, ByVal pOperatoreOlimpo As String, ByVal pPasswordOlimpo As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pEntePartitaIVA As String, ByVal pEnteCodFiscale As String, ByVal pNomeProceduraArrivo As String, ByVal pOperatoreProcedura As String, ByVal pTotDocFileInviati As Long, ByVal pDescrLotto As String, ByVal pTipoDocConservazione As String)
            ' Forwards the twelve arguments and Nothing as the user state.
            Me.ScriviLottoArchiviazioneAsync(pIDOperatoreOlimpo, pOperatoreOlimpo, pPasswordOlimpo, pCodEnte, pCodAmbiente, pEntePartitaIVA, pEnteCodFiscale, pNomeProceduraArrivo, pOperatoreProcedura, pTotDocFileInviati, pDescrLotto, pTipoDocConservazione, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ScriviLottoArchiviazioneAsync(ByVal pIDOperatoreOlimpo As Long, ByVal pOperatoreOlimpo As String, ByVal pPasswordOlimpo As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pEntePartitaIVA As String, ByVal pEnteCodFiscale As String, ByVal pNomeProceduraArrivo As String, ByVal pOperatoreProcedura As String, ByVal pTotDocFileInviati As Long, ByVal pDescrLotto As String, ByVal pTipoDocConservazione As String, ByVal userState As Object)
            ' Lazily sets the callback used by every ScriviLottoArchiviazioneAsync call on this
            ' instance.
            If (Me.ScriviLottoArchiviazioneOperationCompleted Is Nothing) Then
                Me.ScriviLottoArchiviazioneOperationCompleted = AddressOf Me.OnScriviLottoArchiviazioneOperationCompleted
            End If
            ' Positions must match ScriviLottoArchiviazione exactly. Both pEntePartitaIVA and
            ' pEnteCodFiscale are strings, so swapping them would compile but send each value
            ' under the other's element.
            Me.InvokeAsync("ScriviLottoArchiviazione", New Object() {pIDOperatoreOlimpo, pOperatoreOlimpo, pPasswordOlimpo, pCodEnte, pCodAmbiente, pEntePartitaIVA, pEnteCodFiscale, pNomeProceduraArrivo, pOperatoreProcedura, pTotDocFileInviati, pDescrLotto, pTipoDocConservazione}, Me.ScriviLottoArchiviazioneOperationCompleted, userState)
        End Sub
        
        Private Sub OnScriviLottoArchiviazioneOperationCompleted(ByVal arg As Object)
            ' Guard against raising the event with no handler attached.
            If (Not (Me.ScriviLottoArchiviazioneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the result array, error, cancelled flag and user state without changes.
                RaiseEvent ScriviLottoArchiviazioneCompleted(Me, New ScriviLottoArchiviazioneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/TestaFunzionamento", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TestaFunzionamento(ByVal pIDOperatoreOlimpo As Long, ByVal pOperatoreOlimpo As String, ByVal pPasswordOlimpo As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As String
            ' Five values are sent: the three operator values, then pCodEnte and pCodAmbiente. The
            ' call goes through the same header and message settings as the heavier operations,
            ' and it returns the server's string unchanged.
            Dim results() As Object = Me.Invoke("TestaFunzionamento", New Object() {pIDOperatoreOlimpo, pOperatoreOlimpo, pPasswordOlimpo, pCodEnte, pCodAmbiente})
            ' Any fault is thrown by Invoke before this line, so reaching here means a response
            ' was parsed.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TestaFunzionamentoAsync(ByVal pIDOperatoreOlimpo As Long, ByVal pOperatoreOlimpo As String, ByVal pPasswordOlimpo As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            ' Forwards the five arguments plus Nothing as the user state.
            Me.TestaFunzionamentoAsync(pIDOperatoreOlimpo, pOperatoreOlimpo, pPasswordOlimpo, pCodEnte, pCodAmbiente, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TestaFunzionamentoAsync(ByVal pIDOperatoreOlimpo As Long, ByVal pOperatoreOlimpo As String, ByVal pPasswordOlimpo As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            ' Same lazy delegate setup as the other operations.
            If (Me.TestaFunzionamentoOperationCompleted Is Nothing) Then
                Me.TestaFunzionamentoOperationCompleted = AddressOf Me.OnTestaFunzionamentoOperationCompleted
            End If
            ' The argument order matches TestaFunzionamento.
            Me.InvokeAsync("TestaFunzionamento", New Object() {pIDOperatoreOlimpo, pOperatoreOlimpo, pPasswordOlimpo, pCodEnte, pCodAmbiente}, Me.TestaFunzionamentoOperationCompleted, userState)
        End Sub
        
        Private Sub OnTestaFunzionamentoOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the outcome of the async test call is discarded.
            If (Not (Me.TestaFunzionamentoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers see a failed test as a non-Nothing Error in
                ' TestaFunzionamentoCompletedEventArgs.
                RaiseEvent TestaFunzionamentoCompleted(Me, New TestaFunzionamentoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/CreaPdf", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreaPdf(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFileRiferimento As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pTipoTesto As String, ByVal SostituisciPdfEsistente As Boolean, ByVal CreaPdfConAutentica As Boolean) As String
            ' With wrapped parameter style, each parameter name becomes the element name in the
            ' request. The two Booleans without the p prefix are therefore sent as
            ' SostituisciPdfEsistente and CreaPdfConAutentica, and renaming either would change
            ' the message. The array follows the eight-parameter signature order.
            Dim results() As Object = Me.Invoke("CreaPdf", New Object() {pSessionID, pIDOlimpoDoc, pIDOlimpoDocFileRiferimento, pCodEnte, pCodAmbiente, pTipoTesto, SostituisciPdfEsistente, CreaPdfConAutentica})
            ' Returns the server's string as is.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreaPdfAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFileRiferimento As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pTipoTesto As String, ByVal SostituisciPdfEsistente As Boolean, ByVal CreaPdfConAutentica As Boolean)
            ' Forwards the eight arguments and adds Nothing as the user state.
            Me.CreaPdfAsync(pSessionID, pIDOlimpoDoc, pIDOlimpoDocFileRiferimento, pCodEnte, pCodAmbiente, pTipoTesto, SostituisciPdfEsistente, CreaPdfConAutentica, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreaPdfAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFileRiferimento As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pTipoTesto As String, ByVal SostituisciPdfEsistente As Boolean, ByVal CreaPdfConAutentica As Boolean, ByVal userState As Object)
            ' The callback field is set once and reused by later CreaPdfAsync calls.
            If (Me.CreaPdfOperationCompleted Is Nothing) Then
                Me.CreaPdfOperationCompleted = AddressOf Me.OnCreaPdfOperationCompleted
            End If
            ' The two trailing Booleans must stay in the same order as in CreaPdf, because both
            ' are Boolean and a swap would not be caught at compile time.
            Me.InvokeAsync("CreaPdf", New Object() {pSessionID, pIDOlimpoDoc, pIDOlimpoDocFileRiferimento, pCodEnte, pCodAmbiente, pTipoTesto, SostituisciPdfEsistente, CreaPdfConAutentica}, Me.CreaPdfOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreaPdfOperationCompleted(ByVal arg As Object)
            ' Skips the args object when no handler is attached.
            If (Not (Me.CreaPdfCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results still holds the whole response array, and its element 0 is the string
                ' returned by CreaPdf.
                RaiseEvent CreaPdfCompleted(Me, New CreaPdfCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo2001.it/AggiornaCampi", RequestNamespace:="http://www.talvazo2001.it", ResponseNamespace:="http://www.talvazo2001.it", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AggiornaCampi(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFileRiferimento As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pLetteraPluri As Boolean, ByVal pProponiFirmatarioSmartCard As Boolean, ByVal pIndicaFirmatarioSmartCard As String, ByVal pTipoTesto As String) As String
            ' Nine values are sent in signature order. pLetteraPluri and
            ' pProponiFirmatarioSmartCard are Booleans at positions 5 and 6 (zero-based), and
            ' pIndicaFirmatarioSmartCard is a string that follows them. pTipoTesto comes last here
            ' but sixth in CreaPdf, so the two arrays cannot be copied from one another.
            Dim results() As Object = Me.Invoke("AggiornaCampi", New Object() {pSessionID, pIDOlimpoDoc, pIDOlimpoDocFileRiferimento, pCodEnte, pCodAmbiente, pLetteraPluri, pProponiFirmatarioSmartCard, pIndicaFirmatarioSmartCard, pTipoTesto})
            ' Returns element 0 unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AggiornaCampiAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFileRiferimento As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pLetteraPluri As Boolean, ByVal pProponiFirmatarioSmartCard As Boolean, ByVal pIndicaFirmatarioSmartCard As String, ByVal pTipoTesto As String)
            ' Forwards the nine arguments and adds Nothing as the user state.
            Me.AggiornaCampiAsync(pSessionID, pIDOlimpoDoc, pIDOlimpoDocFileRiferimento, pCodEnte, pCodAmbiente, pLetteraPluri, pProponiFirmatarioSmartCard, pIndicaFirmatarioSmartCard, pTipoTesto, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AggiornaCampiAsync(ByVal pSessionID As String, ByVal pIDOlimpoDoc As Long, ByVal pIDOlimpoDocFileRiferimento As Long, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal pLetteraPluri As Boolean, ByVal pProponiFirmatarioSmartCard As Boolean, ByVal pIndicaFirmatarioSmartCard As String, ByVal pTipoTesto As String, ByVal userState As Object)
            ' The field must hold a delegate before InvokeAsync is called, because InvokeAsync
            ' uses it as the completion target.
            If (Me.AggiornaCampiOperationCompleted Is Nothing) Then
                Me.AggiornaCampiOperationCompleted = AddressOf Me.OnAggiornaCampiOperationCompleted
            End If
            ' The array order must match AggiornaCampi, with pTipoTesto last. userState is
            ' returned in the completed event and is the value CancelAsync accepts.
            Me.InvokeAsync("AggiornaCampi", New Object() {pSessionID, pIDOlimpoDoc, pIDOlimpoDocFileRiferimento, pCodEnte, pCodAmbiente, pLetteraPluri, pProponiFirmatarioSmartCard, pIndicaFirmatarioSmartCard, pTipoTesto}, Me.AggiornaCampiOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
