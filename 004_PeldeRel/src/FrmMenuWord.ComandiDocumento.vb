Imports System.IO

Partial Public Class FrmMenuWord
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Registers the document in the protocol (PROTOCOLLA, OLIMPO). On "1|id|number|date" the
    ''' button shows "Prot.number / year", keeps the id in Tag and is disabled, as the opening of
    ''' the window does with StringaDatiProtocollo.
    ''' </summary>
    Private Sub CmdProtocolla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdProtocolla.Click
        Dim Posizione As String = ""
        Try
            Posizione = "Lancio Routine 'Protocolla' da WebService"
            Dim Risposta As String = ChiamaWebService("GartevexConnecting", CreaXml("PROTOCOLLA", IDSessionLogin, IDDocumento, IDDocFile, Trim(CodEnte), Trim(CodAmbiente)))
            Dim DatiProt() As String = Split(Risposta & "|||", "|")
            If Val(DatiProt(0)) <> 1 Then
                MsgBox("ATTENZIONE: Protocollazione non riuscita." & vbCr & vbCr & DatiProt(1), MsgBoxStyle.Exclamation, ProcPerMsg)
                Exit Sub
            End If
            StringaDatiProtocollo = Mid(Risposta, 3)
            CmdProtocolla.Text = "Prot." & DatiProt(2) & " / " & Year(DatiProt(3))
            CmdProtocolla.Tag = DatiProt(1)
            CmdProtocolla.Enabled = False
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdProtocolla_Click", 0, Posizione)
        End Try
    End Sub

    ''' <summary>
    ''' Duplicates the selected file of the list in the document
    ''' (DUPLICADOCFILEESISTENTEINDOCUMENTO, answer "1|IDDocFile of the copy"), after closing the
    ''' open files as MenuElimina does, then reloads the list and selects the copy.
    ''' </summary>
    Private Sub MenuDuplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDuplica.Click
        Dim Posizione As String = ""
        Try
            If LstFile.SelectedItems.Count = 0 Then Exit Sub
            Dim MioIDDocFile As Long = Val(LstFile.SelectedItems(0).SubItems(2).Text)
            Posizione = "Chiusura Documenti Aperti"
            If UCase(EstensioneFile(LstFile.SelectedItems(0).SubItems(1).Text)) = ".DOC" Or UCase(EstensioneFile(LstFile.SelectedItems(0).SubItems(1).Text)) = ".RTF" Then QuitWord()
            If UCase(EstensioneFile(LstFile.SelectedItems(0).SubItems(1).Text)) = ".XLS" Then QuitExcel()
            ChiudiTuttiFile()
            If MioIDDocFile = 0 Then Exit Sub
            Posizione = "Lancio Routine 'DuplicaDocFileEsistenteInDocumento' da WebService"
            Dim Campi() As String = Split(ChiamaWebService("GartevexConnecting", CreaXml("DUPLICADOCFILEESISTENTEINDOCUMENTO", IDSessionLogin, IDDocumento, MioIDDocFile, Trim(CodEnte), Trim(CodAmbiente), TipoTesto)) & "||", "|")
            If Val(Campi(0)) <> 1 Then
                MsgBox("ATTENZIONE: Duplicazione del file non riuscita." & vbCr & vbCr & Campi(1), MsgBoxStyle.Exclamation, ProcPerMsg)
                Exit Sub
            End If
            Posizione = "Ricarica Lista File"
            CaricaListaFile(IDDocumento)
            For Each Elemento As ListViewItem In LstFile.Items
                Elemento.Selected = Val(Elemento.SubItems(2).Text) = Val(Campi(1))
                If Elemento.Selected Then Elemento.EnsureVisible()
            Next
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "MenuDuplica_Click", 0, Posizione)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the details panel of the open file (SETDETTAGLIFILEAPERTO: description, order, text
    ''' type, name, path), then its new place in the order (ORDINAFILE) when the order differs from
    ''' the server's, and reloads the list.
    ''' </summary>
    Private Sub CmdConfermaDettagli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdConfermaDettagli.Click
        Dim Posizione As String = ""
        Try
            If IDDocFile = 0 Then Exit Sub
            Posizione = "Lancio Routine 'GetDettagliFileAperto' da WebService"
            Dim Dettagli() As String = ChiamaWebService("GartevexConnecting_4", CreaXml("GETDETTAGLIFILEAPERTO", IDSessionLogin, IDDocFile, Trim(CodEnte), Trim(CodAmbiente)))
            Posizione = "Lancio Routine 'SetDettagliFileAperto' da WebService"
            Dim Risposta As String = ChiamaWebService("GartevexConnecting", CreaXml("SETDETTAGLIFILEAPERTO", IDSessionLogin, IDDocFile, TxtDescrizioneFile.Text, CmbProgrFile.Text, LblTipoTesto.Text, TxtNomeFile.Text, PathTestoWEB, 0, 0, Trim(CodEnte), Trim(CodAmbiente)))
            If Val(Risposta) <> 1 Then
                MsgBox("ATTENZIONE: Salvataggio dei dettagli non riuscito." & vbCr & vbCr & Mid(Risposta, 3), MsgBoxStyle.Exclamation, ProcPerMsg)
                Exit Sub
            End If
            If Dettagli IsNot Nothing AndAlso UBound(Dettagli) >= 1 AndAlso Trim(Dettagli(1)) <> Trim(CmbProgrFile.Text) Then
                Posizione = "Lancio Routine 'OrdinaFile' da WebService"
                Risposta = ChiamaWebService("GartevexConnecting", CreaXml("ORDINAFILE", IDSessionLogin, IDDocFile, IDDocumento, Trim(CmbProgrFile.Text), Trim(CodEnte), Trim(CodAmbiente)))
                If Val(Risposta) <> 1 Then MsgBox("ATTENZIONE: Ordinamento dei file non riuscito." & vbCr & vbCr & Mid(Risposta, 3), MsgBoxStyle.Exclamation, ProcPerMsg)
            End If
            Posizione = "Ricarica Lista File"
            CaricaListaFile(IDDocumento)
            For Each Elemento As ListViewItem In LstFile.Items
                Elemento.Selected = Val(Elemento.SubItems(2).Text) = IDDocFile
            Next
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdConfermaDettagli_Click", 0, Posizione)
        End Try
    End Sub

    ''' <summary>
    ''' The single-recipient twins of btnAggiornaCampiPluri: the server makes one letter
    ''' (GENERALETTEREDESTINATARISINGOLI) or one PDF (GENERAPDFDESTINATARISINGOLI) per recipient of
    ''' the open file; the list is reloaded and the letter panel hidden.
    ''' </summary>
    Private Sub btnGeneraDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGeneraDoc.Click
        GeneraDestinatariSingoli("GENERALETTEREDESTINATARISINGOLI")
    End Sub

    Private Sub btnGeneraPdf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGeneraPdf.Click
        GeneraDestinatariSingoli("GENERAPDFDESTINATARISINGOLI")
    End Sub

    Private Sub GeneraDestinatariSingoli(ByVal pComando As String)
        Dim Posizione As String = ""
        Try
            Dim MioIDDocFile As Long = IDDocFile
            Posizione = "Salvataggio e Chiusura File Aperto"
            SalvaFileDoc()
            If Not ChiudiTuttiFile() Then Exit Sub
            Posizione = "Lancio Routine '" & pComando & "' da WebService"
            Dim Risposta As String = ChiamaWebService("GartevexConnecting", CreaXml(pComando, IDSessionLogin, IDDocumento, MioIDDocFile, Trim(CodEnte), Trim(CodAmbiente)))
            If Val(Risposta) <> 1 Then MsgBox("ATTENZIONE: Generazione per i singoli destinatari non riuscita." & vbCr & vbCr & Mid(Risposta, 3), MsgBoxStyle.Exclamation, ProcPerMsg)
            Posizione = "Ricarica Lista File"
            CaricaListaFile(IDDocumento)
            pnDettaglioLetteraOlimpo.Visible = False
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "GeneraDestinatariSingoli", 0, Posizione)
        End Try
    End Sub

    ''' <summary>
    ''' Opens for reading the draft proposal of the deed (VENERE): DAMMITESTOPROPBOZZA gives
    ''' "1|web path", which is downloaded into the read folder and opened, as FrmElencoTesti opens
    ''' a text.
    ''' </summary>
    Private Sub CmdApriPropBozza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdApriPropBozza.Click
        Dim Posizione As String = ""
        Try
            Posizione = "Lancio Routine 'DammiTestoPropBozza' da WebService"
            Dim Campi() As String = Split(ChiamaWebService("GartevexConnecting", CreaXml("DAMMITESTOPROPBOZZA", IDSessionLogin, IDDocumento, TipoTesto, Trim(CodEnte), Trim(CodAmbiente))) & "||", "|")
            If Val(Campi(0)) <> 1 Then
                MsgBox("ATTENZIONE: Testo della proposta non disponibile." & vbCr & vbCr & Campi(1), MsgBoxStyle.Exclamation, ProcPerMsg)
                Exit Sub
            End If
            Posizione = "Download File '" & Campi(1) & "'"
            Dim Contenuto() As Byte = ChiamaWebService("GartevexConnecting_2", CreaXml("DOWNLOADFILESUAMBIENTELETTURATEMP", IDSessionLogin, Campi(1), Trim(CodEnte), Trim(CodAmbiente)))
            If Contenuto Is Nothing Then
                MsgBox("Attenzione!" & vbCrLf & "File '" & NomeFileDaPercorso(Campi(1), False) & "' non trovato!", MsgBoxStyle.Critical, ProcPerMsg)
                Exit Sub
            End If
            Dim PathTmp As String = PathProceduraTempLettura & "\" & NomeFileDaPercorso(Campi(1), False)
            Posizione = "Salvataggio File '" & PathTmp & "'"
            File.WriteAllBytes(PathTmp, Contenuto)
            Posizione = "Apertura File '" & PathTmp & "'"
            System.Diagnostics.Process.Start(PathTmp)
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdApriPropBozza_Click", 0, Posizione)
        End Try
    End Sub

    ''' <summary>
    ''' Signs files of the document. SIOPEPLUS signs its open XML through RichiamaSiopePlus.
    ''' Otherwise the open file is saved and closed, the files to sign are chosen among those of
    ''' the list (frmSelezioneFileFirma, which gives back their ids), downloaded into the work
    ''' folder and signed through frmFirmaEsterna with the method of InfoFirma.ini; each signed
    ''' file goes back beside its original (its web path with the signed extension) and, for
    ''' VENERE and SATURNPUBBL, is recorded with its signers (FIRMAFILE_SALVAINFODB, after
    ''' FIRMAFILE_CONTROLLAITERDOCUMENTO for VENERE). The list is reloaded.
    ''' </summary>
    Private Sub CmdFirma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFirma.Click
        Dim Posizione As String = ""
        Try
            If UCase(TipoProcedura) = "SIOPEPLUS" Then
                Posizione = "Firma SiopePlus"
                RichiamaSiopePlus(PathFileAperto, False)
                Exit Sub
            End If
            Dim MioIDDocFile As Long = IDDocFile
            Dim MioPathTestoWEB As String = PathTestoWEB
            Posizione = "Salvataggio e Chiusura File Aperto"
            SalvaFileDoc()
            If Not ChiudiTuttiFile() Then Exit Sub

            Posizione = "Selezione File da Firmare"
            Dim Righe As List(Of ListViewItem) = LstFile.Items.Cast(Of ListViewItem)().Where(Function(r) Val(r.SubItems(2).Text) > 0).ToList()
            ' With no list (VENERE, SATURNPUBBL ...) the open file is the one to sign.
            If Righe.Count = 0 And MioIDDocFile > 0 Then Righe.Add(New ListViewItem(New String() {NomeFileDaPercorso(MioPathTestoWEB, False), MioPathTestoWEB, CStr(MioIDDocFile)}))
            If Righe.Count = 0 Then Exit Sub
            Dim Selezione As New frmSelezioneFileFirma
            Selezione.SelezioneFilePathDaFirmare = String.Join("|", Righe.Select(Function(r) r.SubItems(1).Text))
            Selezione.SelezioneFileDescrDaFirmare = String.Join("|", Righe.Select(Function(r) r.Text))
            Selezione.SelezioneFileIDDaFirmare = String.Join("|", Righe.Select(Function(r) r.SubItems(2).Text))
            Selezione.SelezioneFileTipoDaFirmare = String.Join("|", Righe.Select(Function(r) CStr(TipoTesto)))
            Selezione.ShowDialog()
            ' The chosen files come back as their ids (column 3 of the chooser).
            Dim Scelti As List(Of ListViewItem) = Righe.Where(Function(r) Split(Selezione.ResultSelezionePathFileFirmati, "|").Contains(r.SubItems(2).Text)).ToList()
            If Scelti.Count = 0 Then Exit Sub

            Dim PathLocali As New List(Of String)
            For Each Riga As ListViewItem In Scelti
                Posizione = "Download File '" & Riga.SubItems(1).Text & "'"
                Dim Contenuto() As Byte = ChiamaWebService("GartevexConnecting_2", CreaXml("DOWNLOADFILESUAMBIENTELAVOROTEMP", IDSessionLogin, Riga.SubItems(1).Text, Riga.SubItems(2).Text, Trim(CodEnte), Trim(CodAmbiente)))
                If Contenuto Is Nothing Then
                    MsgBox("ATTENZIONE: Errore durante il Download del File" & vbCr & vbCr & Riga.SubItems(1).Text, MsgBoxStyle.Information, ProcPerMsg)
                    Exit Sub
                End If
                PathLocali.Add(PathProceduraTempLavoro & "\" & NomeFileDaPercorso(Riga.SubItems(1).Text, False))
                File.WriteAllBytes(PathLocali.Last(), Contenuto)
            Next

            Posizione = "Firma dei File"
            Dim Firma As New frmFirmaEsterna
            Firma.FilePathDaFirmare = String.Join("|", PathLocali)
            Firma.FileDescrDaFirmare = String.Join("|", Scelti.Select(Function(r) r.Text))
            Firma.FileIDDaFirmare = String.Join("|", Scelti.Select(Function(r) r.SubItems(2).Text))
            Firma.FileTipoDaFirmare = String.Join("|", Scelti.Select(Function(r) CStr(TipoTesto)))
            Firma.ShowDialog()
            If Trim(Firma.ResultPathFileFirmati) = "" Then Exit Sub

            Dim IDFirmati() As String = Split(Firma.ResultIDDocFileFirmati, "|")
            Dim PathFirmati() As String = Split(Firma.ResultPathFileFirmati, "|")
            For i As Integer = 0 To UBound(PathFirmati)
                ' One path per row of the list in its order, empty for a row not signed; in multi-select mode the signed rows only, each with its id.
                If Trim(PathFirmati(i)) = "" Then Continue For
                Dim Originale As ListViewItem = If(IDFirmati.Length = PathFirmati.Length, Scelti.First(Function(r) r.SubItems(2).Text = IDFirmati(i)), Scelti(i))
                Dim IDFirmato As String = Originale.SubItems(2).Text
                Posizione = "Upload File '" & PathFirmati(i) & "'"
                If Not UploadFile(Originale.SubItems(1).Text & EstensioneFile(PathFirmati(i), True), Val(IDFirmato), PathFirmati(i), 0, TipoTesto, True, False, "") Then Exit For
                If UCase(TipoProcedura) = "VENERE" Or UCase(TipoProcedura) = "SATURNPUBBL" Then
                    Dim Risposta As String = "1|"
                    If UCase(TipoProcedura) = "VENERE" Then
                        Posizione = "Lancio Routine 'FirmaFile_ControllaIterDocumento' da WebService"
                        Risposta = ChiamaWebService("GartevexConnecting", CreaXml("FIRMAFILE_CONTROLLAITERDOCUMENTO", IDSessionLogin, IDDocumento, IDFirmato, 0, TipoTesto, Trim(CodEnte), Trim(CodAmbiente)))
                    End If
                    If Val(Risposta) = 1 Then
                        Posizione = "Lancio Routine 'FirmaFile_SalvaInfoDB' da WebService"
                        Risposta = ChiamaWebService("GartevexConnecting", CreaXml("FIRMAFILE_SALVAINFODB", IDSessionLogin, IDDocumento, IDFirmato, TipoTesto, NomeFileDaPercorso(PathFirmati(i), False), Mid(LeggiFirmatariFile(PathFirmati(i)), 2), Trim(CodEnte), Trim(CodAmbiente)))
                    End If
                    If Val(Risposta) <> 1 Then MsgBox("ATTENZIONE: Registrazione della firma di '" & NomeFileDaPercorso(PathFirmati(i), False) & "' non riuscita." & vbCr & vbCr & Mid(Risposta, 3), MsgBoxStyle.Exclamation, ProcPerMsg)
                End If
            Next
            Posizione = "Ricarica Lista File"
            CaricaListaFile(IDDocumento)
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdFirma_Click", 0, Posizione)
        End Try
    End Sub

End Class
