Imports System.IO

Partial Public Class FrmMenuWord

    ''' <summary>
    ''' CmdFirma: saves the open file and sends it to the server when it changed, signs it in
    ''' frmFirmaEsterna with the method of InfoFirma.ini, sends the signed file back beside it (its
    ''' web path with the signed file's extension, as bulk signing does) and reloads the list.
    ''' </summary>
    Private Sub CmdFirma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFirma.Click
        Dim Posizione As String = ""
        Try
            If Trim(PathFileAperto) = "" OrElse Not File.Exists(PathFileAperto) Then Exit Sub
            Posizione = "Salvataggio File Aperto"
            SalvaFileDoc()
            If Not UploadFile(PathTestoWEB, IDDocFile, PathFileAperto, 0, CStr(TipoTesto), False, False, "") Then Exit Sub

            Posizione = "Firma File '" & PathFileAperto & "'"
            Dim Firma As New frmFirmaEsterna
            Firma.FilePathDaFirmare = PathFileAperto
            Firma.FileDescrDaFirmare = TxtDescrizioneFile.Text
            Firma.FileIDDaFirmare = CStr(IDDocFile)
            Firma.FileTipoDaFirmare = CStr(TipoTesto)
            Firma.ShowDialog()
            Dim PathFirmato As String = Firma.ResultPathFileFirmati
            Firma.Dispose()
            If Trim(PathFirmato) = "" OrElse Not File.Exists(PathFirmato) Then Exit Sub

            Posizione = "Upload File Firmato '" & PathFirmato & "'"
            If UploadFile(PathTestoWEB & EstensioneFile(PathFirmato, True), IDDocFile, PathFirmato, 0, CStr(TipoTesto), True, False, "") Then
                Posizione = "Ricarica Lista File"
                CaricaListaFile(IDDocumento)
            End If
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdFirma_Click", 0, Posizione)
        End Try
    End Sub

End Class
