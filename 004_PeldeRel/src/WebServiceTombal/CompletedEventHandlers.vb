' Completion delegates of the WebServiceTombal proxy's events (and, where the folder lacks them, its
' EventArgs/Authentication classes, in the shape of the sibling proxies).
Namespace WebServiceTombal

    ''' <summary>
    ''' Each delegate types the handler for one completion event of this proxy. The parameter e uses
    ''' the EventArgs class of the same stem in this namespace.
    ''' </summary>
    Public Delegate Sub LeggiDaOlimpoCompletedEventHandler(ByVal sender As Object, ByVal e As LeggiDaOlimpoCompletedEventArgs)
    Public Delegate Sub DownloadFileSuAmbienteLavoroTempCompletedEventHandler(ByVal sender As Object, ByVal e As DownloadFileSuAmbienteLavoroTempCompletedEventArgs)
    Public Delegate Sub DownloadFileSuAmbienteLetturaTempCompletedEventHandler(ByVal sender As Object, ByVal e As DownloadFileSuAmbienteLetturaTempCompletedEventArgs)
    Public Delegate Sub UploadFileSuAmbienteProtettoCompletedEventHandler(ByVal sender As Object, ByVal e As UploadFileSuAmbienteProtettoCompletedEventArgs)
    Public Delegate Sub ImpostaStatoClientAvviatoCompletedEventHandler(ByVal sender As Object, ByVal e As ImpostaStatoClientAvviatoCompletedEventArgs)
    Public Delegate Sub ImpostaStatoClientAvviato_INICompletedEventHandler(ByVal sender As Object, ByVal e As ImpostaStatoClientAvviato_INICompletedEventArgs)
    ''' <summary>
    ''' GetCampiTestoBaseList and GetTestiBaseList recur in sibling proxy namespaces. Each
    ''' namespace's EventArgs type is distinct, so one handler method cannot be bound to the
    ''' same-named event of two proxies.
    ''' </summary>
    Public Delegate Sub GetCampiTestoBaseListCompletedEventHandler(ByVal sender As Object, ByVal e As GetCampiTestoBaseListCompletedEventArgs)
    Public Delegate Sub GetTestiBaseListCompletedEventHandler(ByVal sender As Object, ByVal e As GetTestiBaseListCompletedEventArgs)
    ''' <summary>
    ''' Registra_IUV and ImportaVersamentiPagoPA are declared here and in WebServiceUrano with
    ''' identical shapes, but they are separate types.
    ''' </summary>
    Public Delegate Sub Registra_IUVCompletedEventHandler(ByVal sender As Object, ByVal e As Registra_IUVCompletedEventArgs)
    Public Delegate Sub ImportaVersamentiPagoPACompletedEventHandler(ByVal sender As Object, ByVal e As ImportaVersamentiPagoPACompletedEventArgs)
    ''' <summary>
    ''' The five GartevexConnecting variants recur across all the proxy namespaces. Pair each one
    ''' with the event of the proxy it belongs to.
    ''' </summary>
    Public Delegate Sub GartevexConnectingCompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnectingCompletedEventArgs)
    Public Delegate Sub GartevexConnecting_1CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_1CompletedEventArgs)
    Public Delegate Sub GartevexConnecting_2CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_2CompletedEventArgs)
    Public Delegate Sub GartevexConnecting_3CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_3CompletedEventArgs)
    Public Delegate Sub GartevexConnecting_4CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_4CompletedEventArgs)

End Namespace
