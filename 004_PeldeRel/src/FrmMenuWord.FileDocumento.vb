Imports System.IO
Imports System.Text.RegularExpressions

Partial Public Class FrmMenuWord
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SHA of the open file as it was downloaded: UploadFile sends that file back only when it
    ''' changed.
    ''' </summary>
    Private ShaFileAperto As String = ""

    Private Function ChiamaWebService(ByVal pMetodo As String, ByVal pXml As String, Optional ByVal pFileBinario() As Byte = Nothing) As Object
        Return ChiamaGartevexConnecting(TipoProcedura, LinkProceduraWEB, UserWs, PasswordWs, pMetodo, pXml, pFileBinario)
    End Function

    ''' <summary>
    ''' Fills LstFile from GETDOCFILELIST: each row "name|web path|IDDocFile|recipients|state"
    ''' gives the item text and the subitems 1 to 4 that the rest of the form reads.
    ''' </summary>
    Private Sub CaricaListaFile(ByVal pIDDocumento As Long)
        Try
            ' Mono's ListView reports no selected item until its handle exists, and the list is
            ' filled and selected while the window is still loading.
            If Not LstFile.IsHandleCreated Then LstFile.Handle.ToInt32()
            LstFile.Items.Clear()
            Dim Righe() As String = ChiamaWebService("GartevexConnecting_4", CreaXml("GETDOCFILELIST", IDSessionLogin, pIDDocumento, Trim(CodEnte), Trim(CodAmbiente)))
            If Righe Is Nothing Then Exit Sub
            For Each Riga As String In Righe
                Dim Campi() As String = Split(Riga & "||||", "|")
                LstFile.Items.Add(Campi(0)).SubItems.AddRange(New String() {Campi(1), Campi(2), Campi(3), Campi(4)})
            Next
            ' The list shows once loaded; the layout hides it again where the procedure has none.
            PnlFile.Visible = True
            FrmMenuWord_Resize(Nothing, Nothing)
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CaricaListaFile", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens a file of the document, after closing (and so uploading) the one open. TESTADOCFILEAPERTO
    ''' says whether it may be worked on: an answer not starting with 1 opens it read-only, with the
    ''' server's text. It is downloaded into the work folder (the read folder when read-only), its
    ''' details and the fields of its text are read, and it is shown. A local path, when given, is
    ''' opened as it is.
    ''' </summary>
    Private Sub CaricaFile(ByVal pPathFileWeb As String, ByVal pIDDocFile As Long, ByVal pPathFileLocale As String)
        Dim Posizione As String = ""
        Try
            If Trim(pPathFileWeb) = "" And Trim(pPathFileLocale) = "" Then Exit Sub
            Posizione = "Chiusura File Aperto"
            If Trim(PathFileAperto) <> "" AndAlso Not ChiudiTuttiFile() Then Exit Sub
            NonPortareFileSulWeb = False
            FileApertoSolaLettura = False
            Dim PathLocale As String = pPathFileLocale
            If Trim(PathLocale) = "" Then
                Posizione = "Lancio Routine 'TestaDocFileAperto' da WebService"
                Dim Stato() As String = Split(ChiamaWebService("GartevexConnecting", CreaXml("TESTADOCFILEAPERTO", IDSessionLogin, pIDDocFile, Trim(CodEnte), Trim(CodAmbiente), True, pPathFileWeb)) & "|", "|")
                FileApertoSolaLettura = Val(Stato(0)) <> 1
                If FileApertoSolaLettura And Trim(Stato(1)) <> "" Then Label5.Text = Stato(1)
                Dim Contenuto() As Byte
                Posizione = "Download File '" & pPathFileWeb & "'"
                If FileApertoSolaLettura Then
                    PathLocale = PathProceduraTempLettura & "\" & NomeFileDaPercorso(pPathFileWeb, False)
                    Contenuto = ChiamaWebService("GartevexConnecting_2", CreaXml("DOWNLOADFILESUAMBIENTELETTURATEMP", IDSessionLogin, pPathFileWeb, Trim(CodEnte), Trim(CodAmbiente)))
                Else
                    PathLocale = PathProceduraTempLavoro & "\" & NomeFileDaPercorso(pPathFileWeb, False)
                    Contenuto = ChiamaWebService("GartevexConnecting_2", CreaXml("DOWNLOADFILESUAMBIENTELAVOROTEMP", IDSessionLogin, pPathFileWeb, pIDDocFile, Trim(CodEnte), Trim(CodAmbiente)))
                End If
                If Contenuto Is Nothing Then
                    MsgBox("ATTENZIONE: Errore durante il Download del File" & vbCr & vbCr & pPathFileWeb, MsgBoxStyle.Information, ProcPerMsg)
                    Exit Sub
                End If
                Posizione = "Salvataggio '" & PathLocale & "'"
                File.WriteAllBytes(PathLocale, Contenuto)
            End If
            PathFileAperto = PathLocale
            ShaFileAperto = CalcolaSHA1(PathLocale)
            pnlSolaLettura.Visible = FileApertoSolaLettura

            Posizione = "Lancio Routine 'GetDettagliFileAperto' da WebService"
            Dim Dettagli() As String = ChiamaWebService("GartevexConnecting_4", CreaXml("GETDETTAGLIFILEAPERTO", IDSessionLogin, pIDDocFile, Trim(CodEnte), Trim(CodAmbiente)))
            If Dettagli IsNot Nothing AndAlso UBound(Dettagli) >= 2 Then
                TxtDescrizioneFile.Text = Dettagli(0)
                CmbProgrFile.Text = Dettagli(1)
                LblTipoTesto.Text = Dettagli(2)
            End If
            TxtNomeFile.Text = NomeFileDaPercorso(PathLocale, False)
            LblPathFile.Text = PathLocale
            LblDimensioniFile.Text = Format(FileLen(PathLocale) / 1024, "0.0") & " Kb"

            Posizione = "Lancio Routine 'GetCampiTestoBaseList' da WebService"
            CmbElencoCampi.Items.Clear()
            Dim Campi() As String = ChiamaWebService("GartevexConnecting_4", CreaXml("GETCAMPITESTOBASELIST", IDSessionLogin, "", TipoTesto, IDDocumento, False, Trim(CodEnte), Trim(CodAmbiente)))
            If Campi IsNot Nothing Then
                For Each Campo As String In Campi
                    CmbElencoCampi.Items.Add(Replace(Campo, "|", " - ", 1, 1))
                Next
            End If

            Posizione = "Visualizzazione File"
            VisualizzaFile()
            ' The details of a Word or Excel file and the field list, when it has fields, show; the layout hides them where the procedure has none.
            If {".DOC", ".DOCX", ".RTF", ".ODT", ".XLS", ".XLSX"}.Contains(UCase(EstensioneFile(PathLocale, False))) Then PnlDettagli.Visible = True
            If CmbElencoCampi.Items.Count > 0 Then PnlInserimentoCampi.Visible = True
            FrmMenuWord_Resize(Nothing, Nothing)
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CaricaFile", 0, Posizione)
        End Try
    End Sub

    ''' <summary>
    ''' Sends a local file with its size and SHA: into the file of the document with
    ''' UPLOADFILESUAMBIENTEPROTETTO, or, for a scan that belongs to no document yet (pScansione),
    ''' with UPLOADFILESCANSIONISUAMBIENTEPROTETTO under pNomeFileScansione. The downloaded file
    ''' goes back only when it changed; a new file (pNuovoFile) always. True when the answer starts
    ''' with 1.
    ''' </summary>
    Private Function UploadFile(ByVal pPathFileWeb As String, ByVal pIDDocFile As Long, ByVal pPathFileLocale As String, ByVal pIDAus As Long,
                                ByVal pTipoTesto As String, ByVal pNuovoFile As Boolean, ByVal pScansione As Boolean, ByVal pNomeFileScansione As String) As Boolean
        Try
            Dim Sha As String = CalcolaSHA1(pPathFileLocale)
            If Not pNuovoFile And pPathFileLocale = PathFileAperto And Sha = ShaFileAperto Then Return True
            Dim Contenuto() As Byte = File.ReadAllBytes(pPathFileLocale)
            Dim Risposta As String
            If pScansione Then
                Risposta = ChiamaWebService("GartevexConnecting", CreaXml("UPLOADFILESCANSIONISUAMBIENTEPROTETTO", IDSessionLogin, pNomeFileScansione, Contenuto.Length, Sha, Trim(CodEnte), Trim(CodAmbiente)), Contenuto)
            Else
                Risposta = ChiamaWebService("GartevexConnecting", CreaXml("UPLOADFILESUAMBIENTEPROTETTO", IDSessionLogin, pPathFileWeb, pIDDocFile, Contenuto.Length, Sha, Trim(CodEnte), Trim(CodAmbiente), pIDAus, pTipoTesto), Contenuto)
            End If
            If Val(Risposta) = 1 Then Return True
            MsgBox("ATTENZIONE: Errore durante l'invio del File '" & NomeFileDaPercorso(pPathFileLocale, False) & "'" & vbCr & vbCr & Mid(Risposta, 3), MsgBoxStyle.Exclamation, ProcPerMsg)
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "UploadFile", 0, pPathFileLocale)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Shows a signed file: its signers (LeggiFirmatariFile) in LstFirmeFile, and the content it
    ''' carries, written beside it in the work folder without the .p7m, in LstFileFirmato and in
    ''' the browser.
    ''' </summary>
    Private Sub VediPP7M(ByVal MioNomeFile As String)
        Try
            Dim PathContenuto As String = PathProceduraTempLavoro & "\" & Regex.Replace(NomeFileDaPercorso(MioNomeFile, False), "\.p7[a-z]$", "", RegexOptions.IgnoreCase)
            If UCase(PathContenuto) = UCase(MioNomeFile) Then PathContenuto &= ".dat"
            Dim Firmatari As String = LeggiFirmatariFile(MioNomeFile, PathContenuto)
            LstFirmeFile.Items.Clear()
            LstFileFirmato.Items.Clear()
            If Val(Mid(Firmatari, 1, 1)) <> 1 Then
                MsgBox(Mid(Firmatari, 2), MsgBoxStyle.Exclamation, ProcPerMsg)
                Exit Sub
            End If
            ' Each signer is "CN|time|tax code|surname|from|to|issuer|VAT|serial"; the columns are
            ' signer, tax code, issuer, serial, from, to.
            For Each Firmatario As String In Split(Mid(Firmatari, 2), "§")
                If Trim(Firmatario) = "" Then Continue For
                Dim f() As String = Split(Firmatario & "||||||||", "|")
                LstFirmeFile.Items.Add(f(0)).SubItems.AddRange(New String() {f(2), f(6), f(8), f(4), f(5)})
            Next
            LstFileFirmato.Items.Add(NomeFileDaPercorso(PathContenuto, False))
            PnlWordP7M.Visible = False
            PnlP7M.Visible = True
            WBP7M.Navigate(PathContenuto)
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "VediPP7M", 0, MioNomeFile)
        End Try
    End Sub

    Private Sub PopolaTVWDocCorrelati()
        PopolaTVWMieiDoc("ELENCODOCUMENTICORRELATI")
    End Sub

    Private Sub PopolaTVWDocProcessi()
        PopolaTVWMieiDoc("ELENCODOCUMENTIPROCESSO")
    End Sub

    Private Sub PopolaTVWDocCollegatiAFasc()
        PopolaTVWMieiDoc("ELENCOFASCICOLIDIGITALI")
    End Sub

    ''' <summary>
    ''' Fills TvwMieiDoc from the DataSet of a list command: one row per file with IDPadre,
    ''' DescrizionePadre (the document or the digital folder), IDDocFile, NomeFile and PathFile.
    ''' Each parent is a root node, each file a child tagged "File" and its id, as CmdRiportaFile
    ''' reads it, and keyed by its web path.
    ''' </summary>
    Private Sub PopolaTVWMieiDoc(ByVal pComando As String)
        Try
            TvwMieiDoc.Nodes.Clear()
            Dim Elenco As DataSet = ChiamaWebService("GartevexConnecting_3", CreaXml(pComando, IDSessionLogin, IDDocumento, Trim(CodEnte), Trim(CodAmbiente)))
            If Elenco Is Nothing OrElse Elenco.Tables.Count = 0 Then Exit Sub
            For Each Riga As DataRow In Elenco.Tables(0).Rows
                Dim ChiavePadre As String = "Doc" & CStr(Riga("IDPadre"))
                If Not TvwMieiDoc.Nodes.ContainsKey(ChiavePadre) Then TvwMieiDoc.Nodes.Add(ChiavePadre, CStr(Riga("DescrizionePadre"))).Tag = ChiavePadre
                TvwMieiDoc.Nodes(ChiavePadre).Nodes.Add(CStr(Riga("PathFile")), CStr(Riga("NomeFile"))).Tag = "File" & CStr(Riga("IDDocFile"))
            Next
            TvwMieiDoc.ExpandAll()
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "PopolaTVWMieiDoc", 0, pComando)
        End Try
    End Sub

    ''' <summary>
    ''' Brings a file of another document or folder into this document
    ''' (AGGIUNGIDOCFILEESISTENTEADOCUMENTO, answer "1|new IDDocFile") and reloads the list.
    ''' </summary>
    Private Sub AggiungiFilePresenteNelFascicolo(ByVal pIDDocFile As Long)
        Try
            Dim Risposta As String = ChiamaWebService("GartevexConnecting", CreaXml("AGGIUNGIDOCFILEESISTENTEADOCUMENTO", IDSessionLogin, IDDocumento, pIDDocFile, Trim(CodEnte), Trim(CodAmbiente), TipoTesto))
            If Val(Risposta) <> 1 Then
                MsgBox("ATTENZIONE: Impossibile riportare il file nel documento." & vbCr & vbCr & Mid(Risposta, 3), MsgBoxStyle.Exclamation, ProcPerMsg)
                Exit Sub
            End If
            CaricaListaFile(IDDocumento)
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "AggiungiFilePresenteNelFascicolo", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Selects the row of LstFile with that IDDocFile and opens it.
    ''' </summary>
    Private Sub ApriFileDellaLista(ByVal pIDDocFile As Long)
        For Each Elemento As ListViewItem In LstFile.Items
            Elemento.Selected = Val(Elemento.SubItems(2).Text) = pIDDocFile
        Next
        If LstFile.SelectedItems.Count > 0 Then LstFile_DoubleClick(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Adds a page under the deed (CREANUOVAPAGINAATTO with the main text, the open one when none
    ''' is named, and the page to print; answer "1|IDDocFile of the page"), then opens it.
    ''' </summary>
    Private Sub CreaNuovaPagina_Sesamo(ByVal pNomeTestoAtto As String, ByVal pPaginaAtto As String)
        Try
            If Trim(pNomeTestoAtto) = "" Then pNomeTestoAtto = PathTestoWEB
            If Trim(PathFileAperto) <> "" AndAlso Not ChiudiTuttiFile() Then Exit Sub
            Dim Campi() As String = Split(ChiamaWebService("GartevexConnecting", CreaXml("CREANUOVAPAGINAATTO", IDSessionLogin, IDDocumento, pNomeTestoAtto, pPaginaAtto)) & "||", "|")
            If Val(Campi(0)) <> 1 Then
                MsgBox("ATTENZIONE: Impossibile creare la nuova pagina dell'atto." & vbCr & vbCr & Campi(1), MsgBoxStyle.Exclamation, ProcPerMsg)
                Exit Sub
            End If
            CaricaListaFile(IDDocumento)
            ApriFileDellaLista(Val(Campi(1)))
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CreaNuovaPagina_Sesamo", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the page of the deed at that row of LstFile (ELIMINAPAGINAATTO with its web path,
    ''' the pages there are and the page to print) after asking, then reopens the first page.
    ''' </summary>
    Private Sub EliminaPaginaAtto_Sesamo(ByVal pIndice As Integer)
        Try
            Dim Pagina As ListViewItem = LstFile.Items(pIndice)
            If MsgBox("Eliminare la pagina '" & Pagina.Text & "' dell'atto?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, ProcPerMsg) = MsgBoxResult.No Then Exit Sub
            If Trim(PathFileAperto) <> "" AndAlso Not ChiudiTuttiFile() Then Exit Sub
            Dim Risposta As String = ChiamaWebService("GartevexConnecting", CreaXml("ELIMINAPAGINAATTO", IDSessionLogin, Pagina.SubItems(1).Text, IDDocumento, LstFile.Items.Count, PaginaAtto_Sesamo))
            If Val(Risposta) <> 1 Then
                MsgBox("ATTENZIONE: Impossibile eliminare la pagina dell'atto." & vbCr & vbCr & Mid(Risposta, 3), MsgBoxStyle.Exclamation, ProcPerMsg)
                Exit Sub
            End If
            CaricaListaFile(IDDocumento)
            If LstFile.Items.Count > 0 Then ApriFileDellaLista(Val(LstFile.Items(0).SubItems(2).Text))
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "EliminaPaginaAtto_Sesamo", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Closes the open file, so that its changes are on the server, has the server make its PDF
    ''' (CREAPDF, replacing an older one, authenticated when ckAutenticaPdf is ticked; answer
    ''' "1|IDDocFile of the PDF"; VENERE and SATURNPUBBL in their own form, for the files chosen in
    ''' frmSelezioneFileFirma), reloads the list, opens the PDF and goes on to the signature when
    ''' CreaPdfELanciaFirma says so.
    ''' </summary>
    Private Sub CmdCreaPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCreaPDF.Click
        Dim Posizione As String = ""
        Try
            Dim MioIDDocFile As Long = IDDocFile
            Posizione = "Chiusura File Aperto"
            If Not ChiudiTuttiFile() Then Exit Sub
            Posizione = "Lancio Routine 'CreaPdf' da WebService"
            Dim Campi() As String
            If UCase(TipoProcedura) = "VENERE" Or UCase(TipoProcedura) = "SATURNPUBBL" Then
                ' Their own form of the call, for each file chosen among those of the list (the
                ' open one alone when the list holds no other).
                Dim IDDaConvertire() As String = {CStr(MioIDDocFile)}
                If LstFile.Items.Count > 1 Then
                    Dim Righe As List(Of ListViewItem) = LstFile.Items.Cast(Of ListViewItem)().ToList()
                    Dim Selezione As New frmSelezioneFileFirma
                    Selezione.SelezioneFilePathDaConvertire = String.Join("|", Righe.Select(Function(r) r.SubItems(1).Text))
                    Selezione.SelezioneFileDescrDaConvertire = String.Join("|", Righe.Select(Function(r) r.Text))
                    Selezione.SelezioneFileIDDaConvertire = String.Join("|", Righe.Select(Function(r) r.SubItems(2).Text))
                    Selezione.SelezioneFileTipoDaConvertire = String.Join("|", Righe.Select(Function(r) CStr(TipoTesto)))
                    Selezione.SelezioneFileIDDaCheccare = CStr(MioIDDocFile)
                    Selezione.ShowDialog()
                    If Trim(Selezione.ResultIDDocFileDaConvertire) = "" Then Exit Sub
                    IDDaConvertire = Split(Selezione.ResultIDDocFileDaConvertire, "|")
                End If
                Campi = Nothing
                For Each IDFile As String In IDDaConvertire
                    Campi = Split(ChiamaWebService("GartevexConnecting", CreaXml("CREAPDF", IDSessionLogin, IDDocumento, IDFile, Trim(CodEnte), Trim(CodAmbiente), TipoTesto)) & "||", "|")
                    If Val(Campi(0)) <> 1 Then Exit For
                Next
            Else
                Campi = Split(ChiamaWebService("GartevexConnecting", CreaXml("CREAPDF", IDSessionLogin, IDDocumento, MioIDDocFile, Trim(CodEnte), Trim(CodAmbiente), TipoTesto, True, ckAutenticaPdf.Checked)) & "||", "|")
            End If
            If Val(Campi(0)) <> 1 Then
                MsgBox("ATTENZIONE: Creazione del PDF non riuscita." & vbCr & vbCr & Campi(1), MsgBoxStyle.Exclamation, ProcPerMsg)
                Exit Sub
            End If
            Posizione = "Ricarica Lista File"
            CaricaListaFile(IDDocumento)
            ApriFileDellaLista(Val(Campi(1)))
            If CreaPdfELanciaFirma Then CmdFirma_Click(Nothing, Nothing)
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdCreaPDF_Click", 0, Posizione)
        End Try
    End Sub

    ''' <summary>
    ''' Saves and closes the open file, has the server fill its fields again (AGGIORNACAMPI: every
    ''' recipient when ckPluri is ticked, the signer of the smart card when it is to be proposed)
    ''' and opens it again.
    ''' </summary>
    Private Sub cmdAggiornaCampi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAggiornaCampi.Click
        Dim Posizione As String = ""
        Try
            Dim MioIDDocFile As Long = IDDocFile
            Dim MioPathTestoWEB As String = PathTestoWEB
            Posizione = "Salvataggio e Chiusura File Aperto"
            SalvaFileDoc()
            If Not ChiudiTuttiFile() Then Exit Sub
            Posizione = "Lancio Routine 'AggiornaCampi' da WebService"
            Dim Risposta As String = ChiamaWebService("GartevexConnecting", CreaXml("AGGIORNACAMPI", IDSessionLogin, IDDocumento, MioIDDocFile, Trim(CodEnte), Trim(CodAmbiente), ckPluri.Checked, ProponiFirmatarioSmartCard, SmartCard_Nominativo, TipoTesto))
            If Val(Risposta) <> 1 Then MsgBox("ATTENZIONE: Aggiornamento dei campi non riuscito." & vbCr & vbCr & Mid(Risposta, 3), MsgBoxStyle.Exclamation, ProcPerMsg)
            Posizione = "Riapertura File"
            CaricaFile(MioPathTestoWEB, MioIDDocFile, "")
            IDDocFile = MioIDDocFile
            PathTestoWEB = MioPathTestoWEB
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "cmdAggiornaCampi_Click", 0, Posizione)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a file to the document: the pasted one (PathFileIncollato) or one chosen. It is refused
    ''' when the server does not take its type (DIMMISEESTENSIONEACCETTATA), registered with
    ''' INSERTNEWDOC (answer "1|IDDocFile|web path"), uploaded there, and the list reloaded.
    ''' </summary>
    Private Sub btnSfoglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSfoglia.Click
        Dim Posizione As String = ""
        Try
            Dim MioPathFile As String = PathFileIncollato
            PathFileIncollato = ""
            If Trim(MioPathFile) = "" Then
                If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
                MioPathFile = OpenFileDialog1.FileName
            End If
            Dim NomeFile As String = NomeFileDaPercorso(MioPathFile, False)
            Posizione = "Lancio Routine 'DimmiSeEstensioneAccettata' da WebService"
            If Not ChiamaWebService("GartevexConnecting_1", CreaXml("DIMMISEESTENSIONEACCETTATA", NomeFile)) Then
                MsgBox("ATTENZIONE: Il tipo del file '" & NomeFile & "' non è accettato.", MsgBoxStyle.Exclamation, ProcPerMsg)
                Exit Sub
            End If
            Posizione = "Lancio Routine 'InsertNewDoc' da WebService"
            Dim Campi() As String = Split(ChiamaWebService("GartevexConnecting", CreaXml("INSERTNEWDOC", IDSessionLogin, IDDocumento, NomeFile, "A", 0, Trim(CodEnte), Trim(CodAmbiente), 0)) & "||", "|")
            If Val(Campi(0)) <> 1 Then
                MsgBox("ATTENZIONE: Inserimento del file '" & NomeFile & "' non riuscito." & vbCr & vbCr & Campi(1), MsgBoxStyle.Exclamation, ProcPerMsg)
                Exit Sub
            End If
            Posizione = "Upload File '" & MioPathFile & "'"
            If UploadFile(Trim(Campi(2)), Val(Campi(1)), MioPathFile, 0, "A", True, False, "") Then CaricaListaFile(IDDocumento)
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "btnSfoglia_Click", 0, Posizione)
        End Try
    End Sub

End Class
