' Completion delegates of the WebServiceSaturnNoti proxy's events (and, where the folder lacks them, its
' EventArgs/Authentication classes, in the shape of the sibling proxies).
Namespace WebServiceSaturnNoti

    Public Delegate Sub RichiamaDaOlimpoCompletedEventHandler(ByVal sender As Object, ByVal e As RichiamaDaOlimpoCompletedEventArgs)
    Public Delegate Sub GartevexConnectingCompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnectingCompletedEventArgs)
    Public Delegate Sub GartevexConnecting_1CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_1CompletedEventArgs)
    Public Delegate Sub GartevexConnecting_2CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_2CompletedEventArgs)
    Public Delegate Sub GartevexConnecting_3CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_3CompletedEventArgs)
    Public Delegate Sub GartevexConnecting_4CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_4CompletedEventArgs)
    Public Delegate Sub ImpostaStatoClientAvviato_INICompletedEventHandler(ByVal sender As Object, ByVal e As ImpostaStatoClientAvviato_INICompletedEventArgs)

End Namespace
