' Completion delegates of the WebServiceSaturnPubbl proxy's events (and, where the folder lacks them, its
' EventArgs/Authentication classes, in the shape of the sibling proxies).
Namespace WebServiceSaturnPubbl

    ''' <summary>
    ''' Each delegate fixes the handler signature for one completion event: the sender plus the
    ''' EventArgs type of the same stem. Because of this, the compiler rejects attaching a handler
    ''' written for one call to another call's event.
    ''' </summary>
    Public Delegate Sub RichiamaPubblicazioneAttiCompletedEventHandler(ByVal sender As Object, ByVal e As RichiamaPubblicazioneAttiCompletedEventArgs)
    ''' <summary>
    ''' This delegate is also declared in WebServiceSaturnNoti. The two live in different
    ''' namespaces, so they are distinct types, and a handler must use the one from the proxy it
    ''' subscribes to.
    ''' </summary>
    Public Delegate Sub RichiamaDaOlimpoCompletedEventHandler(ByVal sender As Object, ByVal e As RichiamaDaOlimpoCompletedEventArgs)
    Public Delegate Sub AggiornaSommeLiquidateCompletedEventHandler(ByVal sender As Object, ByVal e As AggiornaSommeLiquidateCompletedEventArgs)
    Public Delegate Sub DownloadFileSuAmbienteLavoroTempCompletedEventHandler(ByVal sender As Object, ByVal e As DownloadFileSuAmbienteLavoroTempCompletedEventArgs)
    Public Delegate Sub DownloadFileSuAmbienteLetturaTempCompletedEventHandler(ByVal sender As Object, ByVal e As DownloadFileSuAmbienteLetturaTempCompletedEventArgs)
    Public Delegate Sub UploadFileSuAmbienteProtettoCompletedEventHandler(ByVal sender As Object, ByVal e As UploadFileSuAmbienteProtettoCompletedEventArgs)
    Public Delegate Sub GetDocFileListCompletedEventHandler(ByVal sender As Object, ByVal e As GetDocFileListCompletedEventArgs)
    Public Delegate Sub TestaDocFileApertoCompletedEventHandler(ByVal sender As Object, ByVal e As TestaDocFileApertoCompletedEventArgs)
    Public Delegate Sub FirmaFile_SalvaInfoDBCompletedEventHandler(ByVal sender As Object, ByVal e As FirmaFile_SalvaInfoDBCompletedEventArgs)
    Public Delegate Sub InsertNewDocCompletedEventHandler(ByVal sender As Object, ByVal e As InsertNewDocCompletedEventArgs)
    Public Delegate Sub GetTipoOfficeCompletedEventHandler(ByVal sender As Object, ByVal e As GetTipoOfficeCompletedEventArgs)
    Public Delegate Sub ImpostaStatoClientAvviato_INICompletedEventHandler(ByVal sender As Object, ByVal e As ImpostaStatoClientAvviato_INICompletedEventArgs)
    Public Delegate Sub CreaPdfCompletedEventHandler(ByVal sender As Object, ByVal e As CreaPdfCompletedEventArgs)
    Public Delegate Sub GetTestiBaseListCompletedEventHandler(ByVal sender As Object, ByVal e As GetTestiBaseListCompletedEventArgs)
    Public Delegate Sub GetCampiTestoBaseListCompletedEventHandler(ByVal sender As Object, ByVal e As GetCampiTestoBaseListCompletedEventArgs)
    ''' <summary>
    ''' The GartevexConnecting family (the plain one and _1 to _4) is repeated in every proxy
    ''' namespace here. In WebServiceSelene their EventArgs carry String, Boolean, Byte(), DataSet
    ''' and String() results in that order, but the types in this namespace are separate from those.
    ''' </summary>
    Public Delegate Sub GartevexConnectingCompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnectingCompletedEventArgs)
    Public Delegate Sub GartevexConnecting_1CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_1CompletedEventArgs)
    Public Delegate Sub GartevexConnecting_2CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_2CompletedEventArgs)
    Public Delegate Sub GartevexConnecting_3CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_3CompletedEventArgs)
    Public Delegate Sub GartevexConnecting_4CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_4CompletedEventArgs)

End Namespace
