Partial Class FrmArgomenti

    ''' <summary>
    ''' Builds the tree of topics, the root "ARGOMENTI" and a node "Arg" and id for each row
    ''' "id|topic" of GETARGOMENTILIST, and lists the texts of every topic.
    ''' </summary>
    Private Sub FrmArgomenti_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            PathTemp = ""
            TvwArgomenti.Nodes.Clear()
            Dim Radice As TreeNode = TvwArgomenti.Nodes.Add("ARGOMENTI", "ARGOMENTI")
            Dim Righe() As String = ChiamaGartevexConnecting(TipoProcedura, LinkProceduraWEB, UserWs, PasswordWs, "GartevexConnecting_4", CreaXml("GETARGOMENTILIST", IDSessionLogin, False, Trim(CodEnte), Trim(CodAmbiente)))
            If Righe IsNot Nothing Then
                For Each Riga As String In Righe
                    Dim Campi() As String = Split(Riga & "|", "|")
                    Radice.Nodes.Add("Arg" & Val(Campi(0)), Campi(1))
                Next
            End If
            Radice.Expand()
            CaricaTestiGlossario(0, "")
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "FrmArgomenti_Load", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Lists the glossary texts of a topic (every topic with 0) for the text type: GETARGOMENTOTESTI
    ''' answers one string of rows "text|web path" separated by "§"; the path goes to the second
    ''' column, which the double-click downloads.
    ''' </summary>
    Private Sub CaricaTestiGlossario(ByVal pIDArgomento As Long, ByVal pArgomento As String)
        Try
            IDArgomento = pIDArgomento
            LblTitolo.Text = "Testi: " & pArgomento
            LstGlossario.Items.Clear()
            Dim Risposta As String = ChiamaGartevexConnecting(TipoProcedura, LinkProceduraWEB, UserWs, PasswordWs, "GartevexConnecting", CreaXml("GETARGOMENTOTESTI", IDSessionLogin, pIDArgomento, pArgomento, True, TipoTesto, Trim(CodEnte), Trim(CodAmbiente)))
            For Each Riga As String In Split(Risposta, "§")
                If Trim(Riga) = "" Then Continue For
                Dim Campi() As String = Split(Riga & "|", "|")
                LstGlossario.Items.Add(Campi(0)).SubItems.Add(Campi(1))
            Next
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CaricaTestiGlossario", 0, pArgomento)
        End Try
    End Sub

End Class
