' Loads the document-editing form: it shows a waiting panel, creates the ClsGartevexOffice helper,
' settles which office type to use, and prepares the helper's frame geometry and the per-procedure
' temporary folders. Only when TipoOffice is still 0 does it connect to the web service chosen by
' TipoProcedura. For some procedures it asks the service for the type; for the rest it takes
' TipoOfficeForm. After that it opens the file through ApriGestioneFile and brings the spreadsheet
' process to the front when PnlExcel is shown. Every step first records its name in ErroreRoutine,
' so the single handler reports the last step reached.
Imports TalveTo
Imports Microsoft.VisualBasic.Compatibility.VB6

Imports System.IO

Partial Public Class FrmMenuWord
    Inherits System.Windows.Forms.Form

    Private Sub FrmMenuWord_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Holds the label of the step in progress so the Catch can say where loading stopped.
        Dim ErroreRoutine As String = ""
        Try
            Formload = True

            Me.KeyPreview = True

            ErroreRoutine = "Attivazione FrmMenuWord"
            FrmMain.AttivaFrmWordSelezionato()

            ErroreRoutine = "Impostazione Variabili Iniziali"

            IDProcessoExcel = 0

            MouseCliccato = False
            StoRidimensionando = False

            DocumentoArchiviato = False
            EstensioneDocPartenza = ""

            SmartCard_CodicePin = ""
            SmartCard_Nominativo = ""

            FirmaMassiva = False

            PnlAttesa.Visible = True
            lblAttesaCaricamento.Text = "CARICAMENTO IN CORSO.."
            lblAttesaDett.Text = ""

            If UCase(TipoProcedura) <> "SIOPEPLUS" Then
                CmdNuovoAllegato.Visible = True
            End If

            ' Lets the waiting panel and its labels repaint before the web-service calls, which
            ' can block the UI thread.
            Application.DoEvents()

            ErroreRoutine = "Inizializzazione TalveTo"

            ClsOffice = New ClsGartevexOffice
            ClsOffice.PercorsoSiClientPC = PathSiClient
            ClsOffice.DisattivaMsgBox = True

            ' A non-zero TipoOffice from earlier is kept as it is, and the whole web-service block
            ' is skipped.
            If TipoOffice = 0 Then
                ErroreRoutine = "Lettura TipoOffice: Inizializzazione WebService " & TipoProcedura

                Dim rispostaWs As String = ""
                Dim ADos_WebServiceOlimpo As WebServiceOlimpo.WebService
                Dim ADos_WebServiceVenere As WebServiceVenere.WebService
                Dim ADos_WebServiceSaturn As WebServiceSaturnPubbl.WebService

                If TipoProcedura = "OLIMPO" Then
                    ADos_WebServiceOlimpo = InizializzaWebService(TipoProcedura, LinkProceduraWEB + "/WebService.asmx", lblAttesaDett, UserWs, PasswordWs)
                    ' If the service cannot be set up, loading stops here. Formload stays True,
                    ' the waiting panel stays visible, and ClsOffice is left without its geometry
                    ' or office type.
                    If ADos_WebServiceOlimpo Is Nothing Then
                        Exit Sub
                    End If

                    TipoOffice = CInt(TipoOfficeForm)
                ElseIf TipoProcedura = "VENERE" Then
                    ADos_WebServiceVenere = InizializzaWebService(TipoProcedura, LinkProceduraWEB + "/WebService.asmx", lblAttesaDett, UserWs, PasswordWs)
                    If ADos_WebServiceVenere Is Nothing Then
                        Exit Sub
                    End If

                    ErroreRoutine = "Lettura TipoOffice"

                    ' The request is built as a GETTIPOOFFICE XML with blank optional fields. It
                    ' is encrypted, and all but its first character is sent through
                    ' GartevexConnecting.
                    Try
                        Dim StrXML As String = CreaXml("GETTIPOOFFICE", IDSessionLogin, CodEnte, CodAmbiente,
                                                       "", "", "", "", "", "",
                                                       "", "", "", "", "", "",
                                                       "", "", "", "", "", "",
                                                       "", "", "", "", "", "",
                                                       "", "", "")

                        StrXML = CryptStringa(StrXML)
                        StrXML = Mid(StrXML, 2)
                        rispostaWs = ADos_WebServiceVenere.GartevexConnecting(StrXML, Nothing)
                    Catch ex As Exception
                        ' The older GetTipoOffice call is a fallback used only when the encrypted
                        ' call throws. It runs only while DateDiff in days from today to the fixed
                        ' cutoff is zero or more. After the cutoff, rispostaWs stays empty and the
                        ' type falls back to 1 below.
                        If DateDiff("d", Now.Date, "01/03/2022") >= 0 Then
                            rispostaWs = ADos_WebServiceVenere.GetTipoOffice(IDSessionLogin, CodEnte, CodAmbiente)
                        End If
                    End Try
                ElseIf TipoProcedura = "SATURNPUBBL" Then
                    ADos_WebServiceSaturn = InizializzaWebService(TipoProcedura, LinkProceduraWEB + "/WebService.asmx", lblAttesaDett, UserWs, PasswordWs)
                    If ADos_WebServiceSaturn Is Nothing Then
                        Exit Sub
                    End If

                    ErroreRoutine = "Lettura TipoOffice"

                    Try
                        Dim StrXML As String = CreaXml("GETTIPOOFFICE", IDSessionLogin, CodEnte, CodAmbiente,
                                                       "", "", "", "", "", "",
                                                       "", "", "", "", "", "",
                                                       "", "", "", "", "", "",
                                                       "", "", "", "", "", "",
                                                       "", "", "")

                        StrXML = CryptStringa(StrXML)
                        StrXML = Mid(StrXML, 2)
                        rispostaWs = ADos_WebServiceSaturn.GartevexConnecting(StrXML, Nothing)
                    Catch ex As Exception
                        If DateDiff("d", Now.Date, "01/03/2022") >= 0 Then
                            rispostaWs = ADos_WebServiceSaturn.GetTipoOffice(IDSessionLogin, CodEnte, CodAmbiente)
                        End If
                    End Try
                ElseIf TipoProcedura = "GIOVE" Or TipoProcedura = "SIOPEPLUS" Then
                    Dim ADos_WebServiceGiove As WebServiceGiove.WebService
                    ADos_WebServiceGiove = InizializzaWebService(TipoProcedura, LinkProceduraWEB + "/WebService.asmx", lblAttesaDett, UserWs, PasswordWs)
                    If ADos_WebServiceGiove Is Nothing Then
                        Exit Sub
                    End If

                    ' These procedures do not query the service for the type; the service is only
                    ' checked for reachability, and the value comes from TipoOfficeForm.
                    TipoOffice = CInt(TipoOfficeForm)
                ElseIf TipoProcedura = "CALLISTO" Then
                    Dim ADos_WebServiceCallisto As WebServiceCallisto.WebService
                    ADos_WebServiceCallisto = InizializzaWebService(TipoProcedura, LinkProceduraWEB + "/WebService.asmx", lblAttesaDett, UserWs, PasswordWs)
                    If ADos_WebServiceCallisto Is Nothing Then
                        Exit Sub
                    End If

                    TipoOffice = CInt(TipoOfficeForm)
                ElseIf TipoProcedura = "ANANKE" Then
                    Dim ADos_WebServiceAnanke As WebServiceAnanke.WebService
                    ADos_WebServiceAnanke = InizializzaWebService(TipoProcedura, LinkProceduraWEB + "/WebService.asmx", lblAttesaDett, UserWs, PasswordWs)
                    If ADos_WebServiceAnanke Is Nothing Then
                        Exit Sub
                    End If

                    TipoOffice = CInt(TipoOfficeForm)
                ElseIf TipoProcedura = "IO" Then
                    Dim ADos_WebServiceIo As WebServiceIo.WebService
                    ADos_WebServiceIo = InizializzaWebService(TipoProcedura, LinkProceduraWEB + "/WebService.asmx", lblAttesaDett, UserWs, PasswordWs)
                    If ADos_WebServiceIo Is Nothing Then
                        Exit Sub
                    End If

                    TipoOffice = CInt(TipoOfficeForm)
                ElseIf TipoProcedura = "SESAMO" Then
                    Dim ADos_WebServiceSesamo As WebServiceSesamo.WebService
                    ADos_WebServiceSesamo = InizializzaWebService(TipoProcedura, LinkProceduraWEB + "/WebService.asmx", lblAttesaDett, UserWs, PasswordWs)
                    If ADos_WebServiceSesamo Is Nothing Then
                        Exit Sub
                    End If

                    TipoOffice = CInt(TipoOfficeForm)
                ElseIf TipoProcedura = "SEQUOIA" Then
                    Dim ADos_WebServiceSequoia As WebServiceSequoia.WebService
                    ADos_WebServiceSequoia = InizializzaWebService(TipoProcedura, LinkProceduraWEB + "/WebService.asmx", lblAttesaDett, UserWs, PasswordWs)
                    If ADos_WebServiceSequoia Is Nothing Then
                        Exit Sub
                    End If

                    TipoOffice = CInt(TipoOfficeForm)
                ElseIf TipoProcedura = "SELENE" Then
                    Dim ADos_WebServiceSelene As WebServiceSelene.WebService
                    ADos_WebServiceSelene = InizializzaWebService(TipoProcedura, LinkProceduraWEB + "/WebService.asmx", lblAttesaDett, UserWs, PasswordWs)
                    If ADos_WebServiceSelene Is Nothing Then
                        Exit Sub
                    End If

                    TipoOffice = CInt(TipoOfficeForm)
                End If

                ' An empty reply is not an error: it happens for procedures that never query, and
                ' TipoOffice is then left to the range check below.
                If Trim(rispostaWs) <> "" Then
                    Dim ArrRispostaWs As String() = rispostaWs.Split("|"c)

                    ' The reply must be exactly "status|value". For example, "1|2" sets TipoOffice
                    ' to 2. "1|3" logs an invalid type, "0|message" logs the message, and "abc" or
                    ' "1|2|x" logs an invalid reply. In every failed case TipoOffice keeps its
                    ' earlier value.
                    If ArrRispostaWs.Length = 2 Then
                        If Val(ArrRispostaWs(0)) = 1 Then
                            If Val(ArrRispostaWs(1)) = 1 Or Val(ArrRispostaWs(1)) = 2 Then
                                TipoOffice = CInt(Val(ArrRispostaWs(1)))
                            Else
                                ScriviLogErrori("Errore Routine WebService GetTipoOffice: Tipo Office non valido", "", "", False, 0)
                            End If
                        Else
                            ScriviLogErrori("Errore Routine WebService GetTipoOffice: " & ArrRispostaWs(1), "", "", False, 0)
                        End If
                    Else
                        ScriviLogErrori("Errore Routine WebService GetTipoOffice: Risposta non valida", "", "", False, 0)
                    End If
                End If

                ADos_WebServiceVenere = Nothing
                ADos_WebServiceSaturn = Nothing

                ' Any type outside 1..2, including 0 left by a failed or empty reply, is forced to
                ' 1.
                If TipoOffice <= 0 Or TipoOffice > 2 Then
                    TipoOffice = 1
                End If
            End If

            ErroreRoutine = "Impostazione Parametri TalveTo"
            ClsOffice.TipoOffice = CShort(TipoOffice)
            ' The helper gets PnlWord's position in twips, plus the right and bottom gaps between
            ' the panel and the form's client area. For example, at 15 twips per pixel, a 1000 px
            ' wide area with the panel at Left 10 and Width 900 gives mfraLeft 150 and mfraWdist
            ' (1000−10−900)×15 = 1350.
            ClsOffice.mfraLeft = CInt(PixelsToTwipsX(PnlWord.Left))
            ClsOffice.mfraTop = CInt(PixelsToTwipsY(PnlWord.Top))
            ClsOffice.mfraWdist = CInt(PixelsToTwipsX(Me.DisplayRectangle.Width) - ClsOffice.mfraLeft - PixelsToTwipsX(PnlWord.Width))
            ClsOffice.mfraHdist = CInt(PixelsToTwipsY(Me.DisplayRectangle.Height) - ClsOffice.mfraTop - PixelsToTwipsY(PnlWord.Height))

            ' Each procedure gets its own working folder under PathSiClient; for example,
            ' TipoProcedura "VENERE" gives PathSiClient\VENERELavoroTmp. CreateDirectory runs only
            ' when the folder is missing.
            PathProceduraTempLavoro = PathSiClient & "\" & TipoProcedura & "LavoroTmp"

            ErroreRoutine = "Test Esistenza '" & PathProceduraTempLavoro & "'"
            If Directory.Exists(PathProceduraTempLavoro) = False Then
                ErroreRoutine = "Creazione '" & PathProceduraTempLavoro & "'"
                Directory.CreateDirectory(PathProceduraTempLavoro)
            End If

            ' A second, separate folder is used for read-only copies and is created the same way.
            PathProceduraTempLettura = PathSiClient & "\" & TipoProcedura & "LetturaTmp"

            ErroreRoutine = "Test Esistenza '" & PathProceduraTempLettura & "'"
            If Directory.Exists(PathProceduraTempLettura) = False Then
                ErroreRoutine = "Creazione '" & PathProceduraTempLettura & "'"
                Directory.CreateDirectory(PathProceduraTempLettura)
            End If

            ErroreRoutine = "Leggo stampante predefinita"
            ' The default printer is stored at startup so later code can compare against it or
            ' restore it after printing to another device.
            StampantePredefinitaAvvio = GestioneStampante.DefaultPrinterName()

            ErroreRoutine = "Apertura Documento"
            ' This must follow the ClsOffice setup and folder creation above. It sets
            ' PathFileAperto and decides whether PnlExcel is shown.
            ApriGestioneFile()

            If PnlExcel.Visible = True Then
                ErroreRoutine = "Ricerca Processo Excel"
                ' The process is looked up by the opened file's name. AppActivate runs only when a
                ' positive process id comes back.
                Dim IDProcessoExcel As Integer = Excel_CercaIDProcesso(TipoOffice, NomeFileDaPercorso(PathFileAperto, False))
                If IDProcessoExcel > 0 Then
                    AppActivate(IDProcessoExcel)
                End If
            End If

            ErroreRoutine = "Impostazione FrmMenuWord Maximized"
            ' The form is maximized only after everything else succeeds, so an early Exit Sub or
            ' an exception leaves its size unchanged.
            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
            ' Every failure inside the load ends here. It reports the form name, this method and
            ' the step recorded in ErroreRoutine, and the form is left partly initialized.
            VisualizzaErrori(Me.Name, "FrmMenuWord_Load", 0, ErroreRoutine)
        End Try
    End Sub

End Class
