' Holds the form's state in fields that start as empty strings, zero or False, and supplies the
' constructor and disposal. Public fields can be set by callers before the form is shown, while
' private ones stay internal.
Partial Public Class FrmMenuWord
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public LinkProceduraWEB As String = ""
    Public TipoProcedura As String = ""
    Public TipoFunzione As String = ""
    Public Chiave As String = ""
    Public PathTestoWEB As String = ""
    Public IDSessionLogin As String = ""
    Public IDDocumento As Long = 0
    Public IDDocFile As Long = 0
    Public CodEnte As String = ""
    Public CodAmbiente As String = ""
    Public TipoTesto As Integer = 0
    Public AltriTest As String = ""
    Public BozzaProposta As String = ""
    Public RagSociale As String = ""
    Public RespLink As String = ""
    Public WSNuovoMetodo As Boolean = False 'variabile per capire se devo usare nuoviMetodi nella classe WebServiceSCDGestioneFiles
    Public ImgDirectory As String = ""
    Public ImgNomeFile As String = ""
    Public ImgQualità As String = ""
    Public UserWs As String = ""
    Public PasswordWs As String = ""
    Public UserPunti As String = ""
    Public FileBase64Punti As String = ""
    Public EsitoPunti As String = ""
    Private DataInizPubblAtto As String = ""
    Private DataFinePubblAtto As String = ""
    Private EvitaEvento As Boolean = False
    Private StiamoCreandoPdfMassivi As Boolean = False

    ''' <summary>
    ''' In Visual Basic the (1) is the upper bound, so each of these arrays has two elements, at
    ''' indices 0 and 1.
    ''' </summary>
    Private Frame_Width(1) As Long
    Private Frame_Height(1) As Long
    Private InterrompiStampa As Boolean = False

    Private CreaPdfELanciaFirma As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run before any control on the form is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call, and only if a component
            ' container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this sits in Finally, the base form is disposed even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
