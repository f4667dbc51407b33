Partial Class FrmElencoTesti

    ''' <summary>
    ''' Builds the tree of bodies: "Atti Definitivi" (DEF) and "Proposte e Bozze" (PROP), each with a
    ''' node named after it and the id for each row "id|body" of GETORGANILIST.
    ''' </summary>
    Private Sub FrmElencoTesti_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            EvitaEventi = True
            TipoRicerca = ""
            TvwOrgani.Nodes.Clear()
            LstElencoTesti.Items.Clear()
            Dim Organi() As String = ChiamaGartevexConnecting(TipoProcedura, LinkProceduraWEB, UserWs, PasswordWs, "GartevexConnecting_4", CreaXml("GETORGANILIST", IDSessionLogin, False, Trim(CodEnte), Trim(CodAmbiente)))
            For Each Radice As TreeNode In New TreeNode() {TvwOrgani.Nodes.Add("DEF", "Atti Definitivi"), TvwOrgani.Nodes.Add("PROP", "Proposte e Bozze")}
                If Organi IsNot Nothing Then
                    For Each Organo As String In Organi
                        Dim Campi() As String = Split(Organo & "|", "|")
                        Radice.Nodes.Add(Radice.Name & Val(Campi(0)), Campi(1))
                    Next
                End If
                Radice.Expand()
            Next
            PnlAvvisoIniziale.Visible = True
            EvitaEventi = False
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "FrmElencoTesti_Load")
        End Try
    End Sub

    ''' <summary>
    ''' On a body: fills the years of that kind of act (GETANNILIST) and searches.
    ''' </summary>
    Private Sub TvwOrgani_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If TvwOrgani.SelectedNode Is Nothing OrElse TvwOrgani.SelectedNode.Parent Is Nothing Then Exit Sub
            TipoRicerca = TvwOrgani.SelectedNode.Name
            EvitaEventi = True
            CmbAnno.Items.Clear()
            Dim Anni() As String = ChiamaGartevexConnecting(TipoProcedura, LinkProceduraWEB, UserWs, PasswordWs, "GartevexConnecting_4", CreaXml("GETANNILIST", IDSessionLogin, TvwOrgani.SelectedNode.Parent.Name, Trim(CodEnte), Trim(CodAmbiente)))
            If Anni IsNot Nothing Then CmbAnno.Items.AddRange(Anni)
            If CmbAnno.Items.Count > 0 Then CmbAnno.SelectedIndex = 0
            EvitaEventi = False
            PnlAvvisoIniziale.Visible = False
            EffettuaRicerca()
        Catch ex As Exception
            EvitaEventi = False
            VisualizzaErrori(Me.Name, "TvwOrgani_DoubleClick")
        End Try
    End Sub

    ''' <summary>
    ''' Searches the texts of the chosen body with the year, number, dates and subject given:
    ''' GETATTIDEFINITIVILIST for final acts, GETPROPOSTEBOZZELIST for proposals and drafts (the
    ''' deliberated ones too when CkAttiDefinitivi is ticked). Each row "file name|particulars|
    ''' subject|web path" fills the three columns and the fourth that the double-click downloads.
    ''' </summary>
    Private Sub EffettuaRicerca()
        Try
            If Trim(TipoRicerca) = "" Then Exit Sub
            Dim Definitivi As Boolean = TipoRicerca.StartsWith("DEF")
            Dim IDOrgano As Long = Val(Mid(TipoRicerca, IIf(Definitivi, 4, 5)))
            Dim DaData As String = IIf(IsDate(TxtDaData.Text), TxtDaData.Text, "")
            Dim AData As String = IIf(IsDate(TxtAData.Text), TxtAData.Text, "")
            Dim Xml As String
            If Definitivi Then
                Xml = CreaXml("GETATTIDEFINITIVILIST", IDSessionLogin, "DEF", Val(CmbAnno.Text), Val(TxtDaNumero.Text), 0, DaData, AData, IDOrgano, "", Trim(TxtOggetto.Text), CkRicStringa.Checked,
                              False, 0, 0, "", "", 0, 0, False, False, False, False, False, Trim(CodEnte), Trim(CodAmbiente), "")
            Else
                Xml = CreaXml("GETPROPOSTEBOZZELIST", IDSessionLogin, "PROP", Val(CmbAnno.Text), Val(TxtDaNumero.Text), False, CkAttiDefinitivi.Checked, DaData, AData, IDOrgano, Trim(TxtOggetto.Text),
                              CkRicStringa.Checked, False, 0, 0, "", "", 0, 0, False, False, False, Trim(CodEnte), Trim(CodAmbiente), "")
            End If
            LstElencoTesti.Items.Clear()
            Dim Righe() As String = ChiamaGartevexConnecting(TipoProcedura, LinkProceduraWEB, UserWs, PasswordWs, "GartevexConnecting_4", Xml)
            If Righe Is Nothing Then Exit Sub
            For Each Riga As String In Righe
                Dim Campi() As String = Split(Riga & "|||", "|")
                LstElencoTesti.Items.Add(Campi(0)).SubItems.AddRange(New String() {Campi(1), Campi(2), Campi(3)})
            Next
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "EffettuaRicerca")
        End Try
    End Sub

End Class
