' Shows a list of documents next to the TvwOrgani tree. Any change to a search filter reruns the
' search, and double-clicking a row downloads that document through a web service, saves it to a
' local temporary folder and opens it with the associated application. The caller must fill the
' public fields (procedure type, web link, session, entity, environment and credentials) before
' the user double-clicks, because they build the service URL and the download request. Closing the
' form clears the credentials.
Imports System.IO

Public Class FrmElencoTesti
    Public TipoProcedura As String
    Public LinkProceduraWEB As String
    Public IDSessionLogin As String
    Public CodEnte As String
    Public CodAmbiente As String
    Private TipoRicerca As String
    ''' <summary>
    ''' While True, every filter event handler returns without searching, so controls can be filled
    ''' in code without starting one search per change.
    ''' </summary>
    Private EvitaEventi As Boolean

    ''' <summary>
    ''' Passed to InizializzaWebService on each download and blanked in FormClosing.
    ''' </summary>
    Public UserWs As String = ""
    Public PasswordWs As String = ""

    ''' <summary>
    ''' Load and the tree's DoubleClick are wired here with AddHandler instead of a Handles clause.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf FrmElencoTesti_Load
        AddHandler TvwOrgani.DoubleClick, AddressOf TvwOrgani_DoubleClick
    End Sub

    Private Sub FrmElencoTesti_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try

            ' The list and the search panel take the client area left over by the tree's width and
            ' the panel's height, with a 3-pixel margin.
            LstElencoTesti.Height = Me.ClientSize.Height - 3 - PnlRicerca.Height
            LstElencoTesti.Width = Me.ClientSize.Width - 3 - TvwOrgani.Width
            ' The third column gets the leftover width, less 30 for the scrollbar and borders, and
            ' never less than 300. For example, a 900-wide list with columns of 100 and 150 gives
            ' 620.
            Dim Larghezza As Long = LstElencoTesti.Width - LstElencoTesti.Columns(0).Width - LstElencoTesti.Columns(1).Width - 30
            If Larghezza < 300 Then Larghezza = 300
            LstElencoTesti.Columns(2).Width = Larghezza
            PnlRicerca.Width = Me.ClientSize.Width - 3 - TvwOrgani.Width

            TvwOrgani.Height = Me.ClientSize.Height - 2

            ' Keeps the initial notice panel centred over the list after every resize.
            PnlAvvisoIniziale.Top = LstElencoTesti.Top + (LstElencoTesti.Height - PnlAvvisoIniziale.Height) / 2
            PnlAvvisoIniziale.Left = LstElencoTesti.Left + (LstElencoTesti.Width - PnlAvvisoIniziale.Width) / 2
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "FrmElencoTesti_Resize")
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only if a node whose Name equals pKey exists anywhere in the tree, since Find
    ''' searches all children. A blank key or any exception gives False.
    ''' </summary>
    Private Function Esistenodo(ByVal pKey As String) As Boolean
        Try
            Esistenodo = False
            'cerco il nodo nell'albero
            If Trim(pKey) = "" Then Exit Function

            Dim Nodi() As TreeNode = TvwOrgani.Nodes.Find(pKey, True)
            If Nodi IsNot Nothing AndAlso Nodi.Length > 0 AndAlso Trim(Nodi(0).Name) <> "" Then
                Esistenodo = True
            End If
        Catch ex As Exception
            Esistenodo = False
        End Try
    End Function
    ''' <summary>
    ''' This handler and the other filter handlers below all follow one rule: unless EvitaEventi is
    ''' set, rerun EffettuaRicerca. Text boxes search on LostFocus, not on each keystroke.
    ''' </summary>
    Private Sub CmbAnno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAnno.SelectedIndexChanged
        Try
            If EvitaEventi = True Then Exit Sub
            EffettuaRicerca()
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmbAnno_SelectedIndexChanged")
        End Try
    End Sub
    Private Sub TxtAData_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAData.LostFocus
        Try
            If EvitaEventi = True Then Exit Sub
            EffettuaRicerca()
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "TxtAData_LostFocus")
        End Try
    End Sub
    Private Sub TxtDaData_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDaData.LostFocus
        Try
            If EvitaEventi = True Then Exit Sub
            EffettuaRicerca()
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "TxtDaData_LostFocus")
        End Try
    End Sub
    Private Sub TxtDaNumero_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDaNumero.LostFocus
        Try
            If EvitaEventi = True Then Exit Sub
            EffettuaRicerca()
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "TxtDaNumero_LostFocus")
        End Try
    End Sub
    Private Sub TxtOggetto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOggetto.LostFocus
        Try
            If EvitaEventi = True Then Exit Sub
            EffettuaRicerca()
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "TxtOggetto_LostFocus")
        End Try
    End Sub
    Private Sub CkRicStringa_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkRicStringa.CheckedChanged
        Try
            If EvitaEventi = True Then Exit Sub
            EffettuaRicerca()
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CkRicStringa_CheckedChanged")
        End Try
    End Sub
    Private Sub LstElencoTesti_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstElencoTesti.DoubleClick
        Dim Risultato() As Byte
        Dim Esito As Object
        Dim PathTmp As String, NomeFile As String
        Dim indice As Integer, c As Integer
        Dim StrWhere As String = ""
        Try
            If LstElencoTesti.SelectedItems.Count <= 0 Then Exit Sub
            ' The fourth column holds the server path of the file. Rows with an empty path cannot
            ' be opened.
            If Trim(LstElencoTesti.SelectedItems(0).SubItems(3).Text) = "" Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            PathTmp = Trim(LstElencoTesti.SelectedItems(0).SubItems(3).Text)
            ' The local copy keeps only the file name and goes into a per-procedure "LetturaTmp"
            ' folder under PathSiClient.
            PathTmp = PathSiClient & "\" & TipoProcedura & "LetturaTmp\" & NomeFileDaPercorso(PathTmp)
            ' StrWhere records the current step so that the final error handler and the logs can
            ' report where the failure happened.
            StrWhere = "Inizializzazione WebService " & TipoProcedura
            Esito = InizializzaWebService(TipoProcedura, LinkProceduraWEB & "/WebService.asmx", Nothing, UserWs, PasswordWs)
            ' If the service could not be initialised, the method stops without a message of its
            ' own.
            If Esito Is Nothing Then
                Cursor.Current = Cursors.Default
                Exit Sub
            End If
            NomeFile = Trim(LstElencoTesti.SelectedItems(0).SubItems(3).Text)

            StrWhere = "Download File '" & NomeFileDaPercorso(NomeFile) & "'"

            Dim ContStr As String

            Try
                ' The request is built as XML, encrypted, and sent without its first character
                ' through the late-bound GartevexConnecting_2 call.
                ContStr = CreaXml("DOWNLOADFILESUAMBIENTELETTURATEMP", IDSessionLogin, NomeFile, Trim(CodEnte), Trim(CodAmbiente), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                ContStr = CryptStringa(ContStr)
                ContStr = Mid(ContStr, 2)
                Risultato = Esito.GartevexConnecting_2(ContStr, Nothing)
            Catch ex As Exception
                ' If that call throws, the older direct method is tried, but only while the fixed
                ' cutoff in this DateDiff check is still today or in the future.
                If DateDiff("d", Now.Date, "01/03/2022") >= 0 Then
                    Risultato = Esito.DownloadFileSuAmbienteLetturaTemp(IDSessionLogin, NomeFile, Trim(CodEnte), Trim(CodAmbiente))
                End If
            End Try
            Esito = Nothing
            ' A Nothing result is treated as "file not found": it is logged and shown to the user.
            If Risultato Is Nothing Then
                Cursor.Current = Cursors.Default
                ScriviLogErrori("File '" & NomeFile & "' non trovato", "", StrWhere)
                'Considerato che capita di rado posso fare la msgbox ò con showmessage
                MsgBox("Attenzione!" & vbCrLf & "File '" & NomeFileDaPercorso(NomeFile, False) & "' non trovato!" & vbCrLf & "Routine: DownloadFileSuAmbienteLetturaTemp", MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground, ProcPerMsg)
                Exit Sub
            End If

            ' If the target file already exists, the code tries to delete it. When deletion fails,
            ' usually because the document is still open, it moves on to a numbered name: doc.docx
            ' becomes doc(2).docx, then doc(3).docx, and so on. It gives up once doc(11).docx also
            ' exists and cannot be freed.
            indice = 1
            StrWhere = "Controllo Esistenza File '" & PathTmp & "'"
            Do While File.Exists(PathTmp)
                StrWhere = "Controllo Esistenza File '" & PathTmp & "'"
                If indice > 10 Then
                    Cursor.Current = Cursors.Default
                    ScriviLogErrori("File '" & NomeFileDaPercorso(NomeFile) & "' già aperto", "", StrWhere)
                    MsgBox("Attenzione!" & vbCrLf & "File '" & NomeFileDaPercorso(NomeFile) & "' già aperto!" & vbCrLf & "Chiudere il documento di word e riprovare!", MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground, ProcPerMsg)
                    Exit Sub
                End If
                Try
                    StrWhere = "Eliminazione File '" & PathTmp & "'"
                    File.Delete(PathTmp)
                Catch ex As Exception
                    StrWhere = "Costruzione nuovo nome File Temporaneo"
                    indice = indice + 1
                    ' The first rename inserts the suffix before the last dot, or at the end when
                    ' there is no extension.
                    If indice <= 2 Then
                        c = InStrRev(PathTmp, ".")
                        If c <= 0 Then c = Len(PathTmp) + 1
                        PathTmp = Mid(PathTmp, 1, c - 1) & "(" & indice & ")" & Mid(PathTmp, c)
                    Else
                        ' Only the last occurrence of the previous suffix, the one in the file name,
                        ' is swapped.
                        c = InStrRev(PathTmp, "(" & indice - 1 & ")")
                        PathTmp = Mid(PathTmp, 1, c - 1) & "(" & indice & ")" & Mid(PathTmp, c + Len("(" & indice - 1 & ")"))
                    End If
                End Try
            Loop

            Try
                StrWhere = "Salvataggio File '" & PathTmp & "'"
                ' FileMode.Create overwrites the target, which the loop above has just removed or
                ' moved away from.
                Using FsDb As New FileStream(PathTmp, FileMode.Create, FileAccess.ReadWrite)
                    FsDb.Write(Risultato, 0, Risultato.Length)
                End Using
            Catch EX As Exception
                Cursor.Current = Cursors.Default
                ScriviLogErrori(EX.Message, Err.Number, StrWhere)
                MsgBox("Attenzione!" & vbCrLf & "Impossibile salvare il file '" & PathTmp & "'!", MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground, ProcPerMsg)
                Exit Sub
            End Try
            StrWhere = "Controllo Esistenza File '" & PathTmp & "'"
            ' The saved file is checked again with Dir before it is opened.
            If Dir(PathTmp) <> "" Then

                'Se è andato tutto bene allora lo visualizzo
                Application.DoEvents()
                StrWhere = "Apertura File '" & PathTmp & "'"
                ' Process.Start on a document path opens it with the application associated with
                ' its extension. The list form then closes.
                System.Diagnostics.Process.Start(PathTmp)
                Me.Close()
            Else
                Cursor.Current = Cursors.Default
                ScriviLogErrori("Impossibile trovare il file '" & PathTmp & "'", "", StrWhere)
                MsgBox("Attenzione!" & vbCrLf & "Impossibile trovare il file '" & PathTmp & "'!", MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground, ProcPerMsg)
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            VisualizzaErrori(Me.Name, "LstElencoTesti_DoubleClick", , StrWhere)
        End Try
    End Sub
    Private Sub FrmElencoTesti_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The credentials are blanked so the closed form instance no longer holds them.
        UserWs = ""
        PasswordWs = ""
    End Sub
End Class
