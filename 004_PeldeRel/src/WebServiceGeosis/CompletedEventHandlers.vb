' Completion delegates of the WebServiceGeosis proxy's events (and, where the folder lacks them, its
' EventArgs/Authentication classes, in the shape of the sibling proxies).
Namespace WebServiceGeosis

    ''' <summary>
    ''' Each of the five lookup delegates takes its own argument type. In WebServicePiranha the same
    ''' five operations carry a String array Result.
    ''' </summary>
    Public Delegate Sub GetComuniListCompletedEventHandler(ByVal sender As Object, ByVal e As GetComuniListCompletedEventArgs)
    Public Delegate Sub GetComuniListProvCompletedEventHandler(ByVal sender As Object, ByVal e As GetComuniListProvCompletedEventArgs)
    Public Delegate Sub GetAnagListCompletedEventHandler(ByVal sender As Object, ByVal e As GetAnagListCompletedEventArgs)
    Public Delegate Sub GetToponimiListCompletedEventHandler(ByVal sender As Object, ByVal e As GetToponimiListCompletedEventArgs)
    Public Delegate Sub GetToponimiList_CartografiaCompletedEventHandler(ByVal sender As Object, ByVal e As GetToponimiList_CartografiaCompletedEventArgs)
    ''' <summary>
    ''' GartevexConnecting through _4 follow the same numbering as in the Callisto, Esatur, Io and
    ''' Piranha lists, with one delegate per return type of the variant.
    ''' </summary>
    Public Delegate Sub GartevexConnectingCompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnectingCompletedEventArgs)
    Public Delegate Sub GartevexConnecting_1CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_1CompletedEventArgs)
    Public Delegate Sub GartevexConnecting_2CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_2CompletedEventArgs)
    Public Delegate Sub GartevexConnecting_3CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_3CompletedEventArgs)
    Public Delegate Sub GartevexConnecting_4CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_4CompletedEventArgs)
    ''' <summary>
    ''' These delegates are types of the WebServiceGeosis namespace. A delegate instance of another
    ''' proxy's same-named type cannot be passed here, though the same method can be used if its
    ''' signature fits.
    ''' </summary>
    Public Delegate Sub ImpostaStatoClientAvviato_INICompletedEventHandler(ByVal sender As Object, ByVal e As ImpostaStatoClientAvviato_INICompletedEventArgs)

End Namespace
