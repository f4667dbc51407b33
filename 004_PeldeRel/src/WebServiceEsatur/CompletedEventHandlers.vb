' Completion delegates of the WebServiceEsatur proxy's events (and, where the folder lacks them, its
' EventArgs/Authentication classes, in the shape of the sibling proxies).
Namespace WebServiceEsatur

    ''' <summary>
    ''' RichiamaDaAltriProgrammi and GetAnagList have their own argument classes below. The
    ''' remaining delegates pair with the GartevexConnecting and ImpostaStatoClientAvviato_INI
    ''' classes, and each of those exposes one typed Result.
    ''' </summary>
    Public Delegate Sub RichiamaDaAltriProgrammiCompletedEventHandler(ByVal sender As Object, ByVal e As RichiamaDaAltriProgrammiCompletedEventArgs)
    Public Delegate Sub GetAnagListCompletedEventHandler(ByVal sender As Object, ByVal e As GetAnagListCompletedEventArgs)
    Public Delegate Sub GartevexConnectingCompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnectingCompletedEventArgs)
    Public Delegate Sub GartevexConnecting_1CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_1CompletedEventArgs)
    Public Delegate Sub GartevexConnecting_2CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_2CompletedEventArgs)
    Public Delegate Sub GartevexConnecting_3CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_3CompletedEventArgs)
    Public Delegate Sub GartevexConnecting_4CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_4CompletedEventArgs)
    Public Delegate Sub ImpostaStatoClientAvviato_INICompletedEventHandler(ByVal sender As Object, ByVal e As ImpostaStatoClientAvviato_INICompletedEventArgs)

    ''' <summary>
    ''' Wraps a String outcome. The object array is kept as it was handed over and only its first
    ''' element is read, so a completion that supplies an empty array makes Result throw
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public Class RichiamaDaAltriProgrammiCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly builds it. The error, the cancellation flag and
        ''' the caller state go to AsyncCompletedEventArgs, which exposes them as Error, Cancelled
        ''' and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' one is set, or InvalidOperationException when the call was cancelled, so
                ' handlers should check e.Error and e.Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Same shape as the class above, but Result is a String array. A Nothing first element stays
    ''' Nothing, while an element of another type makes CType throw InvalidCastException.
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
    ''' <summary>
    ''' Boolean outcome. CType turns a Nothing first element into False, so a missing answer reads
    ''' the same as a negative one: for example, results {Nothing} gives False and {True} gives
    ''' True.
    ''' </summary>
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
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class
    ''' <summary>
    ''' The Byte array comes back as the same array object that is stored in results, so every read
    ''' of Result on this instance returns that one array.
    ''' </summary>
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
                Return CType(Me.results(0), Byte())
            End Get
        End Property
    End Class
    ''' <summary>
    ''' DataSet outcome. One args instance hands every caller of Result the same DataSet object.
    ''' </summary>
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
                Return CType(Me.results(0), String())
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Although it follows the same completion pattern, this operation's Result is a String, like
    ''' GartevexConnecting's.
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
    ''' SOAP header that carries the credentials. The namespace in XmlType and XmlRoot decides the
    ''' XML namespace of the header element and of its children.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.vendor.example"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.vendor.example", IsNullable:=false)>  _
    Public Class Authentication
        Inherits System.Web.Services.Protocols.SoapHeader

        ''' <summary>
        ''' UserName and Password are public read-write properties, so XmlSerializer writes each as
        ''' a child element of the header in the namespace above, and a Nothing value is omitted.
        ''' </summary>
        Public Property Password() As String

        Public Property UserName() As String

        ''' <summary>
        ''' XmlAnyAttribute gathers, when a header is read, the attributes on the header element
        ''' that match no member, and writes back whatever the array holds when the header is sent.
        ''' </summary>
        <System.Xml.Serialization.XmlAnyAttributeAttribute()>  _
        Public Property AnyAttr() As System.Xml.XmlAttribute()
    End Class

End Namespace
