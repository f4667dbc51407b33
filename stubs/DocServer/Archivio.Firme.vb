' Stand-in for the web application's document archive (see Archivio.vb): the base texts that
' FrmTestiBase lists and the record of the signatures that bulk signing sends back, on the same folder:
'   testibase\<name>          a base text; its web path is "testibase\<name>" (campi.txt holds its fields)
'   firme.txt                 one line per recorded signature: date|IDDocumento|IDDocFile|TipoTesto|file|signers
Partial Public Class Archivio

    ''' <summary>GETTESTIBASELIST (rows "name|description|web path") and FIRMAFILE_SALVAINFODB ("1|..." once recorded).</summary>
    Private Function EseguiTestiBaseFirme(ByVal P As List(Of String)) As Object
        If P(0) = "GETTESTIBASELIST" Then
            Dim Cartella As String = Path.Combine(Radice, "testibase")
            If Not Directory.Exists(Cartella) Then Return New String() {}
            Return Directory.GetFiles(Cartella).Select(Function(x) Path.GetFileName(x)).Where(Function(n) n <> "campi.txt").OrderBy(Function(n) n) _
                .Select(Function(n) n & "|" & Path.GetFileNameWithoutExtension(n) & "|testibase\" & n).ToArray()
        End If
        ' FIRMAFILE_SALVAINFODB: session, IDDocumento, IDDocFile, TipoTesto, signed file name, signers.
        Dim f As Dictionary(Of String, String) = DatiFile(Val(P(3)))
        If f Is Nothing Then Return "0|Il file " & P(3) & " non esiste"
        If Trim(P(6)) = "" Then Return "0|Nessun firmatario per '" & P(5) & "'"
        File.AppendAllText(Path.Combine(Radice, "firme.txt"), Now.ToString("dd/MM/yyyy HH:mm:ss") & "|" & f("IDDoc") & "|" & P(3) & "|" & P(4) & "|" & P(5) & "|" & P(6) & vbLf)
        Return "1|Firma registrata"
    End Function

End Class
