' Completion delegates of the WebServicePiranha proxy's events (and, where the folder lacks them, its
' EventArgs/Authentication classes, in the shape of the sibling proxies).
Namespace WebServicePiranha

    ''' <summary>
    ''' There are fourteen delegates, and each one has a matching argument class further down in
    ''' this file, so every completion event listed here can be handled with a typed Result.
    ''' </summary>
    Public Delegate Sub RichiamaDaOlimpoCompletedEventHandler(ByVal sender As Object, ByVal e As RichiamaDaOlimpoCompletedEventArgs)
    Public Delegate Sub Registra_IUVCompletedEventHandler(ByVal sender As Object, ByVal e As Registra_IUVCompletedEventArgs)
    Public Delegate Sub ImportaVersamentiPagoPACompletedEventHandler(ByVal sender As Object, ByVal e As ImportaVersamentiPagoPACompletedEventArgs)
    Public Delegate Sub GetComuniListCompletedEventHandler(ByVal sender As Object, ByVal e As GetComuniListCompletedEventArgs)
    Public Delegate Sub GetComuniListProvCompletedEventHandler(ByVal sender As Object, ByVal e As GetComuniListProvCompletedEventArgs)
    Public Delegate Sub GetAnagListCompletedEventHandler(ByVal sender As Object, ByVal e As GetAnagListCompletedEventArgs)
    Public Delegate Sub GetToponimiListCompletedEventHandler(ByVal sender As Object, ByVal e As GetToponimiListCompletedEventArgs)
    Public Delegate Sub GetToponimiList_CartografiaCompletedEventHandler(ByVal sender As Object, ByVal e As GetToponimiList_CartografiaCompletedEventArgs)
    Public Delegate Sub GartevexConnectingCompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnectingCompletedEventArgs)
    Public Delegate Sub GartevexConnecting_1CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_1CompletedEventArgs)
    Public Delegate Sub GartevexConnecting_2CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_2CompletedEventArgs)
    Public Delegate Sub GartevexConnecting_3CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_3CompletedEventArgs)
    Public Delegate Sub GartevexConnecting_4CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_4CompletedEventArgs)
    Public Delegate Sub ImpostaStatoClientAvviato_INICompletedEventHandler(ByVal sender As Object, ByVal e As ImpostaStatoClientAvviato_INICompletedEventArgs)

    ''' <summary>
    ''' String outcome of RichiamaDaOlimpo. The results array is read only at index 0; CType maps a
    ''' Nothing there to Nothing and turns a non-string value into text through the VB string
    ''' conversion, for example 5 becomes "5".
    ''' </summary>
    Public Class RichiamaDaOlimpoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Reference to the array the proxy passed in. Nothing in this class resizes or replaces it
        ''' after construction.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend constructor, so only this assembly can create instances. The base class keeps
        ''' exception, cancelled and userState and exposes them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Reading Result after a failed call throws TargetInvocationException with the
                ' failure as InnerException, and after a cancelled call it throws
                ' InvalidOperationException, so the cast below only runs on a completed call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Boolean outcome of Registra_IUV.
    ''' </summary>
    Public Class Registra_IUVCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' CType from Object to Boolean: Nothing gives False, a Boolean passes through, and
                ' a string such as "True" is converted. A value that cannot be converted throws
                ' InvalidCastException.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class
    ''' <summary>
    ''' ImportaVersamentiPagoPA completes with a byte array. A Nothing result and an empty array are
    ''' different cases, and callers must test for each separately.
    ''' </summary>
    Public Class ImportaVersamentiPagoPACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Byte())
            End Get
        End Property
    End Class
    ''' <summary>
    ''' GetComuniList, GetComuniListProv, GetAnagList, GetToponimiList and
    ''' GetToponimiList_Cartografia below all share this String array shape; only the class name
    ''' ties each one to its operation.
    ''' </summary>
    Public Class GetComuniListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts the stored array. A Nothing first element yields Nothing, so callers must
                ' test for it before reading Length or indexing.
                Return CType(Me.results(0), String())
            End Get
        End Property
    End Class
    Public Class GetComuniListProvCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), String())
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Same String array result for GetAnagList. Because the namespace differs, this is a distinct
    ''' type from the WebServiceEsatur class of the same name.
    ''' </summary>
    Public Class GetAnagListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), String())
            End Get
        End Property
    End Class
    Public Class GetToponimiListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), String())
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Same cast and error handling as the class above; only the operation it reports on differs.
    ''' </summary>
    Public Class GetToponimiList_CartografiaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), String())
            End Get
        End Property
    End Class
    ''' <summary>
    ''' The GartevexConnecting family starts here. Its five classes differ only in the declared type
    ''' of Result: String, Boolean, Byte array, DataSet and String array.
    ''' </summary>
    Public Class GartevexConnectingCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class
    Public Class GartevexConnecting_1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' As with Registra_IUV, a Nothing first element reads as False, so a missing
                ' answer cannot be told apart from a negative one.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class
    Public Class GartevexConnecting_2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                ' The stored Byte array is returned as-is, so repeated reads return the same array
                ' object.
                Return CType(Me.results(0), Byte())
            End Get
        End Property
    End Class
    Public Class GartevexConnecting_3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' The DataSet is returned by reference, so every read of Result on the same args
                ' returns the same instance.
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class
    Public Class GartevexConnecting_4CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' The String array is returned by reference. A Nothing first element gives
                ' Nothing, and a non-array value throws InvalidCastException.
                Return CType(Me.results(0), String())
            End Get
        End Property
    End Class
    ''' <summary>
    ''' ImpostaStatoClientAvviato_INI completion, with a String Result, as in the WebServiceEsatur
    ''' namespace.
    ''' </summary>
    Public Class ImpostaStatoClientAvviato_INICompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Authentication SOAP header for this proxy. Its XML namespace differs from the one on the
    ''' WebServiceEsatur class, so the two headers are different types and serialize under different
    ''' namespaces.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.municipal-services.example"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.municipal-services.example", IsNullable:=false)>  _
    Public Class Authentication
        Inherits System.Web.Services.Protocols.SoapHeader

        ''' <summary>
        ''' The credentials travel as child elements of the header in that namespace, and a Nothing
        ''' value is left out of the XML.
        ''' </summary>
        Public Property Password() As String

        Public Property UserName() As String

        ''' <summary>
        ''' Holds any unknown attributes found on the header when it is read, and writes back
        ''' whatever it contains when the header is sent; when it is Nothing, no extra attributes
        ''' are written.
        ''' </summary>
        <System.Xml.Serialization.XmlAnyAttributeAttribute()>  _
        Public Property AnyAttr() As System.Xml.XmlAttribute()
    End Class

End Namespace
