' Runs the startup and layout logic of the text-base editing form and keeps the embedded document
' and spreadsheet windows in step with it. Load settles TipoOffice, by asking the web service when
' it is still 0. It then gives ClsOffice its frame geometry in twips, makes sure the temp folders
' exist and fills the text list. The resize, click and size handlers share ClsOffice, which only
' Load creates; they re-fit PnlWord and PnlExcel and bring the spreadsheet process forward. A
' double-click opens a text and records NomeTestoAperto and PathTestoWEB, and ChiudiTuttiFile
' later closes the documents and uploads PathFileAperto back to PathTestoWEB.
Imports System.IO
Imports System.Security.Permissions
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class FrmTestiBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' MyErr is reassigned before each step, so the catch block reports the step that was running
    ''' when the exception occurred.
    ''' </summary>
    Private Sub FrmTestiBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MyErr As String = ""

        Try
            Formload = True
            Me.KeyPreview = True
            VediMsgTestoNascostoVisibile = True

            ' Parametri is cleared before ImpostaGestioneTestiBase runs, so the value is used
            ' once; a later load with an empty Parametri skips this call.
            If Parametri.Trim() <> "" Then
                Dim v As String = Parametri
                Parametri = ""

                ImpostaGestioneTestiBase(v)
            End If

            MyErr = "Impostazione Variabili Iniziali"
            MouseCliccato = False
            StoRidimensionando = False

            Me.PnlAttesa.Visible = True
            Me.lblAttesaCaricamento.Text = "CARICAMENTO IN CORSO.."
            Me.lblAttesaDett.Text = ""
            ' DoEvents lets the wait panel paint before the slow steps below start.
            System.Windows.Forms.Application.DoEvents()

            MyErr = "Inizializzazione TalveTo"
            ClsOffice = New TalveTo.ClsGartevexOffice
            ClsOffice.PercorsoSiClientPC = PathSiClient
            ClsOffice.DisattivaMsgBox = True

            ' The web service is queried only while TipoOffice is 0; any non-zero preset value
            ' goes to ClsOffice unchanged, with no range check.
            If TipoOffice = 0 Then
                Dim o As PeldeRel.WebServiceVenere.WebService
                Dim xmlSessionID As String

                MyErr = "Lettura TipoOffice: Inizializzazione WebService " + TipoProcedura
                Dim rit As String = ""

                ' Only "VENERE" (case-insensitive) sends a query; any other procedure leaves rit
                ' empty, so the clamp below sets TipoOffice to 1.
                Select Case UCase(TipoProcedura)
                    Case "VENERE"
                        Me.Text = "Gestione Testi Base Venere"

                        o = InizializzaWebService(TipoProcedura, LinkProceduraWEB + "/WebService.asmx", Me.lblAttesaDett, UserWs, PasswordWs)
                        ' A Nothing service ends the Load here, which leaves PnlAttesa visible and
                        ' skips the folder creation and list loading below.
                        If o Is Nothing Then Exit Sub

                        MyErr = "Lettura TipoOffice"
                        Try
                            xmlSessionID = CreaXml("GETTIPOOFFICE", IDSessionLogin, CodEnte, CodAmbiente, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                            ' The request is encrypted before its first character is removed;
                            ' GartevexConnecting receives the string without that character.
                            xmlSessionID = CryptStringa(xmlSessionID)
                            xmlSessionID = Mid(xmlSessionID, 2)

                            rit = o.GartevexConnecting(xmlSessionID, Nothing)
                        Catch ex As Exception
                            ' The fallback to GetTipoOffice runs only while today is not past the
                            ' fixed cutoff in the DateDiff; after it, a failed request leaves rit
                            ' empty.
                            If DateDiff("d", Now.Date, "01/03/2022") >= 0 Then
                                rit = o.GetTipoOffice(IDSessionLogin, CodEnte, CodAmbiente)
                            End If
                        End Try
                End Select
                o = Nothing

                ' The reply is read as "status|type": "1|2" sets TipoOffice to 2, "0|text" logs
                ' text, "1|3" logs an invalid type, and a reply with more or fewer than two fields
                ' is logged as invalid; Val turns non-numeric parts into 0.
                If Trim(rit) <> "" Then
                    Dim v2() As String = rit.Split("|")

                    If v2.Length = 2 Then
                        If Val(v2(0)) = 1 Then
                            If Val(v2(1)) = 1 Or Val(v2(1)) = 2 Then
                                TipoOffice = Val(v2(1))
                            Else
                                Call ScriviLogErrori("Errore Routine WebService GetTipoOffice: Tipo Office non valido", "", "", False, 0)
                            End If
                        Else
                            Call ScriviLogErrori("Errore Routine WebService GetTipoOffice: " & v2(1), "", "", False, 0)
                        End If
                    Else
                        Call ScriviLogErrori("Errore Routine WebService GetTipoOffice: Risposta non valida", "", "", False, 0)
                    End If
                End If
                o = Nothing

                ' Any value outside 1..2, such as 0 left by a failed or skipped query, falls back
                ' to 1.
                If TipoOffice <= 0 Or TipoOffice > 2 Then
                    TipoOffice = 1
                End If
            End If

            MyErr = "Impostazione Parametri TalveTo"
            ClsOffice.TipoOffice = TipoOffice
            ' The frame offsets and the right and bottom margins are given in twips; e.g. a 1000
            ' px display width with PnlWord at Left 0 and 800 px wide gives mfraWdist of 200 px,
            ' which is 3000 twips at 15 twips per pixel.
            ClsOffice.mfraLeft = VB6.PixelsToTwipsX(Me.PnlWord.Left)
            ClsOffice.mfraTop = VB6.PixelsToTwipsY(Me.PnlWord.Top)
            ClsOffice.mfraWdist = VB6.PixelsToTwipsX(Me.DisplayRectangle.Width) - ClsOffice.mfraLeft - VB6.PixelsToTwipsX(Me.PnlWord.Width)
            ClsOffice.mfraHdist = VB6.PixelsToTwipsY(Me.DisplayRectangle.Height) - ClsOffice.mfraTop - VB6.PixelsToTwipsY(Me.PnlWord.Height)

            ' The folder names are built from TipoProcedura, e.g. "VENERE" gives
            ' PathSiClient\VENERELavoroTmp; existing folders are left as they are.
            PathProceduraTempLavoro = PathSiClient + "\" + TipoProcedura + "LavoroTmp"

            MyErr = "Test Esistenza '" + PathProceduraTempLavoro + "'"
            If Directory.Exists(PathProceduraTempLavoro) = False Then
                MyErr = "Creazione '" + PathProceduraTempLavoro + "'"
                Directory.CreateDirectory(PathProceduraTempLavoro)
            End If

            PathProceduraTempLettura = PathSiClient + "\" + TipoProcedura + "LetturaTmp"

            MyErr = "Test Esistenza '" + PathProceduraTempLettura + "'"
            If Directory.Exists(PathProceduraTempLettura) = False Then
                MyErr = "Creazione '" + PathProceduraTempLettura + "'"
                Directory.CreateDirectory(PathProceduraTempLettura)
            End If

            MyErr = "Leggo stampante predefinita"
            ' The default printer is saved at startup, before any document is opened.
            StampantePredefinitaAvvio = GestioneStampante.DefaultPrinterName

            MyErr = "Caricamento Elenco Testi Base"
            CaricaListaTesti(PathTestoWEB)

            Me.PnlAttesa.Visible = False
            Me.lblAttesaCaricamento.Text = ""
            Me.lblAttesaDett.Text = ""

            MyErr = "Impostazione FrmMenuWord Maximized"
            ' If the window was not already maximized, maximizing it raises the resize handlers,
            ' which now find ClsOffice set.
            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "FrmTestiBase_Activated", 0, MyErr)
        End Try
    End Sub

    ''' <summary>
    ''' Both document panels are disabled while the layout changes and are enabled again at the end
    ''' of the method; a minimized window is left untouched.
    ''' </summary>
    Private Sub FrmTestiBase_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim MyErr As String = ""

        Try
            If Me.WindowState <> FormWindowState.Minimized Then
                MyErr = "Posizionamento Pannello Attesa"
                Me.PnlWord.Enabled = False
                Me.PnlExcel.Enabled = False
                ' Centres are computed with integer division; e.g. a 1000×700 display, PnlGestione
                ' 100 high and PnlIstruzioni 400×200 give Left 300 and Top 100 + 300 − 100 = 300.
                Me.PnlAttesa.Left = (Me.DisplayRectangle.Width \ 2 - Me.PnlAttesa.Width \ 2)
                Me.PnlAttesa.Top = ((Me.DisplayRectangle.Height - PnlGestione.Height) \ 2 - Me.PnlAttesa.Height \ 2)

                MyErr = "Riposizionamento Pannello Istruzioni"
                Me.PnlIstruzioni.Left = (Me.DisplayRectangle.Width \ 2 - Me.PnlIstruzioni.Width \ 2)
                Me.PnlIstruzioni.Top = Me.PnlGestione.Height + ((Me.DisplayRectangle.Height - PnlGestione.Height) \ 2 - Me.PnlIstruzioni.Height \ 2)

                MyErr = "Ridimensionamento Lista Testi Base"
                ' Column 0 takes a quarter of the list width but at least 100 px, and column 1
                ' takes the rest minus 25; e.g. width 795 gives 198 and 572, and width 300 gives
                ' 100 and 175.
                LstTestiBase.Width = Me.DisplayRectangle.Width \ 2 - 5
                If LstTestiBase.Width \ 4 < 100 Then
                    LstTestiBase.Columns(0).Width = 100
                Else
                    LstTestiBase.Columns(0).Width = LstTestiBase.Width \ 4
                End If
                If LstTestiBase.Width - LstTestiBase.Columns(0).Width < 150 Then
                    LstTestiBase.Columns(1).Width = 150
                Else
                    LstTestiBase.Columns(1).Width = LstTestiBase.Width - LstTestiBase.Columns(0).Width - 25
                End If

                MyErr = "Ridimensionamento Lista Campi"
                PnlCampi.Width = Me.DisplayRectangle.Width \ 2 - 5
                ' The column sizing follows the same rules as LstTestiBase, but it is based on
                ' LstCampi's own width, while only its panel is resized here.
                If LstCampi.Width \ 4 < 100 Then
                    LstCampi.Columns(0).Width = 100
                Else
                    LstCampi.Columns(0).Width = LstCampi.Width \ 4
                End If
                If LstCampi.Width - LstCampi.Columns(0).Width < 150 Then
                    LstCampi.Columns(1).Width = 150
                Else
                    LstCampi.Columns(1).Width = LstCampi.Width - LstCampi.Columns(0).Width - 25
                End If

                ' The visibility check boxes appear only for VENERE, and the field list then ends
                ' 5 px above CkVisibile; other procedures let the list fill PnlCampi.
                Select Case Trim(UCase(TipoProcedura))
                    Case "VENERE"
                        CkNascosto.Visible = True
                        CkVisibile.Visible = True
                        LstCampi.Height = CkVisibile.Top - 5
                    Case Else
                        CkNascosto.Visible = False
                        CkVisibile.Visible = False
                        LstCampi.Height = PnlCampi.Height
                End Select

                ' The preview button is shown only for SESAMO.
                Select Case Trim(UCase(TipoProcedura))
                    Case "SESAMO"
                        cmdAnteprima.Visible = True
                    Case Else
                        cmdAnteprima.Visible = False
                End Select

                MyErr = "Posizionamento Pannelli Visualizzazione Doc"
                Me.PnlWord.Left = 0
                Me.PnlExcel.Left = PnlWord.Left
                Me.PnlWord.Top = Me.PnlGestione.Height
                Me.PnlExcel.Top = PnlWord.Top

                MyErr = "Ridimensionamento Pannello Word"
                ' With mfraWdist set to 0, PnlWord spans the full display width below PnlGestione,
                ' but never less than FRAME_MIN_WIDTH or FRAME_MIN_HEIGHT; PnlExcel copies the
                ' same size.
                If ClsOffice Is Nothing = False Then
                    ClsOffice.mfraWdist = 0
                    Dim Appo1 As Long = VB6.PixelsToTwipsX(Me.DisplayRectangle.Width) - ClsOffice.mfraWdist
                    If Appo1 < ClsOffice.FRAME_MIN_WIDTH Then Appo1 = ClsOffice.FRAME_MIN_WIDTH
                    Me.PnlWord.Width = VB6.TwipsToPixelsX(Appo1)
                    PnlExcel.Width = Me.PnlWord.Width

                    Dim Appo2 As Long = VB6.PixelsToTwipsY(Me.DisplayRectangle.Height) - VB6.PixelsToTwipsY(Me.PnlWord.Top)
                    If Appo2 < ClsOffice.FRAME_MIN_HEIGHT Then Appo2 = ClsOffice.FRAME_MIN_HEIGHT
                    PnlWord.Height = VB6.TwipsToPixelsY(Appo2)
                    PnlExcel.Height = PnlWord.Height
                End If

                MyErr = "Ridimensionamento Pannello Excel"
                ' The form is brought to the foreground before the spreadsheet window is re-fitted
                ' into PnlExcel.
                If Me.PnlExcel.Visible = True AndAlso ClsOffice Is Nothing = False Then
                    ClsOffice.APISetForegroundWindow(Me.Handle)
                End If
                If Me.PnlExcel.Visible = True Then
                    RidimensionaExcel()
                End If

                Me.PnlWord.Enabled = True
                PnlExcel.Enabled = True
            End If
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "FrmTestiBase_Resize", 0, MyErr)
        End Try
    End Sub

    ''' <summary>
    ''' A click on the form itself brings the spreadsheet process forward again.
    ''' </summary>
    Private Sub FrmTestiBase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Try
            AttivaExcel()
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "FrmTestiBase_Click", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' When the user finishes a resize drag, the process is looked up by the name of the open file;
    ''' an ID of 0 or less means none was found, and nothing is done.
    ''' </summary>
    Private Sub FrmTestiBase_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Try
            If Me.WindowState <> FormWindowState.Minimized Then
                Dim IDProcesso As Integer = Excel_CercaIDProcesso(TipoOffice, NomeFileDaPercorso(PathFileAperto, False))
                If IDProcesso > 0 Then
                    Excel_PortaInPrimoPiano(IDProcesso)
                End If
            End If
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "FrmTestiBase_ResizeEnd", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' This handler runs on every size change, including the programmatic ones from Load.
    ''' </summary>
    Private Sub FrmTestiBase_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Dim MyErr As String = ""

        Try
            If Me.WindowState <> FormWindowState.Minimized Then
                If Not ClsOffice Is Nothing Then
                    ' While the document server exists, its window is set to normal and then to
                    ' maximized, so each size change ends with it maximized.
                    If ClsOffice.GetServerStatus(ClsOffice.ObjWordApp) <> TalveTo.ServerStatus.ServerNotCreated Then
                        MyErr = "Impostazione Stato Documento Word = Normale"
                        ClsOffice.wrd_SetWindowState(TalveTo.GartevexWindowState.statoNormale)
                        MyErr = "Impostazione Stato Documento Word = Massimizzato"
                        ClsOffice.wrd_SetWindowState(TalveTo.GartevexWindowState.statoMassimizzato)
                    End If
                    If ClsOffice.GetServerStatus(ClsOffice.ObjExcelApp) <> TalveTo.ServerStatus.ServerNotCreated Then
                        MyErr = "Ridimensionamento Pannello Excel"
                        RidimensionaExcel()
                        ' StoRidimensionando, set false in Load, stops the spreadsheet from being
                        ' activated when it is true.
                        If StoRidimensionando = False Then
                            AttivaExcel()
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "FrmTestiBase_SizeChanged", 0, MyErr)
        End Try
    End Sub

    ''' <summary>
    ''' Re-fits the spreadsheet window, identified by mxlsHwnd, into PnlExcel's handle, using an
    ''' offset from the screen positions of the parent and grandparent controls.
    ''' </summary>
    Private Sub RidimensionaExcel()
        Dim MyWidth As Long
        Dim MyHeight As Long

        Try
            If ClsOffice Is Nothing Then Exit Sub

            If ClsOffice.GetServerStatus(ClsOffice.ObjExcelApp) <> TalveTo.ServerStatus.ServerNotCreated Then
                ' For example, if both containers are at X 0 and the 3D border width is 2, MyWidth
                ' is 0 + 0 + 4 + 7 = 11; a missing parent or grandparent raises an exception,
                ' which is reported.
                MyWidth = Me.Parent.Parent.Location.X + Me.Parent.Location.X + SystemInformation.Border3DSize.Width * 2 + 7
                MyHeight = Me.Parent.Parent.Location.Y + Me.Parent.Location.Y + SystemInformation.CaptionHeight * 2 + 10

                Call ClsOffice.SetAppSize(ClsOffice.mxlsHwnd, Me.PnlExcel.Handle, True, True, MyWidth, MyHeight)
            End If
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "RidimensionaExcel", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Works like the ResizeEnd handler but also requires the spreadsheet server to exist;
    ''' ClsOffice is Nothing until Load creates it.
    ''' </summary>
    Private Sub AttivaExcel()
        Try
            If ClsOffice Is Nothing Then Exit Sub

            If ClsOffice.GetServerStatus(ClsOffice.ObjExcelApp) <> TalveTo.ServerStatus.ServerNotCreated AndAlso Me.WindowState <> FormWindowState.Minimized Then
                Dim IDProcesso As Integer = Excel_CercaIDProcesso(TipoOffice, NomeFileDaPercorso(PathFileAperto, False))
                If IDProcesso > 0 Then
                    Excel_PortaInPrimoPiano(IDProcesso)
                End If
            End If
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "AttivaExcel", 0, "")
        End Try
    End Sub

    Private Sub LstTestiBase_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstTestiBase.DoubleClick
        Dim MyErr As String = ""

        Try
            MyErr = "Individuazione testo da caricare"
            ' With no selection nothing happens; SubItems(2) of the selected item holds the path
            ' that is passed to ApriTestoBase.
            If Me.LstTestiBase.SelectedItems.Count = 0 Then Exit Sub
            Dim MyNome As String = Me.LstTestiBase.SelectedItems(0).Name
            Dim MyPath As String = Me.LstTestiBase.SelectedItems(0).SubItems(2).Text

            ' Double-clicking the text that is already open (compared case-insensitively) does
            ' nothing.
            If UCase(MyNome) = UCase(NomeTestoAperto) Then Exit Sub

            MyErr = "Caricamento Campi"
            CaricaListaCampi(MyNome)

            MyErr = "Impostazione PnlAttesa"
            Me.PnlAttesa.Visible = True
            Me.lblAttesaCaricamento.Text = "APERTURA " + MyNome.ToUpper() + " IN CORSO.."
            Me.lblAttesaDett.Text = ""
            System.Windows.Forms.Application.DoEvents()

            ' The field list and the title change even if the open fails, but NomeTestoAperto and
            ' PathTestoWEB change only when ApriTestoBase returns True.
            Me.Text = "Gestione Testi Base " + TipoProcedura + " - " + MyNome

            If ApriTestoBase(MyPath) = True Then
                NomeTestoAperto = MyNome
                PathTestoWEB = MyPath
            End If

            Me.PnlAttesa.Visible = False
            Me.lblAttesaCaricamento.Text = ""
            Me.lblAttesaDett.Text = ""
            System.Windows.Forms.Application.DoEvents()
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "LstTestiBase_DoubleClick", 0, MyErr)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True unless a document refuses to close or an exception occurs. It closes the
    ''' document files, then the spreadsheet files, and only then uploads the local copy.
    ''' </summary>
    Private Function ChiudiTuttiFile() As Boolean
        Dim FileEnum As Object = Nothing
        Dim CurrentDoc As Object
        Dim CurrentFoglio As Object
        Dim MyErr As String = ""

        Try
            ChiudiTuttiFile = True

            MyErr = "Attivazione Documento"
            AttivaDoc()

            If Me.PnlWord.Visible = True Then
                ' With TipoOffice 2 the open components are enumerated, and the loop stops at the
                ' first one that CloseWordDoc refuses to close.
                If TipoOffice = 2 Then
                    MyErr = "Chiusura Documenti OpenOffice"
                    FileEnum = ClsOffice.ObjWordApp.getComponents.createEnumeration
                    Do While FileEnum.hasMoreElements()
                        CurrentDoc = FileEnum.nextElement()
                        If CloseWordDoc(CurrentDoc) = False Then
                            ChiudiTuttiFile = False
                            Exit Function
                        End If
                    Loop
                Else
                    ' Closing runs only when the server is ready; counting down keeps the
                    ' remaining indices valid while documents leave the collection.
                    Select Case ClsOffice.GetServerStatus(ClsOffice.ObjWordApp)
                        Case TalveTo.ServerStatus.ServerIsReady
                            MyErr = "Chiusura Documenti Word"
                            For i As Integer = ClsOffice.ObjWordApp.Documents.Count To 1 Step -1
                                If CloseWordDoc(ClsOffice.ObjWordApp.Documents(i)) = False Then
                                    ' ScreenUpdating is set back to True before leaving on a
                                    ' refused close.
                                    ClsOffice.ObjWordApp.ScreenUpdating = True
                                    ChiudiTuttiFile = False
                                    Exit Function
                                End If
                            Next i
                    End Select
                End If
            End If


            If Me.PnlExcel.Visible = True Then
                If TipoOffice = 2 Then
                    MyErr = "Chiusura Fogli di calcolo OpenOffice"
                    FileEnum = ClsOffice.ObjExcelApp.getComponents.createEnumeration
                    Do While FileEnum.hasMoreElements()
                        CurrentFoglio = FileEnum.nextElement()
                        If CloseExcelDoc(CurrentFoglio) = False Then
                            ChiudiTuttiFile = False
                            Exit Function
                        End If
                    Loop
                ElseIf TipoOffice = 1 Then
                    ' Editing in the process that holds the open file is ended before its
                    ' workbooks are closed.
                    MyErr = "Ricerca Processo Excel"
                    Dim IDProcesso As Integer = Excel_CercaIDProcesso(TipoOffice, NomeFileDaPercorso(PathFileAperto, False))
                    If IDProcesso > 0 Then
                        MyErr = "Termina Edit Excel"
                        Call Excel_TerminaEdit(IDProcesso)
                    End If

                    MyErr = "Chiusura Documenti Excel"
                    For i As Integer = ClsOffice.ObjExcelApp.Workbooks.Count To 1 Step -1
                        If CloseExcelDoc(ClsOffice.ObjExcelApp.Workbooks(i)) = False Then
                            ClsOffice.ObjExcelApp.ScreenUpdating = True
                            ChiudiTuttiFile = False
                            Exit Function
                        End If
                    Next i

                End If
            End If

            ' The local copy is deleted and both paths are cleared only after a successful upload;
            ' if the upload fails, the file and the paths are kept.
            If Trim(PathFileAperto) <> "" Then
                MyErr = "Upload File '" + NomeFileDaPercorso(PathFileAperto, False) + "'"
                If UploadFile(Me.PathTestoWEB, PathFileAperto) = True Then
                    MyErr = "Eliminazione File '" + PathFileAperto + "'"
                    File.Delete(PathFileAperto)
                    PathFileAperto = ""
                    PathTestoWEB = ""
                End If
            End If

        Catch ex As Exception
            ' Any exception makes the result False, even if some files were already closed.
            ChiudiTuttiFile = False
            Call VisualizzaErrori(Me.Name, "ChiudiTuttiFile", 0, MyErr)
        End Try
    End Function

    ''' <summary>
    ''' Brings the document window to the foreground only while PnlWord is visible; any error is
    ''' ignored, so a missing ClsOffice does not stop ChiudiTuttiFile.
    ''' </summary>
    Private Sub AttivaDoc()
        Try
            If Me.PnlWord.Visible = True Then
                ClsOffice.APISetForegroundWindow(ClsOffice.MwrdHwnd)
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
