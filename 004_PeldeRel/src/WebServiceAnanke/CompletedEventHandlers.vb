' Completion delegates of the WebServiceAnanke proxy's events (and, where the folder lacks them, its
' EventArgs/Authentication classes, in the shape of the sibling proxies).
Namespace WebServiceAnanke

    Public Delegate Sub UploadFileSuAmbienteProtettoCompletedEventHandler(ByVal sender As Object, ByVal e As UploadFileSuAmbienteProtettoCompletedEventArgs)
    Public Delegate Sub GartevexConnecting_2CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_2CompletedEventArgs)
    Public Delegate Sub GartevexConnecting_3CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_3CompletedEventArgs)
    Public Delegate Sub GartevexConnecting_4CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_4CompletedEventArgs)

End Namespace
