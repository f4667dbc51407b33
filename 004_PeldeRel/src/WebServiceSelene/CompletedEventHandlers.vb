' Completion delegates of the WebServiceSelene proxy's events (and, where the folder lacks them, its
' EventArgs/Authentication classes, in the shape of the sibling proxies).
Namespace WebServiceSelene

    ''' <summary>
    ''' These are handlers for this proxy's lookup calls. Each one receives its EventArgs, and for
    ''' the classes declared in this file the payload is read through Result.
    ''' </summary>
    Public Delegate Sub GetComuniListCompletedEventHandler(ByVal sender As Object, ByVal e As GetComuniListCompletedEventArgs)
    Public Delegate Sub GetComuniList2CompletedEventHandler(ByVal sender As Object, ByVal e As GetComuniList2CompletedEventArgs)
    Public Delegate Sub GetCittadinanzeListCompletedEventHandler(ByVal sender As Object, ByVal e As GetCittadinanzeListCompletedEventArgs)
    Public Delegate Sub GetStatiListCompletedEventHandler(ByVal sender As Object, ByVal e As GetStatiListCompletedEventArgs)
    Public Delegate Sub GetProfessioniListCompletedEventHandler(ByVal sender As Object, ByVal e As GetProfessioniListCompletedEventArgs)
    Public Delegate Sub GetTitoliStudioListCompletedEventHandler(ByVal sender As Object, ByVal e As GetTitoliStudioListCompletedEventArgs)
    Public Delegate Sub GetParenteleListCompletedEventHandler(ByVal sender As Object, ByVal e As GetParenteleListCompletedEventArgs)
    Public Delegate Sub GetToponimiListCompletedEventHandler(ByVal sender As Object, ByVal e As GetToponimiListCompletedEventArgs)
    Public Delegate Sub GetToponimiList2CompletedEventHandler(ByVal sender As Object, ByVal e As GetToponimiList2CompletedEventArgs)
    Public Delegate Sub GetTipoDocumentoListCompletedEventHandler(ByVal sender As Object, ByVal e As GetTipoDocumentoListCompletedEventArgs)
    Public Delegate Sub GetTipiVaccinazioniListCompletedEventHandler(ByVal sender As Object, ByVal e As GetTipiVaccinazioniListCompletedEventArgs)
    Public Delegate Sub GetGradiMilitariListCompletedEventHandler(ByVal sender As Object, ByVal e As GetGradiMilitariListCompletedEventArgs)
    Public Delegate Sub GetCorpiMilitariListCompletedEventHandler(ByVal sender As Object, ByVal e As GetCorpiMilitariListCompletedEventArgs)
    Public Delegate Sub GetFasiCheckDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetFasiCheckDateCompletedEventArgs)
    Public Delegate Sub SetFasiCheckCompletedEventHandler(ByVal sender As Object, ByVal e As SetFasiCheckCompletedEventArgs)
    Public Delegate Sub SetANPRCompletedEventHandler(ByVal sender As Object, ByVal e As SetANPRCompletedEventArgs)
    Public Delegate Sub isANPR_ValidCompletedEventHandler(ByVal sender As Object, ByVal e As isANPR_ValidCompletedEventArgs)
    Public Delegate Sub setOpeStoricoCompletedEventHandler(ByVal sender As Object, ByVal e As setOpeStoricoCompletedEventArgs)
    Public Delegate Sub ChiudiNotificaANPRCompletedEventHandler(ByVal sender As Object, ByVal e As ChiudiNotificaANPRCompletedEventArgs)
    Public Delegate Sub ChiudiProcedimentoStatoCivileCompletedEventHandler(ByVal sender As Object, ByVal e As ChiudiProcedimentoStatoCivileCompletedEventArgs)
    Public Delegate Sub ChiudiSospensioneIrreperibileCompletedEventHandler(ByVal sender As Object, ByVal e As ChiudiSospensioneIrreperibileCompletedEventArgs)
    Public Delegate Sub controllaArchiviazioneOlimpoCompletedEventHandler(ByVal sender As Object, ByVal e As controllaArchiviazioneOlimpoCompletedEventArgs)
    Public Delegate Sub leggiDatiStatoCompletedEventHandler(ByVal sender As Object, ByVal e As leggiDatiStatoCompletedEventArgs)
    Public Delegate Sub LeggiDaOlimpoCompletedEventHandler(ByVal sender As Object, ByVal e As LeggiDaOlimpoCompletedEventArgs)
    Public Delegate Sub RicercaAnagrafe_TombalCompletedEventHandler(ByVal sender As Object, ByVal e As RicercaAnagrafe_TombalCompletedEventArgs)
    Public Delegate Sub GetDatiPersona_TombalCompletedEventHandler(ByVal sender As Object, ByVal e As GetDatiPersona_TombalCompletedEventArgs)
    Public Delegate Sub ElaborazioneCallistoCompletedEventHandler(ByVal sender As Object, ByVal e As ElaborazioneCallistoCompletedEventArgs)
    Public Delegate Sub RicercaPersone_ANPRSesamoCompletedEventHandler(ByVal sender As Object, ByVal e As RicercaPersone_ANPRSesamoCompletedEventArgs)
    Public Delegate Sub GetPopolaGraficoVariazioniCompletedEventHandler(ByVal sender As Object, ByVal e As GetPopolaGraficoVariazioniCompletedEventArgs)
    Public Delegate Sub GetPopolaGraficoAnnualeCompletedEventHandler(ByVal sender As Object, ByVal e As GetPopolaGraficoAnnualeCompletedEventArgs)
    Public Delegate Sub GetInfoVersioneCompletedEventHandler(ByVal sender As Object, ByVal e As GetInfoVersioneCompletedEventArgs)
    Public Delegate Sub DownloadFileSuAmbienteLavoroTempCompletedEventHandler(ByVal sender As Object, ByVal e As DownloadFileSuAmbienteLavoroTempCompletedEventArgs)
    Public Delegate Sub DownloadFileSuAmbienteLetturaTempCompletedEventHandler(ByVal sender As Object, ByVal e As DownloadFileSuAmbienteLetturaTempCompletedEventArgs)
    Public Delegate Sub UploadFileSuAmbienteProtettoCompletedEventHandler(ByVal sender As Object, ByVal e As UploadFileSuAmbienteProtettoCompletedEventArgs)
    Public Delegate Sub ImpostaStatoClientAvviatoCompletedEventHandler(ByVal sender As Object, ByVal e As ImpostaStatoClientAvviatoCompletedEventArgs)
    Public Delegate Sub ImpostaStatoClientAvviato_INICompletedEventHandler(ByVal sender As Object, ByVal e As ImpostaStatoClientAvviato_INICompletedEventArgs)
    ''' <summary>
    ''' Of the delegates in this namespace, these two, GetCampiTestoBaseList and the
    ''' GartevexConnecting family are the ones whose EventArgs classes are declared below.
    ''' </summary>
    Public Delegate Sub GetPopolaGraficoStatisticheCompletedEventHandler(ByVal sender As Object, ByVal e As GetPopolaGraficoStatisticheCompletedEventArgs)
    Public Delegate Sub GetPopolaGraficoStatisticheTCompletedEventHandler(ByVal sender As Object, ByVal e As GetPopolaGraficoStatisticheTCompletedEventArgs)
    Public Delegate Sub GetCampiTestoBaseListCompletedEventHandler(ByVal sender As Object, ByVal e As GetCampiTestoBaseListCompletedEventArgs)
    Public Delegate Sub GartevexConnectingCompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnectingCompletedEventArgs)
    Public Delegate Sub GartevexConnecting_1CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_1CompletedEventArgs)
    Public Delegate Sub GartevexConnecting_2CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_2CompletedEventArgs)
    Public Delegate Sub GartevexConnecting_3CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_3CompletedEventArgs)
    Public Delegate Sub GartevexConnecting_4CompletedEventHandler(ByVal sender As Object, ByVal e As GartevexConnecting_4CompletedEventArgs)

    ''' <summary>
    ''' Carries the outcome of one asynchronous call. The base class keeps the error, the cancelled
    ''' flag and the caller's user state, and Result returns element 0 of the results array cast to
    ''' StatisticaParametrica(). Each EventArgs class below has the same shape and differs only in
    ''' the type Result casts to.
    ''' </summary>
    Public Class GetPopolaGraficoStatisticheCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the very array passed to the constructor, because assigning an array in VB copies
        ''' the reference, not the elements. Any later change its owner makes to that array shows
        ''' through Result.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly can build one. results may be Nothing when
        ''' exception is set or cancelled is True, because Result never reaches the array in those
        ''' cases.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As StatisticaParametrica()
            Get
                ' Throws before any cast when the call failed or was cancelled: a
                ' TargetInvocationException wrapping the stored error, or an
                ' InvalidOperationException for a cancelled call. Handlers that do not want to
                ' catch should test e.Error and e.Cancelled first.
                Me.RaiseExceptionIfNecessary
                ' Only element 0 is read. If it holds another type, the cast throws
                ' InvalidCastException. If results is Nothing on a successful call, the index
                ' throws NullReferenceException.
                Return CType(Me.results(0), StatisticaParametrica())
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Same shape as the class above, except that Result casts to StatisticaParametricaT().
    ''' </summary>
    Public Class GetPopolaGraficoStatisticheTCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' StatisticaParametricaT() is a different array type from StatisticaParametrica(), so
        ''' neither statistics result can be read through the other's EventArgs.
        ''' </summary>
        Public ReadOnly Property Result() As StatisticaParametricaT()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), StatisticaParametricaT())
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Result is a String array. A Nothing element 0 comes back as Nothing rather than as an empty
    ''' array, so callers that iterate it must test for Nothing first.
    ''' </summary>
    Public Class GetCampiTestoBaseListCompletedEventArgs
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
    ''' Result of the plain GartevexConnecting call, as a single String. A Nothing element 0 gives
    ''' Nothing, not an empty string.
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
                ' VB's CType turns a Nothing element 0 into False. A missing value therefore reads
                ' as False instead of raising an error, and it cannot be told apart from a real
                ' False.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Result is raw bytes, the same kind of payload frmFirmaEsterna writes to disk after asking
    ''' ChiamaGartevexConnecting for "GartevexConnecting_2".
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
                ' A Nothing element 0 yields Nothing, which callers must handle before writing the
                ' bytes or reading their Length.
                Return CType(Me.results(0), Byte())
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Result is a System.Data.DataSet. The cast hands back the stored object itself, so changes to
    ''' its tables are seen by anyone else holding it.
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
    ''' <summary>
    ''' Result is a String array. When frmFirmaEsterna asks for "GartevexConnecting_4" by name, it
    ''' requires at least five entries (indexes 0 to 4) and skips the document otherwise.
    ''' </summary>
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
                ' No length check is made here, so any index checks on the returned array are left
                ' to the handler.
                Return CType(Me.results(0), String())
            End Get
        End Property
    End Class
End Namespace
