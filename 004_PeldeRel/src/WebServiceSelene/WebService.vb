' Wraps a remote SOAP service as a .NET client in which every operation appears three ways: a
' blocking method, a pair of ...Async overloads and a ...Completed event. Blocking methods pass
' their arguments, in declared order, to the base class Invoke under the operation's name and cast
' element 0 of the reply to the declared type. The async overloads hand the same array to
' InvokeAsync together with a per-operation callback, and that callback turns the outcome into a
' typed event. The endpoint comes from application settings, and the shadowing Url and
' UseDefaultCredentials properties share one flag so that the process's default credentials are
' switched on automatically only for a localhost endpoint on a high port. Operations marked with
' the header attribute also send whatever object AuthenticationValue holds when the call starts,
' so it must be set before those calls.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceSelene

    ''' <summary>
    ''' The binding name and namespace must agree with the service description, and each operation
    ''' below repeats that namespace for both request and response. Because the style is literal and
    ''' wrapped, each call's parameters travel as child elements of one element named after the
    ''' operation. DebuggerStepThrough makes the debugger step over these members instead of into
    ''' them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceSoap", [Namespace]:="http://www.talvazo.eu")>  _
    Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Each operation has one SendOrPostCallback field like this. It stays Nothing until the
        ''' first ...Async call of that operation assigns it, and every later async call of the same
        ''' operation reuses that delegate instead of allocating a new one.
        ''' </summary>
        Private GetComuniListOperationCompleted As System.Threading.SendOrPostCallback

        Private GetComuniList2OperationCompleted As System.Threading.SendOrPostCallback

        Private GetCittadinanzeListOperationCompleted As System.Threading.SendOrPostCallback

        Private GetStatiListOperationCompleted As System.Threading.SendOrPostCallback

        Private GetProfessioniListOperationCompleted As System.Threading.SendOrPostCallback

        Private GetTitoliStudioListOperationCompleted As System.Threading.SendOrPostCallback

        Private GetParenteleListOperationCompleted As System.Threading.SendOrPostCallback

        Private GetToponimiListOperationCompleted As System.Threading.SendOrPostCallback

        Private GetToponimiList2OperationCompleted As System.Threading.SendOrPostCallback

        Private GetTipoDocumentoListOperationCompleted As System.Threading.SendOrPostCallback

        Private GetTipiVaccinazioniListOperationCompleted As System.Threading.SendOrPostCallback

        Private GetGradiMilitariListOperationCompleted As System.Threading.SendOrPostCallback

        Private GetCorpiMilitariListOperationCompleted As System.Threading.SendOrPostCallback

        Private GetFasiCheckDateOperationCompleted As System.Threading.SendOrPostCallback

        Private SetFasiCheckOperationCompleted As System.Threading.SendOrPostCallback

        Private SetANPROperationCompleted As System.Threading.SendOrPostCallback

        Private isANPR_ValidOperationCompleted As System.Threading.SendOrPostCallback

        Private setOpeStoricoOperationCompleted As System.Threading.SendOrPostCallback

        Private ChiudiNotificaANPROperationCompleted As System.Threading.SendOrPostCallback

        Private ChiudiProcedimentoStatoCivileOperationCompleted As System.Threading.SendOrPostCallback

        Private ChiudiSospensioneIrreperibileOperationCompleted As System.Threading.SendOrPostCallback

        Private controllaArchiviazioneOlimpoOperationCompleted As System.Threading.SendOrPostCallback

        Private leggiDatiStatoOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Holds the header object for the operations that carry
        ''' SoapHeaderAttribute("AuthenticationValue"). Nothing in this class assigns it, so it
        ''' stays Nothing until a caller sets AuthenticationValue.
        ''' </summary>
        Private authenticationValueField As Authentication

        Private LeggiDaOlimpoOperationCompleted As System.Threading.SendOrPostCallback

        Private RicercaAnagrafe_TombalOperationCompleted As System.Threading.SendOrPostCallback

        Private GetDatiPersona_TombalOperationCompleted As System.Threading.SendOrPostCallback

        Private ElaborazioneCallistoOperationCompleted As System.Threading.SendOrPostCallback

        Private RicercaPersone_ANPRSesamoOperationCompleted As System.Threading.SendOrPostCallback

        Private GetPopolaGraficoVariazioniOperationCompleted As System.Threading.SendOrPostCallback

        Private GetPopolaGraficoAnnualeOperationCompleted As System.Threading.SendOrPostCallback

        Private GetInfoVersioneOperationCompleted As System.Threading.SendOrPostCallback

        Private DownloadFileSuAmbienteLavoroTempOperationCompleted As System.Threading.SendOrPostCallback

        Private DownloadFileSuAmbienteLetturaTempOperationCompleted As System.Threading.SendOrPostCallback

        Private UploadFileSuAmbienteProtettoOperationCompleted As System.Threading.SendOrPostCallback

        Private ImpostaStatoClientAvviatoOperationCompleted As System.Threading.SendOrPostCallback

        Private ImpostaStatoClientAvviato_INIOperationCompleted As System.Threading.SendOrPostCallback

        Private GetPopolaGraficoStatisticheOperationCompleted As System.Threading.SendOrPostCallback

        Private GetPopolaGraficoStatisticheTOperationCompleted As System.Threading.SendOrPostCallback

        Private GetCampiTestoBaseListOperationCompleted As System.Threading.SendOrPostCallback

        Private GartevexConnectingOperationCompleted As System.Threading.SendOrPostCallback

        Private GartevexConnecting_1OperationCompleted As System.Threading.SendOrPostCallback

        Private GartevexConnecting_2OperationCompleted As System.Threading.SendOrPostCallback

        Private GartevexConnecting_3OperationCompleted As System.Threading.SendOrPostCallback

        Private GartevexConnecting_4OperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Records whether code has chosen UseDefaultCredentials rather than the constructor
        ''' inferring it from a localhost URL. A later Url change away from localhost switches
        ''' default credentials back off only while this is False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowing setter below rather than the base
            ' property directly. A malformed settings value makes System.Uri throw during the
            ' local check that follows, so construction fails instead of producing an instance
            ' with an unusable endpoint.
            Me.Url = Global.PeldeRel.My.MySettings.Default.PeldeRel_WebServiceSelene_WebService
            ' Example: a setting that names localhost on port 8080 takes this branch; the same
            ' host on port 80, or any other host name, takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' The shadowing UseDefaultCredentials setter has just forced the explicit flag to
                ' True, so clearing it here must come after that assignment. Without this step, a
                ' later move to a remote URL would leave default credentials switched on.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any endpoint that is not a high-port localhost, the credential choice counts
                ' as already settled. Later Url changes therefore never touch
                ' UseDefaultCredentials, which keeps the base class value until code sets it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' The framework finds this member through the name string in each SoapHeaderAttribute, so
        ''' renaming the property also means changing all fifteen attribute strings. Whatever it
        ''' holds at the moment a header-carrying call starts is what gets serialized into that
        ''' request.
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
        ''' Shadows the base Url so that changing the endpoint can undo the automatic credential
        ''' choice made in the constructor. Because this shadows rather than overrides, code that
        ''' sets Url through a SoapHttpClientProtocol reference bypasses this logic entirely.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The reset needs all three conditions: the current endpoint is localhost on port
                ' 1024 or higher, no code has set UseDefaultCredentials explicitly, and the new
                ' value is not such an endpoint. Example: built for localhost:8080 and then
                ' pointed at another host, default credentials turn off; pointed instead at
                ' localhost:9090, they stay on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False. Nothing
                    ' turns default credentials back on if the endpoint later returns to
                    ' localhost, because by then the old endpoint is no longer local and the first
                    ' condition fails.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The check has to run before this assignment, because it compares the old
                ' endpoint still held by the base class with the incoming value.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Any write through this property counts as an explicit decision, even one that writes the
        ''' current value again. From then on, Url changes leave credentials alone. As with Url,
        ''' writes made through a base-class reference skip the flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Raised only from OnGetComuniListOperationCompleted, and only after GetComuniListAsync.
        ''' The blocking GetComuniList never raises it. The base class posts completion through the
        ''' context captured when the async call started, so a call started on a UI thread raises
        ''' this event on that thread.
        ''' </summary>
        Public Event GetComuniListCompleted As GetComuniListCompletedEventHandler

        Public Event GetComuniList2Completed As GetComuniList2CompletedEventHandler

        Public Event GetCittadinanzeListCompleted As GetCittadinanzeListCompletedEventHandler

        Public Event GetStatiListCompleted As GetStatiListCompletedEventHandler

        Public Event GetProfessioniListCompleted As GetProfessioniListCompletedEventHandler

        Public Event GetTitoliStudioListCompleted As GetTitoliStudioListCompletedEventHandler

        Public Event GetParenteleListCompleted As GetParenteleListCompletedEventHandler

        Public Event GetToponimiListCompleted As GetToponimiListCompletedEventHandler

        Public Event GetToponimiList2Completed As GetToponimiList2CompletedEventHandler

        Public Event GetTipoDocumentoListCompleted As GetTipoDocumentoListCompletedEventHandler

        Public Event GetTipiVaccinazioniListCompleted As GetTipiVaccinazioniListCompletedEventHandler

        Public Event GetGradiMilitariListCompleted As GetGradiMilitariListCompletedEventHandler

        Public Event GetCorpiMilitariListCompleted As GetCorpiMilitariListCompletedEventHandler

        Public Event GetFasiCheckDateCompleted As GetFasiCheckDateCompletedEventHandler

        Public Event SetFasiCheckCompleted As SetFasiCheckCompletedEventHandler

        ''' <summary>
        ''' Like every ...Completed event here, this one fires once per finished async call of its
        ''' operation. It fires whether that call succeeded, failed or was cancelled, so handlers
        ''' must check the error and cancelled state before reading results.
        ''' </summary>
        Public Event SetANPRCompleted As SetANPRCompletedEventHandler

        Public Event isANPR_ValidCompleted As isANPR_ValidCompletedEventHandler

        Public Event setOpeStoricoCompleted As setOpeStoricoCompletedEventHandler

        Public Event ChiudiNotificaANPRCompleted As ChiudiNotificaANPRCompletedEventHandler

        Public Event ChiudiProcedimentoStatoCivileCompleted As ChiudiProcedimentoStatoCivileCompletedEventHandler

        Public Event ChiudiSospensioneIrreperibileCompleted As ChiudiSospensioneIrreperibileCompletedEventHandler

        Public Event controllaArchiviazioneOlimpoCompleted As controllaArchiviazioneOlimpoCompletedEventHandler

        Public Event leggiDatiStatoCompleted As leggiDatiStatoCompletedEventHandler

        Public Event LeggiDaOlimpoCompleted As LeggiDaOlimpoCompletedEventHandler

        Public Event RicercaAnagrafe_TombalCompleted As RicercaAnagrafe_TombalCompletedEventHandler

        Public Event GetDatiPersona_TombalCompleted As GetDatiPersona_TombalCompletedEventHandler

        Public Event ElaborazioneCallistoCompleted As ElaborazioneCallistoCompletedEventHandler

        Public Event RicercaPersone_ANPRSesamoCompleted As RicercaPersone_ANPRSesamoCompletedEventHandler

        Public Event GetPopolaGraficoVariazioniCompleted As GetPopolaGraficoVariazioniCompletedEventHandler

        Public Event GetPopolaGraficoAnnualeCompleted As GetPopolaGraficoAnnualeCompletedEventHandler

        Public Event GetInfoVersioneCompleted As GetInfoVersioneCompletedEventHandler

        Public Event DownloadFileSuAmbienteLavoroTempCompleted As DownloadFileSuAmbienteLavoroTempCompletedEventHandler

        Public Event DownloadFileSuAmbienteLetturaTempCompleted As DownloadFileSuAmbienteLetturaTempCompletedEventHandler

        Public Event UploadFileSuAmbienteProtettoCompleted As UploadFileSuAmbienteProtettoCompletedEventHandler

        Public Event ImpostaStatoClientAvviatoCompleted As ImpostaStatoClientAvviatoCompletedEventHandler

        Public Event ImpostaStatoClientAvviato_INICompleted As ImpostaStatoClientAvviato_INICompletedEventHandler

        Public Event GetPopolaGraficoStatisticheCompleted As GetPopolaGraficoStatisticheCompletedEventHandler

        Public Event GetPopolaGraficoStatisticheTCompleted As GetPopolaGraficoStatisticheTCompletedEventHandler

        Public Event GetCampiTestoBaseListCompleted As GetCampiTestoBaseListCompletedEventHandler

        ''' <summary>
        ''' The five Gartevex events are separate, each tied to its own operation's callback, so a
        ''' handler attached to one never sees completions of the other four.
        ''' </summary>
        Public Event GartevexConnectingCompleted As GartevexConnectingCompletedEventHandler

        Public Event GartevexConnecting_1Completed As GartevexConnecting_1CompletedEventHandler

        Public Event GartevexConnecting_2Completed As GartevexConnecting_2CompletedEventHandler

        Public Event GartevexConnecting_3Completed As GartevexConnecting_3CompletedEventHandler

        Public Event GartevexConnecting_4Completed As GartevexConnecting_4CompletedEventHandler

        ''' <summary>
        ''' Blocking call that sends prefixText and returns the string array from the response. It
        ''' carries no authentication header, so AuthenticationValue has no effect here. A SOAP
        ''' fault or transport failure comes back as an exception from Invoke, not as an empty
        ''' array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GetComuniList", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetComuniList(ByVal prefixText As String) As String()
            ' Invoke looks this method up by the name string to read its SOAP attributes, so the
            ' string must match the method name exactly. The object array must list the arguments
            ' in declared order. Element 0 of the reply is the return value, since no parameter is
            ' ByRef.
            Dim results() As Object = Me.Invoke("GetComuniList", New Object() {prefixText})
            ' If the response carries no array, element 0 is Nothing and so is the cast result,
            ' not an empty array. Callers should test for Nothing before reading Length.
            Return CType(results(0),String())
        End Function

        ''' <summary>
        ''' Starts the call with a Nothing userState, so completed handlers cannot tell this call
        ''' apart from other calls started the same way.
        ''' </summary>
        Public Overloads Sub GetComuniListAsync(ByVal prefixText As String)
            Me.GetComuniListAsync(prefixText, Nothing)
        End Sub

        Public Overloads Sub GetComuniListAsync(ByVal prefixText As String, ByVal userState As Object)
            ' The callback is built on the first async call and then reused. Creating it lazily
            ' leaves the field Nothing for clients that only ever use the blocking method.
            If (Me.GetComuniListOperationCompleted Is Nothing) Then
                Me.GetComuniListOperationCompleted = AddressOf Me.OnGetComuniListOperationCompleted
            End If
            ' Returns at once while the request runs in the background, and
            ' OnGetComuniListOperationCompleted receives the outcome. A non-Nothing userState must
            ' be unique among calls still pending on this instance, because the base class keys
            ' pending operations by it and rejects a duplicate. CancelAsync expects the same
            ' object.
            Me.InvokeAsync("GetComuniList", New Object() {prefixText}, Me.GetComuniListOperationCompleted, userState)
        End Sub

        Private Sub OnGetComuniListOperationCompleted(ByVal arg As Object)
            ' GetComuniListCompletedEvent is the hidden field VB creates behind the event. When no
            ' handler is attached, no argument object is built, which also means a failed call
            ' reports its error nowhere.
            If (Not (Me.GetComuniListCompletedEvent) Is Nothing) Then
                ' The base class passes InvokeCompletedEventArgs to this callback. Its Results
                ' array is forwarded whole, together with Error, Cancelled and UserState, so the
                ' typed event argument carries everything the base class produced.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetComuniListCompleted(Me, New GetComuniListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same request shape as GetComuniList, a single prefixText, but with its own SOAP action,
        ''' so the server dispatches it as a separate operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GetComuniList2", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetComuniList2(ByVal prefixText As String) As String()
            ' Only this name string and the action attribute distinguish this request from
            ' GetComuniList. A copied method whose string was not updated would quietly use the
            ' other operation's metadata.
            Dim results() As Object = Me.Invoke("GetComuniList2", New Object() {prefixText})
            Return CType(results(0),String())
        End Function

        Public Overloads Sub GetComuniList2Async(ByVal prefixText As String)
            Me.GetComuniList2Async(prefixText, Nothing)
        End Sub

        ''' <summary>
        ''' Works like GetComuniListAsync but uses its own callback field and event, so calls of the
        ''' two operations can run at the same time without their completions mixing.
        ''' </summary>
        Public Overloads Sub GetComuniList2Async(ByVal prefixText As String, ByVal userState As Object)
            If (Me.GetComuniList2OperationCompleted Is Nothing) Then
                Me.GetComuniList2OperationCompleted = AddressOf Me.OnGetComuniList2OperationCompleted
            End If
            Me.InvokeAsync("GetComuniList2", New Object() {prefixText}, Me.GetComuniList2OperationCompleted, userState)
        End Sub

        Private Sub OnGetComuniList2OperationCompleted(ByVal arg As Object)
            ' With no handler on GetComuniList2Completed, the result is dropped here and the call
            ' leaves no trace.
            If (Not (Me.GetComuniList2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetComuniList2Completed(Me, New GetComuniList2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' One-string lookup like the other list operations. prefixText is passed on without any
        ''' check in this method, so an empty or Nothing value reaches the serializer as it is, and
        ''' the server decides what comes back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GetCittadinanzeList", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCittadinanzeList(ByVal prefixText As String) As String()
            ' A single-element argument array, because the operation declares exactly one
            ' parameter. Adding a parameter means updating both this array and the one in
            ' GetCittadinanzeListAsync.
            Dim results() As Object = Me.Invoke("GetCittadinanzeList", New Object() {prefixText})
            Return CType(results(0),String())
        End Function

        Public Overloads Sub GetCittadinanzeListAsync(ByVal prefixText As String)
            Me.GetCittadinanzeListAsync(prefixText, Nothing)
        End Sub

        ''' <summary>
        ''' The blocking and async paths share no state apart from the instance's endpoint and
        ''' credentials. A blocking call may therefore run while an async call of the same operation
        ''' is pending.
        ''' </summary>
        Public Overloads Sub GetCittadinanzeListAsync(ByVal prefixText As String, ByVal userState As Object)
            If (Me.GetCittadinanzeListOperationCompleted Is Nothing) Then
                Me.GetCittadinanzeListOperationCompleted = AddressOf Me.OnGetCittadinanzeListOperationCompleted
            End If
            Me.InvokeAsync("GetCittadinanzeList", New Object() {prefixText}, Me.GetCittadinanzeListOperationCompleted, userState)
        End Sub

        Private Sub OnGetCittadinanzeListOperationCompleted(ByVal arg As Object)
            ' The event field is read at completion time, not when the call starts, so a handler
            ' attached after GetCittadinanzeListAsync returns but before the reply arrives still
            ' receives it.
            If (Not (Me.GetCittadinanzeListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCittadinanzeListCompleted(Me, New GetCittadinanzeListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Returns a string array for a prefix, like the other list operations. A Nothing reply is
        ''' passed through to the caller unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GetStatiList", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStatiList(ByVal prefixText As String) As String()
            Dim results() As Object = Me.Invoke("GetStatiList", New Object() {prefixText})
            Return CType(results(0),String())
        End Function

        Public Overloads Sub GetStatiListAsync(ByVal prefixText As String)
            Me.GetStatiListAsync(prefixText, Nothing)
        End Sub

        ''' <summary>
        ''' userState can be any object, such as the prefix itself or a request counter. It comes
        ''' back unchanged in the event arguments, which lets a handler drop replies that belong to
        ''' an older keystroke.
        ''' </summary>
        Public Overloads Sub GetStatiListAsync(ByVal prefixText As String, ByVal userState As Object)
            If (Me.GetStatiListOperationCompleted Is Nothing) Then
                Me.GetStatiListOperationCompleted = AddressOf Me.OnGetStatiListOperationCompleted
            End If
            Me.InvokeAsync("GetStatiList", New Object() {prefixText}, Me.GetStatiListOperationCompleted, userState)
        End Sub

        Private Sub OnGetStatiListOperationCompleted(ByVal arg As Object)
            ' Handlers run after this check on the posted context, so an exception thrown inside a
            ' handler propagates from there, not from GetStatiListAsync.
            If (Not (Me.GetStatiListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStatiListCompleted(Me, New GetStatiListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' One prefixText argument in, a string array out; the element order is whatever the
        ''' service returns, since nothing here sorts it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GetProfessioniList", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfessioniList(ByVal prefixText As String) As String()
            Dim results() As Object = Me.Invoke("GetProfessioniList", New Object() {prefixText})
            Return CType(results(0),String())
        End Function

        Public Overloads Sub GetProfessioniListAsync(ByVal prefixText As String)
            Me.GetProfessioniListAsync(prefixText, Nothing)
        End Sub

        ''' <summary>
        ''' Calling this twice with the same non-Nothing userState before the first reply arrives is
        ''' rejected by the base class. Nothing as the userState avoids that check but loses the
        ''' ability to tell the calls apart.
        ''' </summary>
        Public Overloads Sub GetProfessioniListAsync(ByVal prefixText As String, ByVal userState As Object)
            If (Me.GetProfessioniListOperationCompleted Is Nothing) Then
                Me.GetProfessioniListOperationCompleted = AddressOf Me.OnGetProfessioniListOperationCompleted
            End If
            Me.InvokeAsync("GetProfessioniList", New Object() {prefixText}, Me.GetProfessioniListOperationCompleted, userState)
        End Sub

        Private Sub OnGetProfessioniListOperationCompleted(ByVal arg As Object)
            ' The typed argument class is built only when a handler exists, so this callback adds
            ' no work for callers who start the call and ignore its result.
            If (Not (Me.GetProfessioniListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProfessioniListCompleted(Me, New GetProfessioniListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same single-parameter list pattern. The array cast below yields Nothing when the
        ''' response element is absent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GetTitoliStudioList", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTitoliStudioList(ByVal prefixText As String) As String()
            Dim results() As Object = Me.Invoke("GetTitoliStudioList", New Object() {prefixText})
            Return CType(results(0),String())
        End Function

        Public Overloads Sub GetTitoliStudioListAsync(ByVal prefixText As String)
            Me.GetTitoliStudioListAsync(prefixText, Nothing)
        End Sub

        ''' <summary>
        ''' The callback field is assigned without locking, so two threads starting the first async
        ''' call together may each create a delegate. Both delegates point at the same method, so
        ''' either one delivers the completion correctly.
        ''' </summary>
        Public Overloads Sub GetTitoliStudioListAsync(ByVal prefixText As String, ByVal userState As Object)
            If (Me.GetTitoliStudioListOperationCompleted Is Nothing) Then
                Me.GetTitoliStudioListOperationCompleted = AddressOf Me.OnGetTitoliStudioListOperationCompleted
            End If
            Me.InvokeAsync("GetTitoliStudioList", New Object() {prefixText}, Me.GetTitoliStudioListOperationCompleted, userState)
        End Sub

        Private Sub OnGetTitoliStudioListOperationCompleted(ByVal arg As Object)
            ' Error is set and Results carries no usable value when the call failed, so handlers
            ' must check Error before reading the result.
            If (Not (Me.GetTitoliStudioListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTitoliStudioListCompleted(Me, New GetTitoliStudioListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' flagIS is declared Short, so it travels as a 16-bit value. A caller's Integer above
        ''' 32767 fails when converted, before any request is built.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GetParenteleList", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetParenteleList(ByVal prefixText As String, ByVal flagIS As Short) As String()
            ' The two arguments are boxed into the array in the order prefixText, flagIS, which
            ' must match the parameter order declared for the wrapped request element.
            Dim results() As Object = Me.Invoke("GetParenteleList", New Object() {prefixText, flagIS})
            Return CType(results(0),String())
        End Function

        Public Overloads Sub GetParenteleListAsync(ByVal prefixText As String, ByVal flagIS As Short)
            Me.GetParenteleListAsync(prefixText, flagIS, Nothing)
        End Sub

        ''' <summary>
        ''' flagIS is boxed into the argument array when the call starts, so changing the caller's
        ''' variable afterwards has no effect on the pending request.
        ''' </summary>
        Public Overloads Sub GetParenteleListAsync(ByVal prefixText As String, ByVal flagIS As Short, ByVal userState As Object)
            If (Me.GetParenteleListOperationCompleted Is Nothing) Then
                Me.GetParenteleListOperationCompleted = AddressOf Me.OnGetParenteleListOperationCompleted
            End If
            Me.InvokeAsync("GetParenteleList", New Object() {prefixText, flagIS}, Me.GetParenteleListOperationCompleted, userState)
        End Sub

        Private Sub OnGetParenteleListOperationCompleted(ByVal arg As Object)
            ' Completion runs on the context captured by InvokeAsync. On a thread without a
            ' synchronization context, it runs on a worker thread, and handlers that touch UI
            ' controls must marshal themselves.
            If (Not (Me.GetParenteleListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetParenteleListCompleted(Me, New GetParenteleListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' estero is a 64-bit Long, so any Integer a caller passes widens without loss. The service
        ''' receives it as a long element rather than a flag, so values other than 0 and 1 are not
        ''' rejected here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GetToponimiList", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetToponimiList(ByVal prefixText As String, ByVal estero As Long) As String()
            ' Element 0 is the only element read; any other data in the reply is ignored.
            Dim results() As Object = Me.Invoke("GetToponimiList", New Object() {prefixText, estero})
            Return CType(results(0),String())
        End Function

        Public Overloads Sub GetToponimiListAsync(ByVal prefixText As String, ByVal estero As Long)
            Me.GetToponimiListAsync(prefixText, estero, Nothing)
        End Sub

        ''' <summary>
        ''' The three-argument overload is the one that does the work; the two-argument form only
        ''' supplies Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetToponimiListAsync(ByVal prefixText As String, ByVal estero As Long, ByVal userState As Object)
            If (Me.GetToponimiListOperationCompleted Is Nothing) Then
                Me.GetToponimiListOperationCompleted = AddressOf Me.OnGetToponimiListOperationCompleted
            End If
            Me.InvokeAsync("GetToponimiList", New Object() {prefixText, estero}, Me.GetToponimiListOperationCompleted, userState)
        End Sub

        Private Sub OnGetToponimiListOperationCompleted(ByVal arg As Object)
            ' No retry or timeout handling happens here; a timeout from the base class arrives
            ' through Error like any other failure.
            If (Not (Me.GetToponimiListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetToponimiListCompleted(Me, New GetToponimiListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same parameters as GetToponimiList, prefixText and the Long estero, but dispatched under
        ''' its own action. The two can be swapped only where the service gives them equal results.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GetToponimiList2", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetToponimiList2(ByVal prefixText As String, ByVal estero As Long) As String()
            ' Reusing the same argument order as GetToponimiList keeps the two call sites
            ' interchangeable at the source level.
            Dim results() As Object = Me.Invoke("GetToponimiList2", New Object() {prefixText, estero})
            Return CType(results(0),String())
        End Function

        Public Overloads Sub GetToponimiList2Async(ByVal prefixText As String, ByVal estero As Long)
            Me.GetToponimiList2Async(prefixText, estero, Nothing)
        End Sub

        ''' <summary>
        ''' The callback field for this operation is separate from GetToponimiList's, so completions
        ''' of the two never cross even when both are pending.
        ''' </summary>
        Public Overloads Sub GetToponimiList2Async(ByVal prefixText As String, ByVal estero As Long, ByVal userState As Object)
            If (Me.GetToponimiList2OperationCompleted Is Nothing) Then
                Me.GetToponimiList2OperationCompleted = AddressOf Me.OnGetToponimiList2OperationCompleted
            End If
            Me.InvokeAsync("GetToponimiList2", New Object() {prefixText, estero}, Me.GetToponimiList2OperationCompleted, userState)
        End Sub

        Private Sub OnGetToponimiList2OperationCompleted(ByVal arg As Object)
            ' Cancelled is True in the forwarded arguments when CancelAsync stopped the call, in
            ' which case the result should not be read.
            If (Not (Me.GetToponimiList2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetToponimiList2Completed(Me, New GetToponimiList2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' IDTipoDocumento is a Long, sent alongside prefixText in that order. Nothing here checks
        ''' that the identifier exists before the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GetTipoDocumentoList", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTipoDocumentoList(ByVal prefixText As String, ByVal IDTipoDocumento As Long) As String()
            ' The array order matches the declared parameters, so callers cannot reorder arguments
            ' by name on the wire; the serializer follows position.
            Dim results() As Object = Me.Invoke("GetTipoDocumentoList", New Object() {prefixText, IDTipoDocumento})
            Return CType(results(0),String())
        End Function

        Public Overloads Sub GetTipoDocumentoListAsync(ByVal prefixText As String, ByVal IDTipoDocumento As Long)
            Me.GetTipoDocumentoListAsync(prefixText, IDTipoDocumento, Nothing)
        End Sub

        ''' <summary>
        ''' Each call allocates a new argument array, so concurrent calls on this instance do not
        ''' share parameter storage.
        ''' </summary>
        Public Overloads Sub GetTipoDocumentoListAsync(ByVal prefixText As String, ByVal IDTipoDocumento As Long, ByVal userState As Object)
            If (Me.GetTipoDocumentoListOperationCompleted Is Nothing) Then
                Me.GetTipoDocumentoListOperationCompleted = AddressOf Me.OnGetTipoDocumentoListOperationCompleted
            End If
            Me.InvokeAsync("GetTipoDocumentoList", New Object() {prefixText, IDTipoDocumento}, Me.GetTipoDocumentoListOperationCompleted, userState)
        End Sub

        Private Sub OnGetTipoDocumentoListOperationCompleted(ByVal arg As Object)
            ' The handler test is a snapshot; a handler removed on another thread between the test
            ' and the raise is handled safely by VB's RaiseEvent, which copies the delegate first.
            If (Not (Me.GetTipoDocumentoListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTipoDocumentoListCompleted(Me, New GetTipoDocumentoListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Single-prefix list operation with a string-array result and no header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GetTipiVaccinazioniList", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTipiVaccinazioniList(ByVal prefixText As String) As String()
            Dim results() As Object = Me.Invoke("GetTipiVaccinazioniList", New Object() {prefixText})
            Return CType(results(0),String())
        End Function

        Public Overloads Sub GetTipiVaccinazioniListAsync(ByVal prefixText As String)
            Me.GetTipiVaccinazioniListAsync(prefixText, Nothing)
        End Sub

        ''' <summary>
        ''' If the instance is disposed while this call is pending, the outcome depends on the base
        ''' class. Callers that dispose the proxy should cancel pending calls first.
        ''' </summary>
        Public Overloads Sub GetTipiVaccinazioniListAsync(ByVal prefixText As String, ByVal userState As Object)
            If (Me.GetTipiVaccinazioniListOperationCompleted Is Nothing) Then
                Me.GetTipiVaccinazioniListOperationCompleted = AddressOf Me.OnGetTipiVaccinazioniListOperationCompleted
            End If
            Me.InvokeAsync("GetTipiVaccinazioniList", New Object() {prefixText}, Me.GetTipiVaccinazioniListOperationCompleted, userState)
        End Sub

        Private Sub OnGetTipiVaccinazioniListOperationCompleted(ByVal arg As Object)
            ' Results is passed along untouched, so an empty array from the server and a missing
            ' element stay distinguishable for the handler.
            If (Not (Me.GetTipiVaccinazioniListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTipiVaccinazioniListCompleted(Me, New GetTipiVaccinazioniListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Single-prefix list operation like the others; switching the endpoint through Url before
        ''' this call changes which server answers.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GetGradiMilitariList", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetGradiMilitariList(ByVal prefixText As String) As String()
            Dim results() As Object = Me.Invoke("GetGradiMilitariList", New Object() {prefixText})
            Return CType(results(0),String())
        End Function

        Public Overloads Sub GetGradiMilitariListAsync(ByVal prefixText As String)
            Me.GetGradiMilitariListAsync(prefixText, Nothing)
        End Sub

        ''' <summary>
        ''' Url and credentials are read when the request is sent, so changing them while a call is
        ''' pending is unsafe to rely on.
        ''' </summary>
        Public Overloads Sub GetGradiMilitariListAsync(ByVal prefixText As String, ByVal userState As Object)
            If (Me.GetGradiMilitariListOperationCompleted Is Nothing) Then
                Me.GetGradiMilitariListOperationCompleted = AddressOf Me.OnGetGradiMilitariListOperationCompleted
            End If
            Me.InvokeAsync("GetGradiMilitariList", New Object() {prefixText}, Me.GetGradiMilitariListOperationCompleted, userState)
        End Sub

        Private Sub OnGetGradiMilitariListOperationCompleted(ByVal arg As Object)
            ' Raising the typed event is the only way an async result leaves this class; nothing
            ' is stored on the instance.
            If (Not (Me.GetGradiMilitariListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetGradiMilitariListCompleted(Me, New GetGradiMilitariListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Last of the single-prefix list operations before the operations that take structured
        ''' arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GetCorpiMilitariList", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCorpiMilitariList(ByVal prefixText As String) As String()
            Dim results() As Object = Me.Invoke("GetCorpiMilitariList", New Object() {prefixText})
            Return CType(results(0),String())
        End Function

        Public Overloads Sub GetCorpiMilitariListAsync(ByVal prefixText As String)
            Me.GetCorpiMilitariListAsync(prefixText, Nothing)
        End Sub

        ''' <summary>
        ''' Same lazy-callback pattern. The delegate captures Me, so a pending call keeps this
        ''' instance reachable until it completes.
        ''' </summary>
        Public Overloads Sub GetCorpiMilitariListAsync(ByVal prefixText As String, ByVal userState As Object)
            If (Me.GetCorpiMilitariListOperationCompleted Is Nothing) Then
                Me.GetCorpiMilitariListOperationCompleted = AddressOf Me.OnGetCorpiMilitariListOperationCompleted
            End If
            Me.InvokeAsync("GetCorpiMilitariList", New Object() {prefixText}, Me.GetCorpiMilitariListOperationCompleted, userState)
        End Sub

        Private Sub OnGetCorpiMilitariListOperationCompleted(ByVal arg As Object)
            ' The typed argument object wraps the base arguments without copying the Results
            ' array.
            If (Not (Me.GetCorpiMilitariListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCorpiMilitariListCompleted(Me, New GetCorpiMilitariListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' All four arguments, including data, are strings, so no date formatting is applied here.
        ''' Whatever text format the caller builds reaches the server unchanged. Results are a
        ''' string array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GetFasiCheckDate", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFasiCheckDate(ByVal data As String, ByVal cod As String, ByVal revun As String, ByVal idele As String) As String()
            ' The order data, cod, revun, idele is shared with SetFasiCheck. Keeping both arrays
            ' in the same order matters, because all four are strings and a swap still compiles.
            Dim results() As Object = Me.Invoke("GetFasiCheckDate", New Object() {data, cod, revun, idele})
            Return CType(results(0),String())
        End Function

        Public Overloads Sub GetFasiCheckDateAsync(ByVal data As String, ByVal cod As String, ByVal revun As String, ByVal idele As String)
            Me.GetFasiCheckDateAsync(data, cod, revun, idele, Nothing)
        End Sub

        ''' <summary>
        ''' The four string arguments are captured in the array when the call starts; later changes
        ''' to the caller's variables do not affect it.
        ''' </summary>
        Public Overloads Sub GetFasiCheckDateAsync(ByVal data As String, ByVal cod As String, ByVal revun As String, ByVal idele As String, ByVal userState As Object)
            If (Me.GetFasiCheckDateOperationCompleted Is Nothing) Then
                Me.GetFasiCheckDateOperationCompleted = AddressOf Me.OnGetFasiCheckDateOperationCompleted
            End If
            Me.InvokeAsync("GetFasiCheckDate", New Object() {data, cod, revun, idele}, Me.GetFasiCheckDateOperationCompleted, userState)
        End Sub

        Private Sub OnGetFasiCheckDateOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the fetched array is discarded, so callers that need the
            ' result must attach the handler before starting the call.
            If (Not (Me.GetFasiCheckDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFasiCheckDateCompleted(Me, New GetFasiCheckDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes the same first four strings as GetFasiCheckDate plus strfasi and the Long
        ''' statoRev. It returns a Boolean, which is the only signal of the server's outcome apart
        ''' from exceptions.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/SetFasiCheck", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetFasiCheck(ByVal data As String, ByVal cod As String, ByVal revun As String, ByVal idele As String, ByVal strfasi As String, ByVal statoRev As Long) As Boolean
            ' Six arguments in declared order. Because four of them are adjacent strings, a caller
            ' that swaps two compiles cleanly and sends the wrong fields.
            Dim results() As Object = Me.Invoke("SetFasiCheck", New Object() {data, cod, revun, idele, strfasi, statoRev})
            ' CType of a Nothing element to Boolean gives False in VB, so a reply without a value
            ' reads the same as an explicit False.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub SetFasiCheckAsync(ByVal data As String, ByVal cod As String, ByVal revun As String, ByVal idele As String, ByVal strfasi As String, ByVal statoRev As Long)
            Me.SetFasiCheckAsync(data, cod, revun, idele, strfasi, statoRev, Nothing)
        End Sub

        Public Overloads Sub SetFasiCheckAsync(ByVal data As String, ByVal cod As String, ByVal revun As String, ByVal idele As String, ByVal strfasi As String, ByVal statoRev As Long, ByVal userState As Object)
            If (Me.SetFasiCheckOperationCompleted Is Nothing) Then
                Me.SetFasiCheckOperationCompleted = AddressOf Me.OnSetFasiCheckOperationCompleted
            End If
            ' Both the sync and async forms send identical arrays, so an operation built with the
            ' async form can be switched to the blocking one without changing parameters.
            Me.InvokeAsync("SetFasiCheck", New Object() {data, cod, revun, idele, strfasi, statoRev}, Me.SetFasiCheckOperationCompleted, userState)
        End Sub

        Private Sub OnSetFasiCheckOperationCompleted(ByVal arg As Object)
            ' Handlers receive the Boolean result through the typed arguments; when Error is set,
            ' that value is not meaningful.
            If (Not (Me.SetFasiCheckCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetFasiCheckCompleted(Me, New SetFasiCheckCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends one string flag and returns a Boolean. Nothing is validated locally, so any
        ''' string, including Nothing, is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/SetANPR", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetANPR(ByVal flag As String) As Boolean
            Dim results() As Object = Me.Invoke("SetANPR", New Object() {flag})
            ' A reply with no value converts to False here, the same as a refusal.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub SetANPRAsync(ByVal flag As String)
            Me.SetANPRAsync(flag, Nothing)
        End Sub

        ''' <summary>
        ''' As with every async form, the Boolean arrives later through SetANPRCompleted, not as a
        ''' return value.
        ''' </summary>
        Public Overloads Sub SetANPRAsync(ByVal flag As String, ByVal userState As Object)
            If (Me.SetANPROperationCompleted Is Nothing) Then
                Me.SetANPROperationCompleted = AddressOf Me.OnSetANPROperationCompleted
            End If
            Me.InvokeAsync("SetANPR", New Object() {flag}, Me.SetANPROperationCompleted, userState)
        End Sub

        Private Sub OnSetANPROperationCompleted(ByVal arg As Object)
            ' No handler means the Boolean outcome is lost along with any error.
            If (Not (Me.SetANPRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetANPRCompleted(Me, New SetANPRCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' IDComune is a Long and dataRif a string. The date text is not parsed here, so its format
        ''' is whatever the server expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/isANPR_Valid", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function isANPR_Valid(ByVal IDComune As Long, ByVal dataRif As String) As Boolean
            Dim results() As Object = Me.Invoke("isANPR_Valid", New Object() {IDComune, dataRif})
            ' Unlike the other lookups, the answer is a Boolean, so a missing response value reads
            ' as False rather than raising an error.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub isANPR_ValidAsync(ByVal IDComune As Long, ByVal dataRif As String)
            Me.isANPR_ValidAsync(IDComune, dataRif, Nothing)
        End Sub

        ''' <summary>
        ''' Argument order IDComune then dataRif is repeated in the async array; both arrays must
        ''' change together if the signature changes.
        ''' </summary>
        Public Overloads Sub isANPR_ValidAsync(ByVal IDComune As Long, ByVal dataRif As String, ByVal userState As Object)
            If (Me.isANPR_ValidOperationCompleted Is Nothing) Then
                Me.isANPR_ValidOperationCompleted = AddressOf Me.OnisANPR_ValidOperationCompleted
            End If
            Me.InvokeAsync("isANPR_Valid", New Object() {IDComune, dataRif}, Me.isANPR_ValidOperationCompleted, userState)
        End Sub

        Private Sub OnisANPR_ValidOperationCompleted(ByVal arg As Object)
            ' Completion handling is identical to the other Boolean operations. Only the event and
            ' argument types differ.
            If (Not (Me.isANPR_ValidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent isANPR_ValidCompleted(Me, New isANPR_ValidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' One string in, one Boolean out, with no header attached.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/setOpeStorico", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function setOpeStorico(ByVal ope As String) As Boolean
            Dim results() As Object = Me.Invoke("setOpeStorico", New Object() {ope})
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub setOpeStoricoAsync(ByVal ope As String)
            Me.setOpeStoricoAsync(ope, Nothing)
        End Sub

        ''' <summary>
        ''' Calls started through this overload share one callback field with no per-call state, so
        ''' each call is identified only by its userState.
        ''' </summary>
        Public Overloads Sub setOpeStoricoAsync(ByVal ope As String, ByVal userState As Object)
            If (Me.setOpeStoricoOperationCompleted Is Nothing) Then
                Me.setOpeStoricoOperationCompleted = AddressOf Me.OnsetOpeStoricoOperationCompleted
            End If
            Me.InvokeAsync("setOpeStorico", New Object() {ope}, Me.setOpeStoricoOperationCompleted, userState)
        End Sub

        Private Sub OnsetOpeStoricoOperationCompleted(ByVal arg As Object)
            ' Dropped silently when nothing listens, as with every completion callback here.
            If (Not (Me.setOpeStoricoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent setOpeStoricoCompleted(Me, New setOpeStoricoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes one Long identifier and returns a Boolean. Passing 0 is sent as is; no local guard
        ''' rejects it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/ChiudiNotificaANPR", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChiudiNotificaANPR(ByVal idopeanpr As Long) As Boolean
            Dim results() As Object = Me.Invoke("ChiudiNotificaANPR", New Object() {idopeanpr})
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub ChiudiNotificaANPRAsync(ByVal idopeanpr As Long)
            Me.ChiudiNotificaANPRAsync(idopeanpr, Nothing)
        End Sub

        ''' <summary>
        ''' The Long identifier is boxed into the array, so the async and sync forms send the same
        ''' 64-bit value.
        ''' </summary>
        Public Overloads Sub ChiudiNotificaANPRAsync(ByVal idopeanpr As Long, ByVal userState As Object)
            If (Me.ChiudiNotificaANPROperationCompleted Is Nothing) Then
                Me.ChiudiNotificaANPROperationCompleted = AddressOf Me.OnChiudiNotificaANPROperationCompleted
            End If
            Me.InvokeAsync("ChiudiNotificaANPR", New Object() {idopeanpr}, Me.ChiudiNotificaANPROperationCompleted, userState)
        End Sub

        Private Sub OnChiudiNotificaANPROperationCompleted(ByVal arg As Object)
            ' The Boolean result and any fault both travel only through the event.
            If (Not (Me.ChiudiNotificaANPRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ChiudiNotificaANPRCompleted(Me, New ChiudiNotificaANPRCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Two Longs, idatto then tipoProcedimento, both 64-bit. Because they share a type,
        ''' swapping them compiles and sends the wrong values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/ChiudiProcedimentoStatoCivile", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChiudiProcedimentoStatoCivile(ByVal idatto As Long, ByVal tipoProcedimento As Long) As Boolean
            ' The array order must match the declared order, which is the only thing that tells
            ' the two Longs apart on the wire.
            Dim results() As Object = Me.Invoke("ChiudiProcedimentoStatoCivile", New Object() {idatto, tipoProcedimento})
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub ChiudiProcedimentoStatoCivileAsync(ByVal idatto As Long, ByVal tipoProcedimento As Long)
            Me.ChiudiProcedimentoStatoCivileAsync(idatto, tipoProcedimento, Nothing)
        End Sub

        ''' <summary>
        ''' userState is the caller's way to tie a completion back to the idatto that started it.
        ''' </summary>
        Public Overloads Sub ChiudiProcedimentoStatoCivileAsync(ByVal idatto As Long, ByVal tipoProcedimento As Long, ByVal userState As Object)
            If (Me.ChiudiProcedimentoStatoCivileOperationCompleted Is Nothing) Then
                Me.ChiudiProcedimentoStatoCivileOperationCompleted = AddressOf Me.OnChiudiProcedimentoStatoCivileOperationCompleted
            End If
            Me.InvokeAsync("ChiudiProcedimentoStatoCivile", New Object() {idatto, tipoProcedimento}, Me.ChiudiProcedimentoStatoCivileOperationCompleted, userState)
        End Sub

        Private Sub OnChiudiProcedimentoStatoCivileOperationCompleted(ByVal arg As Object)
            ' A cancelled call still arrives here if the base class reports it; handlers should
            ' check Cancelled before trusting the Boolean.
            If (Not (Me.ChiudiProcedimentoStatoCivileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ChiudiProcedimentoStatoCivileCompleted(Me, New ChiudiProcedimentoStatoCivileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' One Long in, one Boolean out, with no header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/ChiudiSospensioneIrreperibile", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChiudiSospensioneIrreperibile(ByVal idana As Long) As Boolean
            Dim results() As Object = Me.Invoke("ChiudiSospensioneIrreperibile", New Object() {idana})
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub ChiudiSospensioneIrreperibileAsync(ByVal idana As Long)
            Me.ChiudiSospensioneIrreperibileAsync(idana, Nothing)
        End Sub

        ''' <summary>
        ''' Same lazy-callback and unique-userState rules as the other async operations.
        ''' </summary>
        Public Overloads Sub ChiudiSospensioneIrreperibileAsync(ByVal idana As Long, ByVal userState As Object)
            If (Me.ChiudiSospensioneIrreperibileOperationCompleted Is Nothing) Then
                Me.ChiudiSospensioneIrreperibileOperationCompleted = AddressOf Me.OnChiudiSospensioneIrreperibileOperationCompleted
            End If
            Me.InvokeAsync("ChiudiSospensioneIrreperibile", New Object() {idana}, Me.ChiudiSospensioneIrreperibileOperationCompleted, userState)
        End Sub

        Private Sub OnChiudiSospensioneIrreperibileOperationCompleted(ByVal arg As Object)
            ' Without a handler, neither success nor failure of this call becomes visible.
            If (Not (Me.ChiudiSospensioneIrreperibileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ChiudiSospensioneIrreperibileCompleted(Me, New ChiudiSospensioneIrreperibileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes the document identifier as a string, unlike the other identifiers in this class,
        ''' which are Longs. Callers must format numeric identifiers themselves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/controllaArchiviazioneOlimpo", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function controllaArchiviazioneOlimpo(ByVal iddocumento As String) As Boolean
            Dim results() As Object = Me.Invoke("controllaArchiviazioneOlimpo", New Object() {iddocumento})
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub controllaArchiviazioneOlimpoAsync(ByVal iddocumento As String)
            Me.controllaArchiviazioneOlimpoAsync(iddocumento, Nothing)
        End Sub

        ''' <summary>
        ''' Pending calls are keyed by userState, so when several document checks run at once, each
        ''' needs its own userState object.
        ''' </summary>
        Public Overloads Sub controllaArchiviazioneOlimpoAsync(ByVal iddocumento As String, ByVal userState As Object)
            If (Me.controllaArchiviazioneOlimpoOperationCompleted Is Nothing) Then
                Me.controllaArchiviazioneOlimpoOperationCompleted = AddressOf Me.OncontrollaArchiviazioneOlimpoOperationCompleted
            End If
            Me.InvokeAsync("controllaArchiviazioneOlimpo", New Object() {iddocumento}, Me.controllaArchiviazioneOlimpoOperationCompleted, userState)
        End Sub

        Private Sub OncontrollaArchiviazioneOlimpoOperationCompleted(ByVal arg As Object)
            ' Boolean outcome and error are delivered together; a handler that ignores Error may
            ' read False for a failed call.
            If (Not (Me.controllaArchiviazioneOlimpoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent controllaArchiviazioneOlimpoCompleted(Me, New controllaArchiviazioneOlimpoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends two strings and returns a single String rather than an array. A missing reply
        ''' value casts to Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/leggiDatiStato", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function leggiDatiStato(ByVal idStato As String, ByVal nomeStato As String) As String
            Dim results() As Object = Me.Invoke("leggiDatiStato", New Object() {idStato, nomeStato})
            ' The single-String cast differs from the list operations, so callers expecting an
            ' array cannot use this result directly.
            Return CType(results(0),String)
        End Function

        Public Overloads Sub leggiDatiStatoAsync(ByVal idStato As String, ByVal nomeStato As String)
            Me.leggiDatiStatoAsync(idStato, nomeStato, Nothing)
        End Sub

        ''' <summary>
        ''' Both strings are sent even when one of them is Nothing; this client does not choose
        ''' between them.
        ''' </summary>
        Public Overloads Sub leggiDatiStatoAsync(ByVal idStato As String, ByVal nomeStato As String, ByVal userState As Object)
            If (Me.leggiDatiStatoOperationCompleted Is Nothing) Then
                Me.leggiDatiStatoOperationCompleted = AddressOf Me.OnleggiDatiStatoOperationCompleted
            End If
            Me.InvokeAsync("leggiDatiStato", New Object() {idStato, nomeStato}, Me.leggiDatiStatoOperationCompleted, userState)
        End Sub

        Private Sub OnleggiDatiStatoOperationCompleted(ByVal arg As Object)
            ' The String result, possibly Nothing, is available to handlers only when Error is not
            ' set.
            If (Not (Me.leggiDatiStatoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent leggiDatiStatoCompleted(Me, New leggiDatiStatoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' First operation that carries AuthenticationValue as a SOAP header. XmlOlimpo is sent as
        ''' base64 text, about four characters for every three bytes: 3,000 bytes become 4,000
        ''' characters. IDSessionSelene is a Long; the result is a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/LeggiDaOlimpo", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LeggiDaOlimpo(ByVal IDSessionSelene As Long, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal XmlOlimpo() As Byte, ByVal GartevexMasterParam As String, ByVal CodEnte As String) As String
            ' The byte array is placed in the argument array by reference, so changing it before
            ' the request is serialized would change what is sent.
            Dim results() As Object = Me.Invoke("LeggiDaOlimpo", New Object() {IDSessionSelene, XmlOlimpo, GartevexMasterParam, CodEnte})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub LeggiDaOlimpoAsync(ByVal IDSessionSelene As Long, ByVal XmlOlimpo() As Byte, ByVal GartevexMasterParam As String, ByVal CodEnte As String)
            Me.LeggiDaOlimpoAsync(IDSessionSelene, XmlOlimpo, GartevexMasterParam, CodEnte, Nothing)
        End Sub

        ''' <summary>
        ''' The async form attaches the same header as the blocking one, because the header
        ''' attribute on LeggiDaOlimpo describes the operation for both paths.
        ''' </summary>
        Public Overloads Sub LeggiDaOlimpoAsync(ByVal IDSessionSelene As Long, ByVal XmlOlimpo() As Byte, ByVal GartevexMasterParam As String, ByVal CodEnte As String, ByVal userState As Object)
            If (Me.LeggiDaOlimpoOperationCompleted Is Nothing) Then
                Me.LeggiDaOlimpoOperationCompleted = AddressOf Me.OnLeggiDaOlimpoOperationCompleted
            End If
            Me.InvokeAsync("LeggiDaOlimpo", New Object() {IDSessionSelene, XmlOlimpo, GartevexMasterParam, CodEnte}, Me.LeggiDaOlimpoOperationCompleted, userState)
        End Sub

        Private Sub OnLeggiDaOlimpoOperationCompleted(ByVal arg As Object)
            ' Handlers get the String result after the base64 upload has completed or failed.
            If (Not (Me.LeggiDaOlimpoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LeggiDaOlimpoCompleted(Me, New LeggiDaOlimpoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends the AuthenticationValue header and also passes idSelene and pswSelene as ordinary
        ''' body parameters, so both mechanisms are in play for this call. Five strings in all, in
        ''' declared order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/RicercaAnagrafe_Tombal", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RicercaAnagrafe_Tombal(ByVal idSelene As String, ByVal pswSelene As String, ByVal catAna As String, ByVal cognome As String, ByVal nome As String) As String
            ' All five arguments are strings, so their order in this array is the only thing that
            ' keeps catAna, cognome and nome in their places.
            Dim results() As Object = Me.Invoke("RicercaAnagrafe_Tombal", New Object() {idSelene, pswSelene, catAna, cognome, nome})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub RicercaAnagrafe_TombalAsync(ByVal idSelene As String, ByVal pswSelene As String, ByVal catAna As String, ByVal cognome As String, ByVal nome As String)
            Me.RicercaAnagrafe_TombalAsync(idSelene, pswSelene, catAna, cognome, nome, Nothing)
        End Sub

        ''' <summary>
        ''' userState is returned untouched, which lets a handler match results to the search that
        ''' produced them.
        ''' </summary>
        Public Overloads Sub RicercaAnagrafe_TombalAsync(ByVal idSelene As String, ByVal pswSelene As String, ByVal catAna As String, ByVal cognome As String, ByVal nome As String, ByVal userState As Object)
            If (Me.RicercaAnagrafe_TombalOperationCompleted Is Nothing) Then
                Me.RicercaAnagrafe_TombalOperationCompleted = AddressOf Me.OnRicercaAnagrafe_TombalOperationCompleted
            End If
            Me.InvokeAsync("RicercaAnagrafe_Tombal", New Object() {idSelene, pswSelene, catAna, cognome, nome}, Me.RicercaAnagrafe_TombalOperationCompleted, userState)
        End Sub

        Private Sub OnRicercaAnagrafe_TombalOperationCompleted(ByVal arg As Object)
            ' The String result travels through the typed arguments; a fault shows up as Error.
            If (Not (Me.RicercaAnagrafe_TombalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RicercaAnagrafe_TombalCompleted(Me, New RicercaAnagrafe_TombalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Three strings, with idAnagrafe last, plus the header. Returns a single String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GetDatiPersona_Tombal", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDatiPersona_Tombal(ByVal idSelene As String, ByVal pswSelene As String, ByVal idAnagrafe As String) As String
            ' The order idSelene, pswSelene, idAnagrafe is shared with RicercaAnagrafe_Tombal for
            ' its first two positions.
            Dim results() As Object = Me.Invoke("GetDatiPersona_Tombal", New Object() {idSelene, pswSelene, idAnagrafe})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetDatiPersona_TombalAsync(ByVal idSelene As String, ByVal pswSelene As String, ByVal idAnagrafe As String)
            Me.GetDatiPersona_TombalAsync(idSelene, pswSelene, idAnagrafe, Nothing)
        End Sub

        ''' <summary>
        ''' Same header behaviour as the blocking form: AuthenticationValue is read when the request
        ''' is built.
        ''' </summary>
        Public Overloads Sub GetDatiPersona_TombalAsync(ByVal idSelene As String, ByVal pswSelene As String, ByVal idAnagrafe As String, ByVal userState As Object)
            If (Me.GetDatiPersona_TombalOperationCompleted Is Nothing) Then
                Me.GetDatiPersona_TombalOperationCompleted = AddressOf Me.OnGetDatiPersona_TombalOperationCompleted
            End If
            Me.InvokeAsync("GetDatiPersona_Tombal", New Object() {idSelene, pswSelene, idAnagrafe}, Me.GetDatiPersona_TombalOperationCompleted, userState)
        End Sub

        Private Sub OnGetDatiPersona_TombalOperationCompleted(ByVal arg As Object)
            ' Handlers receive the String result or the error, never both in a usable form.
            If (Not (Me.GetDatiPersona_TombalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDatiPersona_TombalCompleted(Me, New GetDatiPersona_TombalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends the header, two strings and a file as base64. The whole array is encoded into one
        ''' request body, so its size sets the request size: 1,048,576 bytes become 1,398,104
        ''' characters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/ElaborazioneCallisto", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ElaborazioneCallisto(ByVal idSelene As String, ByVal pswSelene As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal file() As Byte) As String
            ' file is sent exactly as passed. A Nothing array is handed to the serializer without
            ' a local check.
            Dim results() As Object = Me.Invoke("ElaborazioneCallisto", New Object() {idSelene, pswSelene, file})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub ElaborazioneCallistoAsync(ByVal idSelene As String, ByVal pswSelene As String, ByVal file() As Byte)
            Me.ElaborazioneCallistoAsync(idSelene, pswSelene, file, Nothing)
        End Sub

        ''' <summary>
        ''' A long upload keeps the callback and this instance alive until the reply or failure
        ''' comes back.
        ''' </summary>
        Public Overloads Sub ElaborazioneCallistoAsync(ByVal idSelene As String, ByVal pswSelene As String, ByVal file() As Byte, ByVal userState As Object)
            If (Me.ElaborazioneCallistoOperationCompleted Is Nothing) Then
                Me.ElaborazioneCallistoOperationCompleted = AddressOf Me.OnElaborazioneCallistoOperationCompleted
            End If
            Me.InvokeAsync("ElaborazioneCallisto", New Object() {idSelene, pswSelene, file}, Me.ElaborazioneCallistoOperationCompleted, userState)
        End Sub

        Private Sub OnElaborazioneCallistoOperationCompleted(ByVal arg As Object)
            ' Upload failures, including timeouts, arrive only through Error on this event.
            If (Not (Me.ElaborazioneCallistoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ElaborazioneCallistoCompleted(Me, New ElaborazioneCallistoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Eight strings plus the header. Every parameter shares one type, so any transposition
        ''' compiles; the array below is the single place where order is fixed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/RicercaPersone_ANPRSesamo", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RicercaPersone_ANPRSesamo(ByVal idSelene As String, ByVal pswSelene As String, ByVal strCodiceFiscale As String, ByVal strCognome As String, ByVal strNome As String, ByVal strDataNasc As String, ByVal strCodiceSoggettoAnpr As String, ByVal strChiaveRicerca As String) As String
            ' Argument order here must match the declared order exactly: credentials first, then
            ' the search fields, ending with strChiaveRicerca.
            Dim results() As Object = Me.Invoke("RicercaPersone_ANPRSesamo", New Object() {idSelene, pswSelene, strCodiceFiscale, strCognome, strNome, strDataNasc, strCodiceSoggettoAnpr, strChiaveRicerca})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub RicercaPersone_ANPRSesamoAsync(ByVal idSelene As String, ByVal pswSelene As String, ByVal strCodiceFiscale As String, ByVal strCognome As String, ByVal strNome As String, ByVal strDataNasc As String, ByVal strCodiceSoggettoAnpr As String, ByVal strChiaveRicerca As String)
            Me.RicercaPersone_ANPRSesamoAsync(idSelene, pswSelene, strCodiceFiscale, strCognome, strNome, strDataNasc, strCodiceSoggettoAnpr, strChiaveRicerca, Nothing)
        End Sub

        ''' <summary>
        ''' The nine-parameter overload is the one that does the work; the eight-parameter one
        ''' passes Nothing for userState.
        ''' </summary>
        Public Overloads Sub RicercaPersone_ANPRSesamoAsync(ByVal idSelene As String, ByVal pswSelene As String, ByVal strCodiceFiscale As String, ByVal strCognome As String, ByVal strNome As String, ByVal strDataNasc As String, ByVal strCodiceSoggettoAnpr As String, ByVal strChiaveRicerca As String, ByVal userState As Object)
            If (Me.RicercaPersone_ANPRSesamoOperationCompleted Is Nothing) Then
                Me.RicercaPersone_ANPRSesamoOperationCompleted = AddressOf Me.OnRicercaPersone_ANPRSesamoOperationCompleted
            End If
            Me.InvokeAsync("RicercaPersone_ANPRSesamo", New Object() {idSelene, pswSelene, strCodiceFiscale, strCognome, strNome, strDataNasc, strCodiceSoggettoAnpr, strChiaveRicerca}, Me.RicercaPersone_ANPRSesamoOperationCompleted, userState)
        End Sub

        Private Sub OnRicercaPersone_ANPRSesamoOperationCompleted(ByVal arg As Object)
            ' Handlers get the String reply; how it encodes matches is up to the server and is not
            ' parsed here.
            If (Not (Me.RicercaPersone_ANPRSesamoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RicercaPersone_ANPRSesamoCompleted(Me, New RicercaPersone_ANPRSesamoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes no parameters and returns an array of IscrizioniCancellazioni, which the
        ''' serializer builds from the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GetPopolaGraficoVariazioni", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPopolaGraficoVariazioni() As IscrizioniCancellazioni()
            ' New Object(-1) {} is a zero-length array, because VB array bounds give an upper
            ' index of -1 for no elements. Invoke still needs an array even when there are no
            ' parameters.
            Dim results() As Object = Me.Invoke("GetPopolaGraficoVariazioni", New Object(-1) {})
            Return CType(results(0),IscrizioniCancellazioni())
        End Function

        Public Overloads Sub GetPopolaGraficoVariazioniAsync()
            Me.GetPopolaGraficoVariazioniAsync(Nothing)
        End Sub

        ''' <summary>
        ''' With no parameters, userState is the only argument, so it is the sole means to tell
        ''' overlapping calls apart.
        ''' </summary>
        Public Overloads Sub GetPopolaGraficoVariazioniAsync(ByVal userState As Object)
            If (Me.GetPopolaGraficoVariazioniOperationCompleted Is Nothing) Then
                Me.GetPopolaGraficoVariazioniOperationCompleted = AddressOf Me.OnGetPopolaGraficoVariazioniOperationCompleted
            End If
            Me.InvokeAsync("GetPopolaGraficoVariazioni", New Object(-1) {}, Me.GetPopolaGraficoVariazioniOperationCompleted, userState)
        End Sub

        Private Sub OnGetPopolaGraficoVariazioniOperationCompleted(ByVal arg As Object)
            ' The typed array reaches handlers through the forwarded Results.
            If (Not (Me.GetPopolaGraficoVariazioniCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPopolaGraficoVariazioniCompleted(Me, New GetPopolaGraficoVariazioniCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Parameterless like GetPopolaGraficoVariazioni, but returns MovimentiAnno elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GetPopolaGraficoAnnuale", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPopolaGraficoAnnuale() As MovimentiAnno()
            ' Same empty argument array as the other parameterless operations.
            Dim results() As Object = Me.Invoke("GetPopolaGraficoAnnuale", New Object(-1) {})
            Return CType(results(0),MovimentiAnno())
        End Function

        Public Overloads Sub GetPopolaGraficoAnnualeAsync()
            Me.GetPopolaGraficoAnnualeAsync(Nothing)
        End Sub

        ''' <summary>
        ''' Two concurrent calls need different non-Nothing userState objects, or Nothing for both.
        ''' </summary>
        Public Overloads Sub GetPopolaGraficoAnnualeAsync(ByVal userState As Object)
            If (Me.GetPopolaGraficoAnnualeOperationCompleted Is Nothing) Then
                Me.GetPopolaGraficoAnnualeOperationCompleted = AddressOf Me.OnGetPopolaGraficoAnnualeOperationCompleted
            End If
            Me.InvokeAsync("GetPopolaGraficoAnnuale", New Object(-1) {}, Me.GetPopolaGraficoAnnualeOperationCompleted, userState)
        End Sub

        Private Sub OnGetPopolaGraficoAnnualeOperationCompleted(ByVal arg As Object)
            ' Without a handler, the fetched yearly data is discarded.
            If (Not (Me.GetPopolaGraficoAnnualeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPopolaGraficoAnnualeCompleted(Me, New GetPopolaGraficoAnnualeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Parameterless and headerless, returning one String. It is one of the few calls that need
        ''' no prior setup apart from the endpoint.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GetInfoVersione", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInfoVersione() As String
            ' Empty argument array; the response's element 0 is the string.
            Dim results() As Object = Me.Invoke("GetInfoVersione", New Object(-1) {})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetInfoVersioneAsync()
            Me.GetInfoVersioneAsync(Nothing)
        End Sub

        ''' <summary>
        ''' Can be started before AuthenticationValue is set, since no header is attached.
        ''' </summary>
        Public Overloads Sub GetInfoVersioneAsync(ByVal userState As Object)
            If (Me.GetInfoVersioneOperationCompleted Is Nothing) Then
                Me.GetInfoVersioneOperationCompleted = AddressOf Me.OnGetInfoVersioneOperationCompleted
            End If
            Me.InvokeAsync("GetInfoVersione", New Object(-1) {}, Me.GetInfoVersioneOperationCompleted, userState)
        End Sub

        Private Sub OnGetInfoVersioneOperationCompleted(ByVal arg As Object)
            ' Handlers receive the String, or Nothing if the reply carried none.
            If (Not (Me.GetInfoVersioneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInfoVersioneCompleted(Me, New GetInfoVersioneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends the header plus five parameters and returns the file as a byte array decoded from
        ''' base64. The whole file is held in memory once it returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/DownloadFileSuAmbienteLavoroTemp", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFileSuAmbienteLavoroTemp(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' pIDOlimpoDocFile is the only numeric parameter; it sits third, between the two
            ' leading strings and the two trailing codes.
            Dim results() As Object = Me.Invoke("DownloadFileSuAmbienteLavoroTemp", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea})
            ' A reply without data casts to Nothing rather than a zero-length array.
            Return CType(results(0),Byte())
        End Function

        Public Overloads Sub DownloadFileSuAmbienteLavoroTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.DownloadFileSuAmbienteLavoroTempAsync(pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub

        ''' <summary>
        ''' The downloaded bytes arrive in the event arguments; nothing is written to disk by this
        ''' class.
        ''' </summary>
        Public Overloads Sub DownloadFileSuAmbienteLavoroTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.DownloadFileSuAmbienteLavoroTempOperationCompleted Is Nothing) Then
                Me.DownloadFileSuAmbienteLavoroTempOperationCompleted = AddressOf Me.OnDownloadFileSuAmbienteLavoroTempOperationCompleted
            End If
            Me.InvokeAsync("DownloadFileSuAmbienteLavoroTemp", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea}, Me.DownloadFileSuAmbienteLavoroTempOperationCompleted, userState)
        End Sub

        Private Sub OnDownloadFileSuAmbienteLavoroTempOperationCompleted(ByVal arg As Object)
            ' Handlers should check Error and Cancelled before using the byte array.
            If (Not (Me.DownloadFileSuAmbienteLavoroTempCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DownloadFileSuAmbienteLavoroTempCompleted(Me, New DownloadFileSuAmbienteLavoroTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Like DownloadFileSuAmbienteLavoroTemp but without pIDOlimpoDocFile, so only four strings
        ''' are sent, with the header. Returns bytes decoded from base64.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/DownloadFileSuAmbienteLetturaTemp", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFileSuAmbienteLetturaTemp(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Four strings in the order pSessionID, pPathFileServer, pCodEnteInLinea,
            ' pCodAmbienteInLinea. The missing numeric parameter means arrays copied from the
            ' other download operation would not fit.
            Dim results() As Object = Me.Invoke("DownloadFileSuAmbienteLetturaTemp", New Object() {pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea})
            Return CType(results(0),Byte())
        End Function

        Public Overloads Sub DownloadFileSuAmbienteLetturaTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            Me.DownloadFileSuAmbienteLetturaTempAsync(pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub

        ''' <summary>
        ''' Same async rules as the other download. userState distinguishes parallel downloads.
        ''' </summary>
        Public Overloads Sub DownloadFileSuAmbienteLetturaTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.DownloadFileSuAmbienteLetturaTempOperationCompleted Is Nothing) Then
                Me.DownloadFileSuAmbienteLetturaTempOperationCompleted = AddressOf Me.OnDownloadFileSuAmbienteLetturaTempOperationCompleted
            End If
            Me.InvokeAsync("DownloadFileSuAmbienteLetturaTemp", New Object() {pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea}, Me.DownloadFileSuAmbienteLetturaTempOperationCompleted, userState)
        End Sub

        Private Sub OnDownloadFileSuAmbienteLetturaTempOperationCompleted(ByVal arg As Object)
            ' A large download and its bytes reach handlers only through this event.
            If (Not (Me.DownloadFileSuAmbienteLetturaTempCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DownloadFileSuAmbienteLetturaTempCompleted(Me, New DownloadFileSuAmbienteLetturaTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Ten parameters plus the header. FileBinario is sent as base64, while pDimensioneFile, a
        ''' Double, and pSHA, a string, are passed exactly as given. Nothing here computes them from
        ''' FileBinario or checks them against it, so the caller must keep all three consistent.
        ''' Returns a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/UploadFileSuAmbienteProtetto", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFileSuAmbienteProtetto(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String) As String
            ' Parameter order is long and mixed in type; the three numeric values sit third,
            ' fourth and ninth, and the array must keep exactly this sequence.
            Dim results() As Object = Me.Invoke("UploadFileSuAmbienteProtetto", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub UploadFileSuAmbienteProtettoAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String)
            Me.UploadFileSuAmbienteProtettoAsync(pSessionID, pPathFileServer, pIDOlimpoDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto, Nothing)
        End Sub

        ''' <summary>
        ''' The byte array is referenced, not re-read, when serialization happens, so the caller
        ''' should not modify it until completion.
        ''' </summary>
        Public Overloads Sub UploadFileSuAmbienteProtettoAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pDimensioneFile As Double, ByVal pSHA As String, ByVal FileBinario() As Byte, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal pIDAus As Long, ByVal pTipoTesto As String, ByVal userState As Object)
            If (Me.UploadFileSuAmbienteProtettoOperationCompleted Is Nothing) Then
                Me.UploadFileSuAmbienteProtettoOperationCompleted = AddressOf Me.OnUploadFileSuAmbienteProtettoOperationCompleted
            End If
            Me.InvokeAsync("UploadFileSuAmbienteProtetto", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pDimensioneFile, pSHA, FileBinario, pCodEnteInLinea, pCodAmbienteInLinea, pIDAus, pTipoTesto}, Me.UploadFileSuAmbienteProtettoOperationCompleted, userState)
        End Sub

        Private Sub OnUploadFileSuAmbienteProtettoOperationCompleted(ByVal arg As Object)
            ' The String result or the upload failure arrives here; no retry is attempted.
            If (Not (Me.UploadFileSuAmbienteProtettoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UploadFileSuAmbienteProtettoCompleted(Me, New UploadFileSuAmbienteProtettoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes no parameters and sends no header, unlike ImpostaStatoClientAvviato_INI, which
        ''' does both.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/ImpostaStatoClientAvviato", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaStatoClientAvviato() As String
            ' Empty argument array, as for the other parameterless operations.
            Dim results() As Object = Me.Invoke("ImpostaStatoClientAvviato", New Object(-1) {})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub ImpostaStatoClientAvviatoAsync()
            Me.ImpostaStatoClientAvviatoAsync(Nothing)
        End Sub

        ''' <summary>
        ''' Only userState distinguishes overlapping calls of this operation.
        ''' </summary>
        Public Overloads Sub ImpostaStatoClientAvviatoAsync(ByVal userState As Object)
            If (Me.ImpostaStatoClientAvviatoOperationCompleted Is Nothing) Then
                Me.ImpostaStatoClientAvviatoOperationCompleted = AddressOf Me.OnImpostaStatoClientAvviatoOperationCompleted
            End If
            Me.InvokeAsync("ImpostaStatoClientAvviato", New Object(-1) {}, Me.ImpostaStatoClientAvviatoOperationCompleted, userState)
        End Sub

        Private Sub OnImpostaStatoClientAvviatoOperationCompleted(ByVal arg As Object)
            ' The String reply is forwarded to handlers unchanged.
            If (Not (Me.ImpostaStatoClientAvviatoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImpostaStatoClientAvviatoCompleted(Me, New ImpostaStatoClientAvviatoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Header-carrying variant of ImpostaStatoClientAvviato that also sends pSessionID,
        ''' pCodEnte and pCodAmbienteInLinea. AuthenticationValue must be set before calling it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/ImpostaStatoClientAvviato_INI", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImpostaStatoClientAvviato_INI(ByVal pSessionID As String, ByVal pCodEnte As String, ByVal pCodAmbienteInLinea As String) As String
            ' Three strings in declared order.
            Dim results() As Object = Me.Invoke("ImpostaStatoClientAvviato_INI", New Object() {pSessionID, pCodEnte, pCodAmbienteInLinea})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal pSessionID As String, ByVal pCodEnte As String, ByVal pCodAmbienteInLinea As String)
            Me.ImpostaStatoClientAvviato_INIAsync(pSessionID, pCodEnte, pCodAmbienteInLinea, Nothing)
        End Sub

        ''' <summary>
        ''' Separate callback field from ImpostaStatoClientAvviato, so the two variants complete
        ''' independently.
        ''' </summary>
        Public Overloads Sub ImpostaStatoClientAvviato_INIAsync(ByVal pSessionID As String, ByVal pCodEnte As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            If (Me.ImpostaStatoClientAvviato_INIOperationCompleted Is Nothing) Then
                Me.ImpostaStatoClientAvviato_INIOperationCompleted = AddressOf Me.OnImpostaStatoClientAvviato_INIOperationCompleted
            End If
            Me.InvokeAsync("ImpostaStatoClientAvviato_INI", New Object() {pSessionID, pCodEnte, pCodAmbienteInLinea}, Me.ImpostaStatoClientAvviato_INIOperationCompleted, userState)
        End Sub

        Private Sub OnImpostaStatoClientAvviato_INIOperationCompleted(ByVal arg As Object)
            ' Handlers receive the String result.
            If (Not (Me.ImpostaStatoClientAvviato_INICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImpostaStatoClientAvviato_INICompleted(Me, New ImpostaStatoClientAvviato_INICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes the Long pCodStampaStatistica and returns StatisticaParametrica elements, with no
        ''' header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GetPopolaGraficoStatistiche", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPopolaGraficoStatistiche(ByVal pCodStampaStatistica As Long) As StatisticaParametrica()
            ' One Long argument. The result cast follows the declared element type of the reply.
            Dim results() As Object = Me.Invoke("GetPopolaGraficoStatistiche", New Object() {pCodStampaStatistica})
            Return CType(results(0),StatisticaParametrica())
        End Function

        Public Overloads Sub GetPopolaGraficoStatisticheAsync(ByVal pCodStampaStatistica As Long)
            Me.GetPopolaGraficoStatisticheAsync(pCodStampaStatistica, Nothing)
        End Sub

        ''' <summary>
        ''' userState ties each completion to the statistic code requested.
        ''' </summary>
        Public Overloads Sub GetPopolaGraficoStatisticheAsync(ByVal pCodStampaStatistica As Long, ByVal userState As Object)
            If (Me.GetPopolaGraficoStatisticheOperationCompleted Is Nothing) Then
                Me.GetPopolaGraficoStatisticheOperationCompleted = AddressOf Me.OnGetPopolaGraficoStatisticheOperationCompleted
            End If
            Me.InvokeAsync("GetPopolaGraficoStatistiche", New Object() {pCodStampaStatistica}, Me.GetPopolaGraficoStatisticheOperationCompleted, userState)
        End Sub

        Private Sub OnGetPopolaGraficoStatisticheOperationCompleted(ByVal arg As Object)
            ' The typed array reaches handlers through the forwarded Results.
            If (Not (Me.GetPopolaGraficoStatisticheCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPopolaGraficoStatisticheCompleted(Me, New GetPopolaGraficoStatisticheCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same input as GetPopolaGraficoStatistiche but returns StatisticaParametricaT elements
        ''' under a separate action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GetPopolaGraficoStatisticheT", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPopolaGraficoStatisticheT(ByVal pCodStampaStatistica As Long) As StatisticaParametricaT()
            ' Identical argument array to the non-T form; only the name string and the result type
            ' differ.
            Dim results() As Object = Me.Invoke("GetPopolaGraficoStatisticheT", New Object() {pCodStampaStatistica})
            Return CType(results(0),StatisticaParametricaT())
        End Function

        Public Overloads Sub GetPopolaGraficoStatisticheTAsync(ByVal pCodStampaStatistica As Long)
            Me.GetPopolaGraficoStatisticheTAsync(pCodStampaStatistica, Nothing)
        End Sub

        ''' <summary>
        ''' Completes through its own callback field, independent of GetPopolaGraficoStatistiche.
        ''' </summary>
        Public Overloads Sub GetPopolaGraficoStatisticheTAsync(ByVal pCodStampaStatistica As Long, ByVal userState As Object)
            If (Me.GetPopolaGraficoStatisticheTOperationCompleted Is Nothing) Then
                Me.GetPopolaGraficoStatisticheTOperationCompleted = AddressOf Me.OnGetPopolaGraficoStatisticheTOperationCompleted
            End If
            Me.InvokeAsync("GetPopolaGraficoStatisticheT", New Object() {pCodStampaStatistica}, Me.GetPopolaGraficoStatisticheTOperationCompleted, userState)
        End Sub

        Private Sub OnGetPopolaGraficoStatisticheTOperationCompleted(ByVal arg As Object)
            ' Handlers get the StatisticaParametricaT array or the error.
            If (Not (Me.GetPopolaGraficoStatisticheTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPopolaGraficoStatisticheTCompleted(Me, New GetPopolaGraficoStatisticheTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Header plus seven parameters, returning a string array. pTipoTesto is an Integer here,
        ''' while UploadFileSuAmbienteProtetto takes a String with the same name, so values cannot
        ''' be passed between the two without conversion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GetCampiTestoBaseList", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCampiTestoBaseList(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As String()
            ' The Boolean pVediTuttiCampi sits fifth. Mixed types make reordering mistakes less
            ' likely than in the all-string calls, but the order must still match.
            Dim results() As Object = Me.Invoke("GetCampiTestoBaseList", New Object() {pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnte, pCodAmbiente})
            Return CType(results(0),String())
        End Function

        Public Overloads Sub GetCampiTestoBaseListAsync(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnte As String, ByVal pCodAmbiente As String)
            Me.GetCampiTestoBaseListAsync(pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnte, pCodAmbiente, Nothing)
        End Sub

        ''' <summary>
        ''' Same header and argument rules as the blocking form.
        ''' </summary>
        Public Overloads Sub GetCampiTestoBaseListAsync(ByVal pSessionID As String, ByVal pNomeTestoBase As String, ByVal pTipoTesto As Integer, ByVal pIDAtto As Long, ByVal pVediTuttiCampi As Boolean, ByVal pCodEnte As String, ByVal pCodAmbiente As String, ByVal userState As Object)
            If (Me.GetCampiTestoBaseListOperationCompleted Is Nothing) Then
                Me.GetCampiTestoBaseListOperationCompleted = AddressOf Me.OnGetCampiTestoBaseListOperationCompleted
            End If
            Me.InvokeAsync("GetCampiTestoBaseList", New Object() {pSessionID, pNomeTestoBase, pTipoTesto, pIDAtto, pVediTuttiCampi, pCodEnte, pCodAmbiente}, Me.GetCampiTestoBaseListOperationCompleted, userState)
        End Sub

        Private Sub OnGetCampiTestoBaseListOperationCompleted(ByVal arg As Object)
            ' Handlers get the string array, or Nothing when the reply has no element.
            If (Not (Me.GetCampiTestoBaseListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCampiTestoBaseListCompleted(Me, New GetCampiTestoBaseListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Carries the authentication header and sends the byte array as base64 text. The five
        ''' GartevexConnecting operations take identical inputs and differ only in name and result
        ''' type: String, Boolean, Byte(), DataSet and String().
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GartevexConnecting", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String
            ' The reply's element 0 is cast to String, the first of the five result types.
            Dim results() As Object = Me.Invoke("GartevexConnecting", New Object() {pConnectingString, FileBinario})
            ' A reply without a value returns Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GartevexConnectingAsync(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnectingAsync(pConnectingString, FileBinario, Nothing)
        End Sub

        ''' <summary>
        ''' Both the connection string and the byte array are captured in the argument array when
        ''' the call starts.
        ''' </summary>
        Public Overloads Sub GartevexConnectingAsync(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnectingOperationCompleted Is Nothing) Then
                Me.GartevexConnectingOperationCompleted = AddressOf Me.OnGartevexConnectingOperationCompleted
            End If
            ' The delegate fields are per operation, so the GartevexConnecting variants never
            ' share a completion callback.
            Me.InvokeAsync("GartevexConnecting", New Object() {pConnectingString, FileBinario}, Me.GartevexConnectingOperationCompleted, userState)
        End Sub

        Private Sub OnGartevexConnectingOperationCompleted(ByVal arg As Object)
            ' Only GartevexConnectingCompleted handlers see this variant's result.
            If (Not (Me.GartevexConnectingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnectingCompleted(Me, New GartevexConnectingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GartevexConnecting_1", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_1(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As Boolean
            ' Same request as GartevexConnecting under the name GartevexConnecting_1. The reply is
            ' cast to Boolean, so a missing value reads as False.
            Dim results() As Object = Me.Invoke("GartevexConnecting_1", New Object() {pConnectingString, FileBinario})
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub GartevexConnecting_1Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_1Async(pConnectingString, FileBinario, Nothing)
        End Sub

        ''' <summary>
        ''' Uses its own callback and event, so it can overlap with the other four variants without
        ''' crossing results.
        ''' </summary>
        Public Overloads Sub GartevexConnecting_1Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_1OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_1OperationCompleted = AddressOf Me.OnGartevexConnecting_1OperationCompleted
            End If
            Me.InvokeAsync("GartevexConnecting_1", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_1OperationCompleted, userState)
        End Sub

        Private Sub OnGartevexConnecting_1OperationCompleted(ByVal arg As Object)
            ' The Boolean result reaches handlers only through GartevexConnecting_1Completed.
            If (Not (Me.GartevexConnecting_1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_1Completed(Me, New GartevexConnecting_1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GartevexConnecting_2", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_2(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Returns bytes decoded from base64, so both the request and the reply carry encoded
            ' binary data, each about a third larger than the raw bytes.
            Dim results() As Object = Me.Invoke("GartevexConnecting_2", New Object() {pConnectingString, FileBinario})
            Return CType(results(0),Byte())
        End Function

        Public Overloads Sub GartevexConnecting_2Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_2Async(pConnectingString, FileBinario, Nothing)
        End Sub

        ''' <summary>
        ''' The decoded byte array arrives in the event arguments once the call completes.
        ''' </summary>
        Public Overloads Sub GartevexConnecting_2Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_2OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_2OperationCompleted = AddressOf Me.OnGartevexConnecting_2OperationCompleted
            End If
            Me.InvokeAsync("GartevexConnecting_2", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_2OperationCompleted, userState)
        End Sub

        Private Sub OnGartevexConnecting_2OperationCompleted(ByVal arg As Object)
            ' Handlers should check Error before reading the byte array.
            If (Not (Me.GartevexConnecting_2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_2Completed(Me, New GartevexConnecting_2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GartevexConnecting_3", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_3(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As System.Data.DataSet
            ' Returns a System.Data.DataSet read from the reply, so the reply carries both its
            ' schema and its rows. A missing value casts to Nothing.
            Dim results() As Object = Me.Invoke("GartevexConnecting_3", New Object() {pConnectingString, FileBinario})
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_3Async(pConnectingString, FileBinario, Nothing)
        End Sub

        ''' <summary>
        ''' Same header and argument capture as the other variants.
        ''' </summary>
        Public Overloads Sub GartevexConnecting_3Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_3OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_3OperationCompleted = AddressOf Me.OnGartevexConnecting_3OperationCompleted
            End If
            Me.InvokeAsync("GartevexConnecting_3", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_3OperationCompleted, userState)
        End Sub

        Private Sub OnGartevexConnecting_3OperationCompleted(ByVal arg As Object)
            ' Handlers receive the DataSet or the error; a cancelled call carries no usable
            ' DataSet.
            If (Not (Me.GartevexConnecting_3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_3Completed(Me, New GartevexConnecting_3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.talvazo.eu/GartevexConnecting_4", RequestNamespace:="http://www.talvazo.eu", ResponseNamespace:="http://www.talvazo.eu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GartevexConnecting_4(ByVal pConnectingString As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileBinario() As Byte) As String()
            ' Returns a string array, the fifth result type; a missing reply element gives
            ' Nothing.
            Dim results() As Object = Me.Invoke("GartevexConnecting_4", New Object() {pConnectingString, FileBinario})
            Return CType(results(0),String())
        End Function

        Public Overloads Sub GartevexConnecting_4Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte)
            Me.GartevexConnecting_4Async(pConnectingString, FileBinario, Nothing)
        End Sub

        ''' <summary>
        ''' Last variant; its callback field is separate like the others.
        ''' </summary>
        Public Overloads Sub GartevexConnecting_4Async(ByVal pConnectingString As String, ByVal FileBinario() As Byte, ByVal userState As Object)
            If (Me.GartevexConnecting_4OperationCompleted Is Nothing) Then
                Me.GartevexConnecting_4OperationCompleted = AddressOf Me.OnGartevexConnecting_4OperationCompleted
            End If
            Me.InvokeAsync("GartevexConnecting_4", New Object() {pConnectingString, FileBinario}, Me.GartevexConnecting_4OperationCompleted, userState)
        End Sub

        Private Sub OnGartevexConnecting_4OperationCompleted(ByVal arg As Object)
            ' Results go only to GartevexConnecting_4Completed handlers.
            If (Not (Me.GartevexConnecting_4CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GartevexConnecting_4Completed(Me, New GartevexConnecting_4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Passes the token straight to the base class, so only a call started with this same
        ''' non-Nothing userState can be singled out. Shadows hides the base member without changing
        ''' what it does, so the result is the same through either reference type.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Decides whether an endpoint counts as local, and both the constructor and the Url setter
        ''' rely on that answer for their credential choices.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Is compares references, so this catches Nothing and the String.Empty instance itself
            ' before System.Uri is built.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes the System.Uri constructor throw
            ' UriFormatException. It escapes to the constructor or the Url setter, whichever
            ' called this.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both tests must pass. Ports below 1024 and any other host spelling, including a
            ' loopback IP address, give False. Examples: localhost on 8080 gives True; localhost
            ' on 80 gives False; a URL with no port uses the scheme default, 80 for http or 443
            ' for https, so it also gives False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

End Namespace
