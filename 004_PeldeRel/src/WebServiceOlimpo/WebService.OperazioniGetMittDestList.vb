' Client-side SOAP proxy members that call remote web methods either synchronously, returning the
' deserialized result, or asynchronously, reporting back through a Completed event. Each operation
' has a blocking function that packs its arguments into an object array for Invoke and casts the
' first result. Its Async overloads hand the same array to InvokeAsync along with a callback
' delegate that is created on first use. That callback unpacks InvokeCompletedEventArgs and raises
' the typed event, so callers must subscribe before starting a call. Every request carries the
' AuthenticationValue member as a SOAP header.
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
        
        ''' <summary>
        ''' Callers subscribe to these events before starting the matching Async call. For each
        ''' event, VB creates a hidden field named after the event plus "Event", which completion
        ''' callbacks test so they can skip work when nobody is listening.
        ''' </summary>
        Public Event GeneraPdfDestinatariSingoliCompleted As GeneraPdfDestinatariSingoliCompletedEventHandler
        
        Public Event DuplicaDocFileEsistenteInDocumentoCompleted As DuplicaDocFileEsistenteInDocumentoCompletedEventHandler
        
        Public Event ImpostaStatoClientAvviato_INICompleted As ImpostaStatoClientAvviato_INICompletedEventHandler
        
        Public Event DimmiSeEstensioneAccettataCompleted As DimmiSeEstensioneAccettataCompletedEventHandler
        
        Public Event AggiornaDataDocumentoCompleted As AggiornaDataDocumentoCompletedEventHandler
        
        Public Event ElencoDocumentiCorrelatiCompleted As ElencoDocumentiCorrelatiCompletedEventHandler
        
        Public Event ElencoDocumentiProcessoCompleted As ElencoDocumentiProcessoCompletedEventHandler
        
        Public Event CreaPdfSenzaRecordCompleted As CreaPdfSenzaRecordCompletedEventHandler
        
        Public Event GetCampiTestoBaseListCompleted As GetCampiTestoBaseListCompletedEventHandler
        
        Public Event Selene_ElencoSoggettiRubricaCompleted As Selene_ElencoSoggettiRubricaCompletedEventHandler
        
        Public Event ControlloFileUploadCompleted As ControlloFileUploadCompletedEventHandler
        
        Public Event GartevexConnectingCompleted As GartevexConnectingCompletedEventHandler
        
        Public Event GartevexConnecting_1Completed As GartevexConnecting_1CompletedEventHandler
        
        Public Event GartevexConnecting_2Completed As GartevexConnecting_2CompletedEventHandler
        
        Public Event GartevexConnecting_3Completed As GartevexConnecting_3CompletedEventHandler
        
        Public Event GartevexConnecting_4Completed As GartevexConnecting_4CompletedEventHandler
        
        ''' <summary>
        ''' The action URI and the request and response namespaces must match the service contract.
        ''' Literal with Wrapped means the arguments are serialized as child elements of one element
        ''' named after the operation, so renaming a parameter or namespace breaks matching on the
        ''' server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/GetMittDestList", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMittDestList(ByVal prefixText As String, ByVal count As Integer) As String()
            ' Invoke maps the array to parameters by position, so its order must follow the method
            ' signature. A server fault surfaces here as a thrown SoapException rather than as a
            ' returned value.
            Dim results() As Object = Me.Invoke("GetMittDestList", New Object() {prefixText, count})
            ' The return value is the first entry of the results array, already deserialized as
            ' the declared String() type.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetMittDestListAsync(ByVal prefixText As String, ByVal count As Integer)
            ' Passes Nothing as the state. Because userState is what tells overlapping calls
            ' apart, callers starting several lookups at once should use the other overload.
            Me.GetMittDestListAsync(prefixText, count, Nothing)
        End Sub
        
        Public Overloads Sub GetMittDestListAsync(ByVal prefixText As String, ByVal count As Integer, ByVal userState As Object)
            ' The delegate is built only once and then reused by every later call on this proxy
            ' instance.
            If (Me.GetMittDestListOperationCompleted Is Nothing) Then
                Me.GetMittDestListOperationCompleted = AddressOf Me.OnGetMittDestListOperationCompleted
            End If
            ' Returns at once. The outcome arrives later through the callback, on the
            ' synchronization context captured when the call started.
            Me.InvokeAsync("GetMittDestList", New Object() {prefixText, count}, Me.GetMittDestListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMittDestListOperationCompleted(ByVal arg As Object)
            ' If nothing is subscribed, the completed result is simply discarded.
            If (Not (Me.GetMittDestListCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync always reports completion with
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors are not thrown here. They travel in Error, with Cancelled and UserState,
                ' for the handler to inspect before reading results.
                RaiseEvent GetMittDestListCompleted(Me, New GetMittDestListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The Byte() return is carried in XML as base64 text and decoded back into raw bytes by
        ''' the serializer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/DownloadFileSuAmbienteLavoroTemp", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFileSuAmbienteLavoroTemp(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Five arguments go by position, and the Long identifier sits third, between the path
            ' and the two code strings.
            Dim results() As Object = Me.Invoke("DownloadFileSuAmbienteLavoroTemp", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea})
            ' The file content is the first result, cast to the declared Byte() type.
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub DownloadFileSuAmbienteLavoroTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' Forwards Nothing as the state object, the same as the overload used for the list
            ' lookup.
            Me.DownloadFileSuAmbienteLavoroTempAsync(pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub DownloadFileSuAmbienteLavoroTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pIDOlimpoDocFile As Long, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' Uses the same lazy, per-instance delegate setup as the list lookup above.
            If (Me.DownloadFileSuAmbienteLavoroTempOperationCompleted Is Nothing) Then
                Me.DownloadFileSuAmbienteLavoroTempOperationCompleted = AddressOf Me.OnDownloadFileSuAmbienteLavoroTempOperationCompleted
            End If
            ' The argument array must keep the same order as the synchronous call, because
            ' InvokeAsync also binds by position.
            Me.InvokeAsync("DownloadFileSuAmbienteLavoroTemp", New Object() {pSessionID, pPathFileServer, pIDOlimpoDocFile, pCodEnteInLinea, pCodAmbienteInLinea}, Me.DownloadFileSuAmbienteLavoroTempOperationCompleted, userState)
        End Sub
        
        Private Sub OnDownloadFileSuAmbienteLavoroTempOperationCompleted(ByVal arg As Object)
            ' Skips creating the event arguments when no handler is attached.
            If (Not (Me.DownloadFileSuAmbienteLavoroTempCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler must check Error and Cancelled before reading the bytes, since
                ' failed calls carry no usable result.
                RaiseEvent DownloadFileSuAmbienteLavoroTempCompleted(Me, New DownloadFileSuAmbienteLavoroTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same contract rules as the other operations, with four parameters and no document
        ''' identifier.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/DownloadFileSuAmbienteLetturaTemp", RequestNamespace:="http://www.vendor.example", ResponseNamespace:="http://www.vendor.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFileSuAmbienteLetturaTemp(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Positional order here is session, path, then the two code strings.
            Dim results() As Object = Me.Invoke("DownloadFileSuAmbienteLetturaTemp", New Object() {pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub DownloadFileSuAmbienteLetturaTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String)
            ' A call started through this overload has Nothing as its userState.
            Me.DownloadFileSuAmbienteLetturaTempAsync(pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea, Nothing)
        End Sub
        
        Public Overloads Sub DownloadFileSuAmbienteLetturaTempAsync(ByVal pSessionID As String, ByVal pPathFileServer As String, ByVal pCodEnteInLinea As String, ByVal pCodAmbienteInLinea As String, ByVal userState As Object)
            ' Created only on first use, then reused for every later download on this instance.
            If (Me.DownloadFileSuAmbienteLetturaTempOperationCompleted Is Nothing) Then
                Me.DownloadFileSuAmbienteLetturaTempOperationCompleted = AddressOf Me.OnDownloadFileSuAmbienteLetturaTempOperationCompleted
            End If
            ' Starts the download without blocking; the result is delivered through the stored
            ' callback delegate.
            Me.InvokeAsync("DownloadFileSuAmbienteLetturaTemp", New Object() {pSessionID, pPathFileServer, pCodEnteInLinea, pCodAmbienteInLinea}, Me.DownloadFileSuAmbienteLetturaTempOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
