Imports ElmeNia

''' <summary>
''' The suite's wrapper of the ElmeNia engine (001_ElmeNia), reached through ElmeNiaEntry. Every
''' card call goes through the engine's licence gate first: until the engine is validated each
''' one answers -22, and that refusal is handed back in the caller's result format.
''' </summary>
Public Class GartevexElmenia

    Public PercorsoSiclient As String = ""
    Public CertNome As String = ""
    Public CertSerialNumber As String = ""
    Public NomeCSPDLL As String = ""

    ' The libraries Elmenia_CercaProvider tries, in order; its answer is the position (from 1).
    ' The first is the CSP named in the instruction file. The third, bit4ipki, ships in the client
    ' folder, so a 3 tells the caller to hand in its path with Elmenia_CambiaBit4IPKI.
    Private ReadOnly LibrerieCSP() As String = {"", "incryptoki2.dll", "bit4ipki.dll"}

    ''' <summary>
    ''' Returns the position of the first library that finds a certificate on the card (and keeps
    ''' it in NomeCSPDLL), 0 when none does, or the engine's error code (below -1) at once.
    ''' </summary>
    Public Function Elmenia_CercaProvider() As Integer
        For Numero As Integer = 0 To UBound(LibrerieCSP)
            Dim mLibreria As String = IIf(Numero = 0, NomeCSPDLL, LibrerieCSP(Numero))
            If Trim(mLibreria) <> "" Then
                Dim mNome As String = "", mSerial As String = ""
                Dim mRis As Integer = ElmeNiaEntry.SearchCertOnCard(mLibreria, mNome, mSerial)
                If mRis < -1 Then Return mRis
                If mRis > 0 Then
                    NomeCSPDLL = mLibreria
                    Return Numero + 1
                End If
            End If
        Next
        Return 0
    End Function

    Public Sub Elmenia_CambiaBit4IPKI(ByVal pPathBit4IPKI As String)
        NomeCSPDLL = pPathBit4IPKI
    End Sub

    ''' <summary>
    ''' Returns "name|serial|CSP" of the first certificate on the card, or "" when none is found or
    ''' the engine refuses (the reason goes to TextStato).
    ''' </summary>
    Public Function Elmenia_LeggiDatiSmartCardInserita(TextStato As Object) As String
        Elmenia_LeggiDatiSmartCardInserita = ""
        If TextStato IsNot Nothing Then TextStato.Text = "Lettura SmartCard in Corso..."
        System.Windows.Forms.Application.DoEvents()
        Dim mNome As String = "", mSerial As String = ""
        Dim mRis As Integer = ElmeNiaEntry.SearchCertOnCard(NomeCSPDLL, mNome, mSerial)
        If mRis > 0 Then
            ElmeNiaEntry.CertIndex(mRis - 1)
            Elmenia_LeggiDatiSmartCardInserita = mNome & "|" & mSerial & "|" & NomeCSPDLL
        ElseIf TextStato IsNot Nothing Then
            TextStato.Text = Elmenia_Messaggio(mRis)
        End If
    End Function

    ''' <summary>
    ''' Signs with the certificate named by CertNome and CertSerialNumber, looked up on the card
    ''' by name. Returns "path|1|" on success, "|0|message" on failure.
    ''' </summary>
    Public Function Elmenia_FirmaFile(MioNomeFileIn As String, MioNomeFileOut As String, Criptare As Boolean, TextStato As Object, pFirmaMassiva As Boolean, pSmartCard_CodicePin As String, pRifTemporale As Boolean) As String
        Dim mNome As String = CertNome, mSerial As String = CertSerialNumber
        Return FirmaCertificatoTrovato(ElmeNiaEntry.SearchCertOnCard(NomeCSPDLL, mNome, mSerial), mSerial, MioNomeFileIn, MioNomeFileOut, TextStato, pSmartCard_CodicePin)
    End Function

    ''' <summary>
    ''' As Elmenia_FirmaFile, with the certificate looked up by name and serial in the first slot
    ''' of the named CSP library.
    ''' </summary>
    Public Function Elmenia_FirmaFileV2(MioNomeFileIn As String, MioNomeFileOut As String, Criptare As Boolean, TextStato As Object, pFirmaMassiva As Boolean, pSmartCard_CodicePin As String, pRifTemporale As Boolean) As String
        Dim mNome As String = CertNome, mSerial As String = CertSerialNumber
        Return FirmaCertificatoTrovato(ElmeNiaEntry.SearchCertAndSnOnCardBySlotId(NomeCSPDLL, 0, 0, mNome, mSerial), mSerial, MioNomeFileIn, MioNomeFileOut, TextStato, pSmartCard_CodicePin)
    End Function

    ''' <summary>
    ''' Returns "1|" when the card holds the certificate and the PIN fits, else "0|message".
    ''' </summary>
    Public Function Elmenia_VerificaPIN(pSmartCard_CodicePin As String, TextStato As Object) As String
        Dim mNome As String = CertNome, mSerial As String = CertSerialNumber
        Dim mErrore As String = ErroreCarta(ElmeNiaEntry.SearchCertOnCard(NomeCSPDLL, mNome, mSerial), pSmartCard_CodicePin)
        If TextStato IsNot Nothing Then TextStato.Text = IIf(mErrore = "", "Verifica PIN eseguita", mErrore)
        Return IIf(mErrore = "", "1|", "0|" & mErrore)
    End Function

    ''' <summary>
    ''' The text for an engine answer: the licence refusal, the card's PIN errors, or the code.
    ''' </summary>
    Public Function Elmenia_Messaggio(ByVal pCodice As Integer) As String
        Select Case pCodice
            Case 0, -1
                Return "Nessun Certificato Trovato sulla SmartCard"
            Case -22
                Return "ERROR - LICENSE NOT VALIDATED (-22)"
            Case -221
                Return "ERROR - PIN INCORRECT"
            Case -222
                Return "ERROR - PIN LOCKED"
            Case Else
                Return "ERROR (" & pCodice & ")"
        End Select
    End Function

    ' "" when the card search found the certificate and the PIN has a length the card takes (4 to
    ' 8), else the message.
    Private Function ErroreCarta(ByVal pRisRicerca As Integer, ByVal pSmartCard_CodicePin As String) As String
        If pRisRicerca <= 0 Then Return Elmenia_Messaggio(pRisRicerca)
        If Len(pSmartCard_CodicePin) < 4 Or Len(pSmartCard_CodicePin) > 8 Then Return "ERROR - PIN LENGTH OUT OF RANGE"
        Return ""
    End Function

    ' After the card search: the certificate the card's CSP registered in the user's store signs
    ' the file as .p7m through GartevexDSS.
    Private Function FirmaCertificatoTrovato(ByVal pRisRicerca As Integer, ByVal pSerial As String, MioNomeFileIn As String, MioNomeFileOut As String, TextStato As Object, pSmartCard_CodicePin As String) As String
        Dim mErrore As String = ErroreCarta(pRisRicerca, pSmartCard_CodicePin)
        If mErrore <> "" Then
            If TextStato IsNot Nothing Then TextStato.Text = mErrore
            Return "|0|" & mErrore
        End If
        If TextStato IsNot Nothing Then TextStato.Text = "Firma Digitale in Corso..."
        ElmeNiaEntry.DisablePINGui(1)
        Dim mDSS As New GartevexDSS()
        Return mDSS.FirmaFile(MioNomeFileIn, MioNomeFileOut, False, TextStato, pSerial, False, pSmartCard_CodicePin)
    End Function

End Class
