' Reads a numbered-line INI file from the startup folder when the form is shown, passes the
' requested action code to one of several signing helper classes, and writes the helper's
' pipe-delimited result, one value per line, to DorviRioResult.ini in the configured folder.
' LeggiConfigINI must run first because it fills the form fields that every branch of
' frmMain_Shown and ScriviResult read. When an action is read, the form closes and the process
' ends after one pass. When none is read, the test button is shown instead; it runs a smart card
' read and shows the outcome in a message box.
Imports System.IO

Public Class frmMain

    Dim AzioneDaEseguire As String = ""
    Dim PercorsoSiclient As String = ""
    Dim PathFileOrigine As String = ""
    Dim PathFileDestinazione As String = ""

    Dim SC_Nome As String = ""
    Dim SC_Pin As String = ""
    Dim SC_SerialNumber As String = ""
    Dim SC_CSP As String = ""

    Dim RifTemporale As Boolean = False

    Dim FR_User As String = ""
    Dim FR_Password As String = ""
    Dim FR_OTP As String = ""
    Dim FR_Dominio As String = ""
    Dim FR_Sessione As String = ""

    Private Sub cmdTest_Click(sender As Object, e As EventArgs) Handles cmdTest.Click

        Dim mACT As New GartevexElmenia()
        mACT.PercorsoSiclient = PercorsoSiclient
        ' When Elmenia_CercaProvider returns 3, the bit4ipki.dll in the configured folder is
        ' handed to Elmenia_CambiaBit4IPKI before the card is read, as frmMain_Shown also does.
        If mACT.Elmenia_CercaProvider() = 3 Then
            mACT.Elmenia_CambiaBit4IPKI(PercorsoSiclient & "\bit4ipki.dll")
        End If
        Dim mTMP As String = mACT.Elmenia_LeggiDatiSmartCardInserita(lblStato)
        ' The result is only displayed here; ScriviResult is not called, so the test button
        ' produces no result file.
        MsgBox("Firma Digitale di: " & mTMP, MsgBoxStyle.Information)

    End Sub

    Private Sub LeggiConfigINI()

        Dim mPathWork As String = Application.StartupPath

        ' A result file left in the startup folder by an earlier run is removed before the config
        ' is read, even when DorviRio.ini is missing.
        If Dir(mPathWork & "\DorviRioResult.ini") <> "" Then
            Kill(mPathWork & "\DorviRioResult.ini")
        End If

        If Dir(mPathWork & "\DorviRio.ini") <> "" Then

            Dim fsin As New StreamReader(mPathWork & "\DorviRio.ini")
            Dim mRecNum As Integer = 0

            Do While fsin.EndOfStream = False
                mRecNum = mRecNum + 1
                If mRecNum = 1 Then
                    fsin.ReadLine()
                ElseIf mRecNum = 2 Then
                    PercorsoSiclient = fsin.ReadLine
                ElseIf mRecNum = 3 Then
                    AzioneDaEseguire = Val(fsin.ReadLine)
                ElseIf mRecNum = 4 Then
                    PathFileOrigine = fsin.ReadLine
                ElseIf mRecNum = 5 Then
                    PathFileDestinazione = fsin.ReadLine

                ElseIf mRecNum = 6 Then
                    SC_Pin = fsin.ReadLine
                ElseIf mRecNum = 7 Then
                    SC_Nome = fsin.ReadLine
                ElseIf mRecNum = 8 Then
                    SC_SerialNumber = fsin.ReadLine
                ElseIf mRecNum = 9 Then
                    SC_CSP = fsin.ReadLine

                ElseIf mRecNum = 10 Then
                    If fsin.ReadLine() = "S" Then
                        RifTemporale = True
                    End If
                ElseIf mRecNum = 11 Then
                    FR_User = fsin.ReadLine
                ElseIf mRecNum = 12 Then
                    FR_Password = fsin.ReadLine
                ElseIf mRecNum = 13 Then
                    FR_OTP = fsin.ReadLine
                ElseIf mRecNum = 14 Then
                    FR_Dominio = fsin.ReadLine
                ElseIf mRecNum = 15 Then
                    FR_Sessione = fsin.ReadLine
                Else
                    fsin.ReadLine()
                End If

            Loop
            fsin.Close()

            ' A stale result file in the configured folder is also deleted, so a file found there
            ' afterwards comes from this run.
            If File.Exists(PercorsoSiclient & "\DorviRioResult.ini") Then
                Kill(PercorsoSiclient & "\DorviRioResult.ini")
            End If

        End If


    End Sub

    Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        cmdTest.Visible = False

        Call LeggiConfigINI()
        ' Lets the form paint before the blocking work below.
        Application.DoEvents()

        ' Any action read from the INI, even "0", takes this branch; only a missing or too-short
        ' INI reaches the else that shows the test button.
        If Trim(AzioneDaEseguire) <> "" Then

            Dim mOUT As String

            'SISCDIMATEQ

            If Val(AzioneDaEseguire) < 20 Then

                ' Codes under 20 use GartevexElmenia, and the provider check runs for every such
                ' code, including ones that match none of the branches below.
                Dim mACT As New GartevexElmenia()
                mACT.PercorsoSiclient = PercorsoSiclient
                mACT.CertNome = SC_Nome
                mACT.CertSerialNumber = SC_SerialNumber
                mACT.NomeCSPDLL = SC_CSP

                If mACT.Elmenia_CercaProvider() = 3 Then
                    mACT.Elmenia_CambiaBit4IPKI(PercorsoSiclient & "\bit4ipki.dll")
                End If

                If AzioneDaEseguire = "1" Then
                    'LETTURA SMART CARD
                    Me.Text = "DorviRio - Lettura SmartCard"
                    mOUT = mACT.Elmenia_LeggiDatiSmartCardInserita(lblStato)
                    Call ScriviResult(mOUT)
                ElseIf AzioneDaEseguire = "2" Then
                    Me.Text = "DorviRio - Firma File"
                    ' A configured CSP name selects Elmenia_FirmaFileV2; an empty one falls back
                    ' to Elmenia_FirmaFile with the same arguments.
                    If SC_CSP <> "" Then
                        mOUT = mACT.Elmenia_FirmaFileV2(PathFileOrigine, PathFileDestinazione, False, lblStato, False, SC_Pin, RifTemporale)
                    Else
                        mOUT = mACT.Elmenia_FirmaFile(PathFileOrigine, PathFileDestinazione, False, lblStato, False, SC_Pin, RifTemporale)
                    End If
                    Call ScriviResult(mOUT)
                ElseIf AzioneDaEseguire = "3" Then
                    ' Only the caption is set and no result file is written for this code; the
                    ' same holds for 43 and 44.
                    Me.Text = "DorviRio - Verifica File"

                ElseIf AzioneDaEseguire = "4" Then
                    Me.Text = "DorviRio - Verifica Codice PIN"
                    mOUT = mACT.Elmenia_VerificaPIN(SC_Pin, lblStato)
                    Call ScriviResult(mOUT)
                End If

            ElseIf Val(AzioneDaEseguire) >= 20 And Val(AzioneDaEseguire) < 30 Then
                ' Codes 20 to 29 use GartevexDSS. Within each decade the code is compared as a
                ' string, which still matches because Val normalized it; for example, "021" in the
                ' INI becomes "21".
                If AzioneDaEseguire = "21" Then
                    Me.Text = "DrasaVik - Pulizia"
                    ' The certificate list in the startup folder is deleted before the DSS read,
                    ' so any list present afterwards comes from this read.
                    If File.Exists(Application.StartupPath & "\ElencoCertTrovati.txt") Then
                        Kill(Application.StartupPath & "\ElencoCertTrovati.txt")
                    End If
                    Me.Text = "DrasaVik - Lettura SmartCard"
                    Dim mACT As New GartevexDSS()
                    mOUT = mACT.LeggiDatiSmartCardInserita(lblStato)
                    Call ScriviResult(mOUT)
                ElseIf AzioneDaEseguire = "22" Then
                    Me.Text = "DrasaVik - Firma File"
                    Dim mACT As New GartevexDSS()
                    mOUT = mACT.FirmaFile(PathFileOrigine, PathFileDestinazione, False, lblStato, SC_SerialNumber, False, SC_Pin)
                    Call ScriviResult(mOUT)
                End If

            ElseIf Val(AzioneDaEseguire) >= 30 And Val(AzioneDaEseguire) < 40 Then
                If AzioneDaEseguire = "32" Then
                    Me.Text = "DrasaVik - Firma File"
                    Dim mACT As New GartevexFirmaRemota()
                    ' When a session identifier is present, the OTP is passed empty, so the
                    ' session value rather than a one-time code goes with the credentials.
                    If Trim(FR_Sessione) <> "" Then
                        FR_OTP = ""
                    End If
                    mOUT = mACT.FirmaRemota_FirmaFile(PathFileOrigine, PathFileDestinazione, FR_User, FR_Password, FR_OTP, FR_Sessione, FR_Dominio, True, lblStato)
                    Call ScriviResult(mOUT)
                ElseIf AzioneDaEseguire = "33" Then
                    Me.Text = "DrasaVik - Apertura Sessione Firma Remota Massiva"
                    Dim mACT As New GartevexFirmaRemota()
                    mOUT = mACT.FirmaRemota_ApriSessioneFirmaMultipla(FR_User, FR_Password, FR_OTP, FR_Dominio, lblStato)
                    Call ScriviResult(mOUT)
                ElseIf AzioneDaEseguire = "34" Then
                    Me.Text = "DrasaVik - Chiusura Sessione Firma Remota Massiva"
                    Dim mACT As New GartevexFirmaRemota
                    mOUT = mACT.FirmaRemota_ChiudiSessioneFirmaMultipla(FR_User, FR_Password, FR_Sessione, FR_Dominio, lblStato)
                    Call ScriviResult(mOUT)
                End If

            ElseIf Val(AzioneDaEseguire) >= 40 And Val(AzioneDaEseguire) < 50 Then
                If AzioneDaEseguire = "41" Then
                    Me.Text = "DrasaVik - Lettura SmartCard"
                    Dim mACT As New GartevexDigitalSign()
                    mOUT = mACT.LeggiDatiSmartCardInserita(lblStato)
                    Call ScriviResult(mOUT)
                ElseIf AzioneDaEseguire = "42" Then
                    Me.Text = "DrasaVik - Firma File"
                    Dim mACT As New GartevexDigitalSign()
                    mOUT = mACT.FirmaFile(PathFileOrigine, PathFileDestinazione, False, lblStato, SC_SerialNumber, False, SC_Pin)
                    Call ScriviResult(mOUT)
                ElseIf AzioneDaEseguire = "43" Then
                    Me.Text = "DorviRio - Verifica File"
                ElseIf AzioneDaEseguire = "44" Then
                    Me.Text = "DorviRio - Verifica Codice PIN"
                ElseIf AzioneDaEseguire = "45" Then
                    ' Writes "1" when DigitalSignAttivo returns True, otherwise "0".
                    Me.Text = "DorviRio - Verifica DigitalSign"
                    Dim mACT As New GartevexDigitalSign()
                    If mACT.DigitalSignAttivo() = True Then
                        mOUT = "1"
                    Else
                        mOUT = "0"
                    End If
                    Call ScriviResult(mOUT)
                End If
            End If

            ' End terminates the process right after the form closes, so the caller sees the
            ' program exit once the result file has been written.
            Me.Close()
            End

        Else
            cmdTest.Visible = True
        End If

    End Sub

    Private Sub ScriviResult(ByVal pResult As String)
        Try
            Dim mArResult As String() = pResult.Split("|"c)
            Dim Cnt As Integer = 0

            Dim fsout As New StreamWriter(PercorsoSiclient & "\DorviRioResult.ini")
            fsout.WriteLine(AzioneDaEseguire)
            For Cnt = 0 To UBound(mArResult)
                fsout.WriteLine(mArResult(Cnt))
            Next
            fsout.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "DorviRio")
        End Try
    End Sub

End Class
