Imports System.IO

Partial Public Class FrmStampaVenere

    ''' <summary>
    ''' Saves the print preferences, has the server make the print PDFs of the deed for the kind
    ''' (original or copy) and the format chosen (CREAPDFSTAMPA: A4, COPERTINA A3 or A3, first and
    ''' last inner page in A3, single inner page left or right; answer "1|web path of the A4 PDF|
    ''' web path of the A3 PDF", the A3 one only when made), downloads them into the read folder
    ''' and shows the panel that opens them.
    ''' </summary>
    Private Sub CmdConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdConferma.Click
        Dim Posizione As String = ""
        Try
            Posizione = "Salvataggio Preferenze di Stampa"
            SalvaPreferenzeStampa()
            Dim Formato As String = "A4"
            If OptCopertinaA3.Checked Then
                Formato = "COPERTINA A3"
            ElseIf OptA3.Checked Then
                Formato = "A3"
            End If
            Posizione = "Lancio Routine 'CreaPdfStampa' da WebService"
            Dim Campi() As String = Split(ChiamaGartevexConnecting(TipoProcedura, LinkWS, UserWs, PasswordWs, "GartevexConnecting", CreaXml("CREAPDFSTAMPA", IDSessionLogin, IDDocumento, IDDocFile, Trim(CodEnte), Trim(CodAmbiente), TipoTesto, TipoStampa, Formato,
                                                CkPrimoInternoA3.Checked, CkUltimoInternoA3.Checked, IIf(Trim(UCase(CmbUnicoInterno.SelectedItem)) = "SINISTRA", "SX", "DX"))) & "|||", "|")
            If Val(Campi(0)) <> 1 Then
                MsgBox("ATTENZIONE: Creazione del PDF per la stampa non riuscita." & vbCr & vbCr & Campi(1), MsgBoxStyle.Exclamation, ProcPerMsg)
                Exit Sub
            End If
            Posizione = "Download PDF per la Stampa"
            PathA4 = ScaricaPdf(Campi(1))
            PathA3 = ScaricaPdf(Campi(2))
            CmdApriA4.Visible = PathA4 <> ""
            CmdApriA3.Visible = PathA3 <> ""
            PnlScelta.Enabled = False
            PnlApriPDF.Visible = True
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdConferma_Click", 0, Posizione)
        End Try
    End Sub

    ''' <summary>Downloads a PDF for reading into the read folder; its local path, empty when none is named.</summary>
    Private Function ScaricaPdf(ByVal pPathWeb As String) As String
        If Trim(pPathWeb) = "" Then Return ""
        Dim Contenuto() As Byte = ChiamaGartevexConnecting(TipoProcedura, LinkWS, UserWs, PasswordWs, "GartevexConnecting_2", CreaXml("DOWNLOADFILESUAMBIENTELETTURATEMP", IDSessionLogin, pPathWeb, Trim(CodEnte), Trim(CodAmbiente)))
        If Contenuto Is Nothing Then Throw New FileNotFoundException("File '" & pPathWeb & "' non trovato")
        Dim PathLocale As String = PathProceduraTempLettura & "\" & NomeFileDaPercorso(pPathWeb, False)
        File.WriteAllBytes(PathLocale, Contenuto)
        Return PathLocale
    End Function

End Class
