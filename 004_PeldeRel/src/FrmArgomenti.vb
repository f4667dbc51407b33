' Lets the user browse a tree of topics and a list of glossary texts, then downloads the chosen
' document through the procedure's web service into a local temporary folder. Double-clicking a
' tree node passes its numeric topic and caption to CaricaTestiGlossario. Double-clicking a list
' entry fetches the file bytes, deletes or sidesteps a locked copy already on disk, and writes the
' new one. The saved path is left in the public PathTemp field and the form closes, so a caller
' reads PathTemp afterwards. The public connection fields are read during the download, so they
' must be filled before the user double-clicks, and the credentials are wiped on close.
Imports System.IO

Public Class FrmArgomenti
    Public TipoProcedura As String
    ''' <summary>
    ''' Base address of the web procedure; "/WebService.asmx" is appended to it when the service is
    ''' initialised.
    ''' </summary>
    Public LinkProceduraWEB As String
    Public IDSessionLogin As String
    Public CodEnte As String
    Public CodAmbiente As String
    Public TipoTesto As Integer
    Public PathTemp As String
    Public IDAtto As Long
    Private IDArgomento As Long
    ''' <summary>
    ''' A value of 1 makes a locked temporary file abort the download instead of saving under a
    ''' numbered name.
    ''' </summary>
    Public TipoOffice As Integer
    Public UserWs As String = ""
    Public PasswordWs As String = ""

    Public Sub New()
        InitializeComponent()
        ' Load is wired here in code rather than with a Handles clause.
        AddHandler Load, AddressOf FrmArgomenti_Load
    End Sub

    ''' <summary>
    ''' Searches the whole tree, including child nodes, for a node with key pKey. It returns True
    ''' only when a match exists and the first match has a non-blank Name. A blank key or any
    ''' exception gives False.
    ''' </summary>
    Private Function Esistenodo(ByVal pKey As String) As Boolean
        Try
            Esistenodo = False
            If Trim(pKey) = "" Then Exit Function
            Dim aNodiArg() As TreeNode = TvwArgomenti.Nodes.Find(pKey, True)
            If aNodiArg IsNot Nothing Then
                If aNodiArg.Length > 0 Then
                    If Trim(aNodiArg(0).Name) <> "" Then
                        Esistenodo = True
                    End If
                End If
            End If
        Catch ex As Exception
            Esistenodo = False
        End Try
    End Function

    Private Sub TvwArgomenti_DoubleClick(sender As Object, e As EventArgs) Handles TvwArgomenti.DoubleClick
        Dim StrSql As String = ""
        Dim IntArgomento As Long = 0
        Dim StrArgomento As String = ""
        Try
            ' DoEvents lets the wait cursor appear before the texts are loaded.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Application.DoEvents()
            ' The root node, or any node whose name lacks "Arg" (compared case-insensitively), is
            ' treated as no topic, so it is passed as 0 with an empty caption.
            If Trim(UCase(TvwArgomenti.SelectedNode.Name)) = "ARGOMENTI" Or InStr(1, TvwArgomenti.SelectedNode.Name, "Arg", CompareMethod.Text) = 0 Then
                IntArgomento = 0
                StrArgomento = ""
            Else
                ' Strips the prefix and parses the remaining digits, so a node named "Arg15"
                ' becomes "ARG15", then "15", then 15. A non-numeric remainder makes Val return 0.
                IntArgomento = Val(Replace(Trim(UCase(TvwArgomenti.SelectedNode.Name)), "ARG", ""))
                StrArgomento = TvwArgomenti.SelectedNode.Text
            End If

            Call CaricaTestiGlossario(IntArgomento, StrArgomento)

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Call VisualizzaErrori(Me.Name, "TvwArgomenti_DoubleClick", 0, "")
        End Try
    End Sub

    Private Sub LstGlossario_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstGlossario.DoubleClick
        Dim StrSql As String = ""
        Dim Result As Object
        Dim DocumentoCrypt() As Byte = Nothing
        Dim Documento As String
        Dim PathDocumento As String
        Dim Indice As Integer
        Dim IndiceCiclo As Integer
        Dim FunzioneTrace As String = ""

        Try
            ' A selected row is needed, and its second column must hold the document path.
            ' Otherwise nothing happens.
            If LstGlossario.SelectedItems.Count <= 0 Then Exit Sub
            If Trim(LstGlossario.SelectedItems(0).SubItems(1).Text) = "" Then Exit Sub
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Documento = Trim(LstGlossario.SelectedItems(0).SubItems(1).Text)
            ' The local target is the client folder, then a subfolder named after TipoProcedura
            ' followed by "LetturaTmp", then the document's bare file name.
            PathDocumento = PathSiClient & "\" & TipoProcedura & "LetturaTmp\" & NomeFileDaPercorso((Documento), False)

            FunzioneTrace = "Inizializzazione WebService " & TipoProcedura
            Result = InizializzaWebService(TipoProcedura, LinkProceduraWEB & "/WebService.asmx", Nothing, UserWs, PasswordWs)
            ' If the service cannot be initialised, the handler quits silently and only restores
            ' the cursor.
            If Result Is Nothing Then
                Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If

            FunzioneTrace = "Download File '" & NomeFileDaPercorso(Documento, False) & "'"
            ' Dichiarazioni Stringa xml
            Dim StrXML As String
            Try
                StrXML = CreaXml("DOWNLOADFILESUAMBIENTELETTURATEMP", IDSessionLogin, Documento, Trim(CodEnte), Trim(CodAmbiente))
                StrXML = CryptStringa(StrXML)
                ' Drops the first character of the encrypted string before it is sent.
                StrXML = Strings.Mid(StrXML, 2)

                DocumentoCrypt = Result.GartevexConnecting_2(StrXML, Nothing)
            Catch ex As Exception
                Dim dRif As Date = Now
                ' The older call with plain parameters is used as a fallback only when the XML
                ' request throws and today is not later than a fixed cutoff day. Otherwise
                ' DocumentoCrypt stays Nothing and the not-found message below is shown.
                If DateDiff("d", dRif.Date, "01/03/2022") >= 0 Then
                    DocumentoCrypt = Result.DownloadFileSuAmbienteLetturaTemp(IDSessionLogin, Documento, Trim(CodEnte), Trim(CodAmbiente)) ' Carica il documento tramite web, i dati no xml in parametro
                End If
            End Try

            Result = Nothing

            If DocumentoCrypt Is Nothing Then
                Cursor.Current = System.Windows.Forms.Cursors.Default
                ScriviLogErrori("File '" & Documento & "' non trovato", , FunzioneTrace)
                MsgBox("Attenzione!" & vbCrLf & "File '" & NomeFileDaPercorso(Documento, False) & "' non trovato!" & vbCrLf & "Routine: DownloadFileSuAmbienteLetturaTemp", MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground, ProcPerMsg)
                Exit Sub
            End If

            ' Elimina eventuale file già presente
            Indice = 1
            FunzioneTrace = "Controllo Esistenza File '" & PathDocumento & "'"
            ' Repeats while a file exists at the current target. Either the old copy is deleted,
            ' or the target is renamed to a path that does not exist yet. After ten failed
            ' attempts the user is told the file is already open.
            Do While File.Exists(PathDocumento)
                FunzioneTrace = "Controllo Esistenza File '" & PathDocumento & "'"
                If Indice > 10 Then
                    Cursor.Current = System.Windows.Forms.Cursors.Default
                    ScriviLogErrori("File '" & NomeFileDaPercorso(Documento, False) & "' già aperto", , FunzioneTrace)
                    MsgBox("Attenzione!" & vbCrLf & "File '" & NomeFileDaPercorso(Documento, False) & "' già aperto!" & vbCrLf & "Chiudere il documento di word e riprovare!", MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground, ProcPerMsg)
                    Exit Sub
                End If
                Try
                    ' Tenta di eliminare il file
                    FunzioneTrace = "Eliminazione File '" & PathDocumento & "'"
                    File.Delete(PathDocumento)
                Catch ex As Exception
                    ' When TipoOffice is not 1, a delete that fails because the file is locked
                    ' leads to a new numbered name instead.
                    If TipoOffice <> 1 Then
                        FunzioneTrace = "Costruzione nuovo nome File Temporaneo"
                        Indice += 1
                        If Indice <= 2 Then
                            ' On the first rename, "(2)" is inserted before the extension, so
                            ' "doc.docx" becomes "doc(2).docx". A name with no dot gets the suffix
                            ' at the end.
                            Dim IntPos As Integer = InStrRev(PathDocumento, ".")
                            If IntPos <= 0 Then IntPos = Len(PathDocumento) + 1
                            PathDocumento = Mid(PathDocumento, 1, IntPos - 1) & "(" & Indice & ")" & Mid(PathDocumento, IntPos)
                        Else
                            ' On later renames, the previous "(n)" suffix is replaced, so
                            ' "doc(2).docx" becomes "doc(3).docx".
                            Dim IntPos As Integer = InStrRev(PathDocumento, "(" & Indice - 1 & ")")
                            PathDocumento = Mid(PathDocumento, 1, IntPos - 1) & "(" & Indice & ")" & Mid(PathDocumento, IntPos + Len("(" & Indice - 1 & ")"))
                        End If
                    Else
                        MsgBox("ATTENZIONE: Impossibile scaricare il file '" & NomeFileDaPercorso(PathDocumento, False) & "'" & vbCr & vbCr & "Questo file risulta già aperto su questo PC" & "; chiudere tutte le istanze di word e riprovare ad aprire il file dalla procedura Web!", vbQuestion + vbCritical + vbMsgBoxSetForeground, ProcPerMsg)
                        Exit Sub
                    End If
                End Try
            Loop
            ' Salva il nuovo file
            Try
                FunzioneTrace = "Salvataggio File '" & PathDocumento & "'"
                ' FileMode.Create truncates any file that appears at the target between the check
                ' and the write.
                Using stream As FileStream = New FileStream(PathDocumento, FileMode.Create, FileAccess.ReadWrite)
                    stream.Write(DocumentoCrypt, 0, DocumentoCrypt.Length)
                End Using
            Catch ex As Exception
                Cursor.Current = System.Windows.Forms.Cursors.Default
                ScriviLogErrori(ex.Message, Err.Number, FunzioneTrace)
                MsgBox("Attenzione!" & vbCrLf & "Impossibile salvare il file '" & PathDocumento & "'!", MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground, ProcPerMsg)
                Exit Sub
            End Try
            FunzioneTrace = "Controllo Esistenza File '" & PathDocumento & "'"
            ' The path is confirmed on disk before it is exposed through PathTemp and the form
            ' closes.
            If File.Exists(PathDocumento) Then
                PathTemp = PathDocumento
                Me.Close()
            Else
                Cursor.Current = System.Windows.Forms.Cursors.Default
                ScriviLogErrori("Impossibile trovare il file '" & PathDocumento & "'", , FunzioneTrace)
                MsgBox("Attenzione!" & vbCrLf & "Impossibile trovare il file '" & PathDocumento & "'!", MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground, ProcPerMsg)
                Exit Sub
            End If

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Call VisualizzaErrori(Me.Name, "LstElencoTesti_DoubleClick", 0, FunzioneTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the web service credentials whenever the form closes, whether or not a document was
    ''' saved.
    ''' </summary>
    Private Sub FrmArgomenti_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        UserWs = ""
        PasswordWs = ""
    End Sub
End Class
