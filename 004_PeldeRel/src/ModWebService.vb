Module ModWebService

    ''' <summary>
    ''' Sends one command to the web application with the live convention: the request made by
    ''' CreaXml is encrypted, its outcome flag dropped, and passed with the bytes (if any) to the
    ''' GartevexConnecting method named, of the proxy that InizializzaWebService makes for the
    ''' procedure (GartevexConnecting answers a String, _1 a Boolean, _2 bytes, _3 a DataSet, _4 a
    ''' String array). Nothing when the proxy can't be made.
    ''' </summary>
    Public Function ChiamaGartevexConnecting(ByVal pProcedura As String, ByVal pLinkProceduraWEB As String, ByVal pUserWs As String, ByVal pPasswordWs As String,
                                             ByVal pMetodo As String, ByVal pXml As String, Optional ByVal pFileBinario() As Byte = Nothing) As Object
        Dim WebSrv As Object = InizializzaWebService(pProcedura, pLinkProceduraWEB & "/WebService.asmx", Nothing, pUserWs, pPasswordWs)
        If WebSrv Is Nothing Then Return Nothing
        Return CallByName(WebSrv, pMetodo, CallType.Method, Mid(CryptStringa(pXml), 2), pFileBinario)
    End Function

End Module
