Imports System.IO

Partial Public Class FrmTestiBase

    ''' <summary>
    ''' Fills LstTestiBase from GETTESTIBASELIST: each row "name|description|web path" gives an item
    ''' named after the text, with the path in the third column that the double-click opens. For
    ''' GESTIONETESTOBASESINGOLO only the text of pPathTestoWEB is listed.
    ''' </summary>
    Private Sub CaricaListaTesti(ByVal pPathTestoWEB As String)
        Try
            LstTestiBase.Items.Clear()
            Dim Righe() As String = ChiamaGartevexConnecting(TipoProcedura, LinkProceduraWEB, UserWs, PasswordWs, "GartevexConnecting_4", CreaXml("GETTESTIBASELIST", IDSessionLogin, Trim(CodEnte), Trim(CodAmbiente)))
            If Righe Is Nothing Then Exit Sub
            For Each Riga As String In Righe
                Dim Campi() As String = Split(Riga & "||", "|")
                If UCase(TipoFunzione) = "GESTIONETESTOBASESINGOLO" And Trim(UCase(Campi(2))) <> Trim(UCase(pPathTestoWEB)) Then Continue For
                LstTestiBase.Items.Add(Campi(0), Campi(0), "").SubItems.AddRange(New String() {Campi(1), Campi(2)})
            Next
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CaricaListaTesti", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Fills LstCampi with every field of the text (GETCAMPITESTOBASELIST): rows "name|description".
    ''' </summary>
    Private Sub CaricaListaCampi(ByVal pNomeTesto As String)
        Try
            LstCampi.Items.Clear()
            Dim Righe() As String = ChiamaGartevexConnecting(TipoProcedura, LinkProceduraWEB, UserWs, PasswordWs, "GartevexConnecting_4", CreaXml("GETCAMPITESTOBASELIST", IDSessionLogin, pNomeTesto, TipoTesto, 0, True, Trim(CodEnte), Trim(CodAmbiente)))
            If Righe Is Nothing Then Exit Sub
            For Each Riga As String In Righe
                Dim Campi() As String = Split(Riga & "|", "|")
                LstCampi.Items.Add(Campi(0)).SubItems.Add(Campi(1))
            Next
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CaricaListaCampi", 0, pNomeTesto)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the edited text back to its web path (UPLOADFILESUAMBIENTEPROTETTO with size and SHA);
    ''' True when the answer starts with 1.
    ''' </summary>
    Private Function UploadFile(ByVal pPathFileWeb As String, ByVal pPathFileLocale As String) As Boolean
        Try
            Dim Contenuto() As Byte = File.ReadAllBytes(pPathFileLocale)
            Dim Risposta As String = ChiamaGartevexConnecting(TipoProcedura, LinkProceduraWEB, UserWs, PasswordWs, "GartevexConnecting",
                CreaXml("UPLOADFILESUAMBIENTEPROTETTO", IDSessionLogin, pPathFileWeb, 0, Contenuto.Length, CalcolaSHA1(pPathFileLocale), Trim(CodEnte), Trim(CodAmbiente), 0, TipoTesto), Contenuto)
            If Val(Risposta) = 1 Then Return True
            MsgBox("ATTENZIONE: Errore durante l'invio del File '" & NomeFileDaPercorso(pPathFileLocale, False) & "'" & vbCr & vbCr & Mid(Risposta, 3), MsgBoxStyle.Exclamation, ProcPerMsg)
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "UploadFile", 0, pPathFileLocale)
        End Try
        Return False
    End Function

End Class
