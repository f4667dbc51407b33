''' <summary>
''' Reads the card and signs files through the DigitalSign program, reached late-bound by its
''' ProgId "CCypher.Digest" as PeldeRel does. Same result formats as GartevexDSS.
''' </summary>
Public Class GartevexDigitalSign

    Private Const ProcPerMsg As String = "DorviRioDigitalSign"

    ''' <summary>
    ''' Returns "name|serial|CSP", or "" when no card is found or an error occurs.
    ''' </summary>
    Public Function LeggiDatiSmartCardInserita(TextStato As Object) As String
        LeggiDatiSmartCardInserita = ""
        Try
            If TextStato IsNot Nothing Then TextStato.Text = "Lettura SmartCard in Corso..."
            System.Windows.Forms.Application.DoEvents()
            Dim mDigest As Object = CreateObject("CCypher.Digest", "")
            If mDigest.ReadCertificate() = 0 Then
                LeggiDatiSmartCardInserita = mDigest.CertName & "|" & mDigest.CertSerialNumber & "|" & mDigest.CspName
            ElseIf TextStato IsNot Nothing Then
                TextStato.Text = mDigest.LastError
            End If
        Catch ex As Exception
            VisualizzaErrori(ex.Message, "clsGartevexDigitalSign", "LeggiDatiSmartCardInserita")
        End Try
    End Function

    ''' <summary>
    ''' Returns "path|1|" on success and "|0|message" on error, the message being DigitalSign's own
    ''' (a wrong PIN gives "Password non valida per il dispositivo di firma inserito").
    ''' </summary>
    Public Function FirmaFile(MioNomeFileIn As String, MioNomeFileOut As String, Criptare As Boolean, TextStato As Object, pSerialNumberCert As String, Optional pFirmaMassiva As Boolean = False, Optional ByRef pSmartCard_CodicePin As String = "") As String
        FirmaFile = ""
        Try
            If TextStato IsNot Nothing Then TextStato.Text = "Firma Digitale in Corso..."
            System.Windows.Forms.Application.DoEvents()
            Dim mDigest As Object = CreateObject("CCypher.Digest", "")
            If mDigest.SignFile(MioNomeFileIn, MioNomeFileOut, pSmartCard_CodicePin, pSerialNumberCert) = 0 Then
                FirmaFile = MioNomeFileOut & "|1|"
            Else
                FirmaFile = "|0|" & mDigest.LastError
            End If
        Catch ex As Exception
            FirmaFile = "|0|" & ex.Message
            VisualizzaErrori(ex.Message, "clsGartevexDigitalSign", "FirmaFile")
        End Try
    End Function

    ''' <summary>
    ''' True when the DigitalSign program is installed and active; False also when it is missing.
    ''' </summary>
    Public Function DigitalSignAttivo() As Boolean
        Try
            DigitalSignAttivo = CreateObject("CCypher.Digest", "").IsActivated()
        Catch ex As Exception
            DigitalSignAttivo = False
        End Try
    End Function

    Private Sub VisualizzaErrori(ByVal pMessErrore As String, Optional NomeForm As String = "", Optional NomeRoutine As String = "")
        MsgBox("Si è verificato il seguente errore:" & vbCrLf & vbCrLf & pMessErrore & vbCrLf & vbCr & vbCr & "Form: " & NomeForm & " - Routine: " & NomeRoutine, MsgBoxStyle.Critical, ProcPerMsg)
    End Sub

End Class
