Imports System.IO
Imports System.Xml
Imports RentaTo.ModRentaTo

Public Class FrmUpdateDiretto
    ''' <summary>
    ''' Set by Load and cleared on the first Activated, so the automatic update check and download
    ''' run once even though Activated fires every time the form regains focus.
    ''' </summary>
    Private FormLoad As Boolean
    ''' <summary>
    ''' Work list of folders to empty and then remove. It starts with the staging folder and grows
    ''' as SvuotaCartella appends each subfolder it finds.
    ''' </summary>
    Private ElencoDirDaEliminare() As String

    ''' <summary>
    ''' Runs after Load has filled UpdateDirettoProcedura and UpdateDirettoProcPath. When the check
    ''' lists at least one file, it starts the update straight away, as if the user had pressed
    ''' CmdAvanti.
    ''' </summary>
    Private Sub FrmUpdateDiretto_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            If FormLoad Then
                FormLoad = False

                If ControllaNuoviAggiornamenti(UpdateDirettoProcedura, UpdateDirettoProcPath) Then
                    ' Lets the form paint the freshly filled list before the long-running update
                    ' takes over the UI thread.
                    Application.DoEvents()
                    CmdAvanti_Click(Nothing, Nothing)
                End If


            End If
        Catch ex As Exception
            VisualizzaErrori("", "", 0, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the progress widgets and reads the procedure name and target folder from the launch
    ''' command.
    ''' </summary>
    Private Sub FrmUpdateDiretto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            FormLoad = True
            PrgBar1.Value = PrgBar1.Minimum
            LblStato.Text = ""
            LblDestinazione.Text = ""
            LblSize.Text = ""
            StatusBar1.Items("Stato").Text = ""
            LstAggiornamenti.Items.Clear()

            If Trim(CommandDiLancio) <> "" Then
                Dim Elements() As String
                ' The first character is dropped and the rest is split on "|". For example
                ' "#cmd|Name|Folder" gives "cmd", "Name" and "Folder", so Elements(1) is the
                ' procedure, Elements(2) is its folder and Elements(0) is ignored.
                Elements = Split(Mid(CommandDiLancio, 2), "|", -1, CompareMethod.Text)
                ' With fewer than three parts the two globals keep whatever value they already
                ' had.
                If UBound(Elements) >= 2 Then
                    UpdateDirettoProcedura = Elements(1)
                    UpdateDirettoProcPath = Elements(2)
                End If
            End If

        Catch ex As Exception
            VisualizzaErrori("", "", 0, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Reads ver&lt;procedure&gt;.txt from PercorsoSiClient, one "name|date|size" line per file,
    ''' and lists the files that are missing from the target folder or older than the listed date.
    ''' It returns True only when at least one row was added, and False when the text file does not
    ''' exist.
    ''' </summary>
    Private Function ControllaNuoviAggiornamenti(ByVal pNomeProcedura As String, ByVal pPathProcedura As String) As Boolean
        Dim Fase As String
        Dim MioFileinfo As FileInfo
        On Error GoTo Errore
        ControllaNuoviAggiornamenti = False
        LstAggiornamenti.Items.Clear()

        ' The columns are file name, an empty column, date and formatted size, in the same order
        ' as the SubItems added below.
        LstAggiornamenti.Columns(0).Width = 190
        LstAggiornamenti.Columns(1).Width = 40
        LstAggiornamenti.Columns(2).Width = 95
        LstAggiornamenti.Columns(3).Width = 75
        ' Index of the row just appended. Rows are only ever added at the end, so after each Add
        ' it equals Items.Count - 1.
        Dim IndiceRec As Integer = 0
        Dim MieDimensioni As Double
        Dim PathFileTXT As String = PercorsoSiClient & "\ver" & pNomeProcedura & ".txt"
        If File.Exists(PathFileTXT) Then
            Fase = "AperturaTXT"
            Dim ReadStream As StreamReader = New StreamReader(PercorsoSiClient & "\ver" & pNomeProcedura & ".txt")
            Fase = ""
            Dim Riga As String
            Do While Not ReadStream.EndOfStream
                Riga = ReadStream.ReadLine
                Dim ApprovaRecord As Boolean = False

                If Trim(Riga) <> "" Then
                    Dim Elements() As String = Riga.Split("|")

                    If Elements(0).Trim <> "" Then
                        ' A file absent from the target folder is listed whatever its date.
                        If Not File.Exists(pPathProcedura & "\" & Elements(0)) Then
                            ApprovaRecord = True
                        Else
                            If (Elements(0).Trim <> "" And Elements(1).Trim <> "") Then
                                MioFileinfo = New FileInfo(pPathProcedura & "\" & Elements(0))
                                ' Only whole days are compared. If the listed date is one day
                                ' after the local file's last write date, DateDiff returns 1 and
                                ' the file is listed; the same day gives 0 and it is skipped,
                                ' whatever the time of day.
                                If DateDiff(DateInterval.Day, MioFileinfo.LastWriteTime.Date, CDate(Elements(1))) > 0 Then
                                    ApprovaRecord = True
                                End If
                                MioFileinfo = Nothing
                            End If
                        End If
                    End If
                    If ApprovaRecord Then
                        LstAggiornamenti.Items.Add(Elements(0))
                        LstAggiornamenti.Items(IndiceRec).SubItems.Add("")
                        LstAggiornamenti.Items(IndiceRec).SubItems.Add(Format(CDate(Elements(1)), "dd/MM/yyyy"))

                        ' For example, "1572864" is at least 1048576 but under 1073741824, so it
                        ' is divided by 1024 twice and shown as about 1.50 MB. A value under 1024
                        ' is shown raw with " Bytes".
                        If Elements(2).Trim <> "" And IsNumeric(Elements(2)) Then

                            MieDimensioni = CDbl(Elements(2))
                            If MieDimensioni >= 1073741824 Then
                                LstAggiornamenti.Items(IndiceRec).SubItems.Add(Format(MieDimensioni / 1024 / 1024 / 1024, "##,##0.00") & " GB")
                            ElseIf MieDimensioni >= 1048576 Then
                                LstAggiornamenti.Items(IndiceRec).SubItems.Add(Format(MieDimensioni / 1024 / 1024, "##,##0.00") & " MB")
                            ElseIf MieDimensioni >= 1024 Then
                                LstAggiornamenti.Items(IndiceRec).SubItems.Add(Format(MieDimensioni / 1024, "##,##0.00") & " KB")
                            Else
                                LstAggiornamenti.Items(IndiceRec).SubItems.Add(MieDimensioni & " Bytes")
                            End If
                        Else
                            LstAggiornamenti.Items(IndiceRec).SubItems.Add("")

                        End If
                        ' Every listed row starts checked, so an automatic run from Activated
                        ' downloads all of them.
                        LstAggiornamenti.Items(IndiceRec).Checked = True
                        IndiceRec += 1
                    End If

                End If

            Loop
            ReadStream.Close()
            ReadStream = Nothing
        Else
            GoTo UscitaFunzione
        End If


' Reached when the read loop ends or when opening the text file fails, so the result reflects
' whatever rows were added.
Exitfunction:
        If LstAggiornamenti.Items.Count > 0 Then
            ControllaNuoviAggiornamenti = True
        End If

' A missing list file jumps here and returns the False set at the start.
UscitaFunzione:
        Exit Function

Errore:
        VisualizzaErrori(Me.Name, "ControllaNuoviAggiornamenti", 0, "", 0)
        ' A failure while opening the reader is treated as the end of reading. Any other error is
        ' reported and reading resumes at the next statement.
        If Fase = "AperturaTXT" Then
            Fase = ""
            Resume Exitfunction
        End If
        Resume Next
    End Function

    ''' <summary>
    ''' Empties the staging folder, downloads each checked file into it, copies the downloaded files
    ''' into the target folder, then restarts the updated program. All downloads finish before any
    ''' copy, so the target is not touched while files are still arriving.
    ''' </summary>
    Private Sub CmdAvanti_Click(sender As Object, e As EventArgs) Handles CmdAvanti.Click
        On Error GoTo errore
        Dim Dimensioni As Long
        Dim MieInfoFile As String

        Dim Indice As Integer

        ' One row per checked file: column 0 holds the relative name, 1 the download URL and 2 a
        ' size text.
        Dim ElencoFile(LstAggiornamenti.Items.Count - 1, 2) As String
        ' Maps each position in ElencoFile to its list row, since unchecked rows are skipped and
        ' the two indexes can differ.
        Dim RigaLista(LstAggiornamenti.Items.Count - 1) As Integer

        Dim MioUrl As String

        Cursor = Cursors.WaitCursor
        PnlDettagli.Visible = True
        CmdAvanti.Enabled = False
        ' Resets the work list to a single slot holding the staging folder, discarding folders
        ' left from any earlier run.
        ReDim Preserve ElencoDirDaEliminare(0)
        ElencoDirDaEliminare(0) = PathEXE & "\GartevexUpdateDiretto"


        Indice = 0
        ' The upper bound is re-read on each pass, so subfolders appended by SvuotaCartella are
        ' emptied in turn, level by level, until no new folders appear.
        Do
            If Trim(ElencoDirDaEliminare(Indice)) <> "" Then
                StatusBar1.Items("Stato").Text = "Pulizia di " & ElencoDirDaEliminare(Indice) & " in corso.."
                Application.DoEvents()
                SvuotaCartella(ElencoDirDaEliminare(Indice))
            End If
            Indice += 1
        Loop While Indice <= UBound(ElencoDirDaEliminare)

        ' Walks backwards so that deeper folders, which were appended later, are deleted before
        ' their parents. Directory.Delete without the recursive flag removes only empty folders,
        ' and any failure is ignored for that folder.
        For Indice = ElencoDirDaEliminare.Length - 1 To 0 Step -1
            If ElencoDirDaEliminare(Indice).Trim <> "" Then
                On Error Resume Next
                Directory.Delete(ElencoDirDaEliminare(Indice))
                On Error GoTo errore

            End If
        Next Indice

        For Indice = 0 To ElencoFile.GetUpperBound(0)
            ElencoFile(Indice, 0) = ""
            ElencoFile(Indice, 1) = ""
            ElencoFile(Indice, 2) = ""
        Next Indice

        Dim Rec As Integer = 0
        For Indice = 0 To LstAggiornamenti.Items.Count - 1
            If LstAggiornamenti.Items(Indice).Checked Then
                If Indice > 0 Then LstAggiornamenti.Items(Indice - 1).Selected = False


                LstAggiornamenti.Items(Indice).Selected = True
                RigaLista(Rec) = Indice
                ElencoFile(Rec, 0) = LstAggiornamenti.Items(Indice).Text
                ' Backslashes in the name become slashes. A name such as "sub\a.dll" is fetched
                ' from .../<procedure>/sub/a.dll and saved at the same relative place in the
                ' staging folder.
                ElencoFile(Rec, 1) = My.Settings.IndirizzoUpdate & UpdateDirettoProcedura & "/" & LstAggiornamenti.Items(Indice).Text
                ElencoFile(Rec, 1) = ElencoFile(Rec, 1).Replace("\", "/")

                ElencoFile(Rec, 2) = ""
                Rec += 1
            End If
        Next Indice
        LstAggiornamenti.Items(LstAggiornamenti.Items.Count - 1).Selected = False
        PrgBar1.Minimum = 0
        ' Value only reaches Rec - 1 in the loops below and is then reset to Minimum.
        PrgBar1.Maximum = Rec


        For Indice = 0 To Rec - 1
            PrgBar1.Value = Indice
            If Indice > 0 Then LstAggiornamenti.Items(RigaLista(Indice - 1)).Selected = False

            LstAggiornamenti.Items(RigaLista(Indice)).Selected = True
            LstAggiornamenti.Items(RigaLista(Indice)).EnsureVisible()

            MioUrl = ElencoFile(Indice, 1)
            MieInfoFile = ElencoFile(Indice, 0)
            If Trim(ElencoFile(Indice, 2)) = "" Then
                Dimensioni = 5000000
            Else
                Dimensioni = ElencoFile(Indice, 2)
            End If

            PnlDettagli.Text = "Dettagli Aggiornamento Talvazo: " & MieInfoFile

            LblStato.Text = "Download in Corso.."
            LblDestinazione.Text = "GartevexUpdateDiretto\" & MieInfoFile
            StatusBar1.Items("Stato").Text = "Download in corso.."
            Cursor = Cursors.WaitCursor
            Application.DoEvents()
            ' Creates the parent folder of the file's staging path, which names with subfolders
            ' need.
            If Not Directory.Exists(CartellaSuperiore(PathEXE & "\GartevexUpdateDiretto\" & MieInfoFile)) Then
                CreaDirectory(CartellaSuperiore(PathEXE & "\GartevexUpdateDiretto\" & MieInfoFile))
            End If

            ScaricaHTTP(MioUrl, PathEXE & "\GartevexUpdateDiretto\" & MieInfoFile)

            Cursor = Cursors.Default
        Next Indice
        LstAggiornamenti.Items(LstAggiornamenti.Items.Count - 1).Selected = False

        PrgBar1.Value = PrgBar1.Minimum
        For Indice = 0 To Rec - 1
            PrgBar1.Value = Indice
            If Indice > 0 Then LstAggiornamenti.Items(RigaLista(Indice - 1)).Selected = False

            LstAggiornamenti.Items(RigaLista(Indice)).Selected = True
            LstAggiornamenti.Items(RigaLista(Indice)).EnsureVisible()

            MieInfoFile = ElencoFile(Indice, 0)
            PnlDettagli.Text = "Dettagli Aggiornamento Talvazo: " & MieInfoFile


            StatusBar1.Items("Stato").Text = "Copia in corso.."
            Application.DoEvents()

            ' Only entries whose file exists in the staging folder after the download phase are
            ' copied.
            If File.Exists(PathEXE & "\GartevexUpdateDiretto\" & MieInfoFile) Then

                LblStato.Text = "Copia in Corso.."
                LblDestinazione.Text = UpdateDirettoProcPath & "\" & MieInfoFile
                Cursor = Cursors.WaitCursor
                Application.DoEvents()

                If Not Directory.Exists(CartellaSuperiore(UpdateDirettoProcPath & "\" & MieInfoFile)) Then
                    CreaDirectory(CartellaSuperiore(UpdateDirettoProcPath & "\" & MieInfoFile))
                End If

                ' The downloaded config XML is first merged with the settings of the installed
                ' config. It is then written into the target both under its own name and as
                ' PeldeRel.exe.config, taking the place of the file that ImpostaNuovoConfig
                ' renamed to a backup.
                If Trim(UCase(MieInfoFile)) = "PELDEREL_EXE_CONFIG.XML" Then
                    ImpostaNuovoConfig(MieInfoFile)
                    File.Copy(PathEXE & "\GartevexUpdateDiretto\" & MieInfoFile, UpdateDirettoProcPath & "\" & MieInfoFile, True)
                    MieInfoFile = "PeldeRel.exe.config"
                    File.Copy(PathEXE & "\GartevexUpdateDiretto\" & "PELDEREL_EXE_CONFIG.XML", UpdateDirettoProcPath & "\" & MieInfoFile, True)
                Else
                    File.Copy(PathEXE & "\GartevexUpdateDiretto\" & MieInfoFile, UpdateDirettoProcPath & "\" & MieInfoFile, True)
                End If

                Cursor = Cursors.Default
            End If


        Next Indice

        StatusBar1.Items("Stato").Text = ""
        LblStato.Text = ""
        LblDestinazione.Text = ""

        Me.Text = "Talvazo Aggiornamenti"
        Cursor = Cursors.Default
        StatusBar1.Items("Stato").Text = "Riapertura in corso..."
        ' The program is restarted only if <procedure>.exe exists in the target folder; the form
        ' closes either way.
        If File.Exists(UpdateDirettoProcPath & "\" & UpdateDirettoProcedura & ".exe") Then
            System.Diagnostics.Process.Start(Path.Combine(UpdateDirettoProcPath, UpdateDirettoProcedura & ".exe"))
        End If
        StatusBar1.Items("Stato").Text = "Chiusura in corso..."
        Me.Close()
        Exit Sub


errore:
        ' Every error is reported and execution continues at the next statement, so one failed
        ' download or copy does not stop the rest of the update.
        VisualizzaErrori("", "", 0, "", 0)
        Resume Next
    End Sub

    ''' <summary>
    ''' Deletes the files directly inside PathDir and appends its immediate subfolders to
    ''' ElencoDirDaEliminare instead of recursing. The loop in CmdAvanti_Click then processes those
    ''' subfolders.
    ''' </summary>
    Sub SvuotaCartella(ByVal PathDir As String)
        Dim Fase As String
        On Error GoTo Errore
        If Trim(PathDir) <> "" Then
            If Directory.Exists(PathDir) Then
                Dim IndiceFile As Integer
                Dim IndiceDir As Integer
                Dim ElencoFileCartella() As String


                ElencoFileCartella = Directory.GetFiles(PathDir, "*", SearchOption.TopDirectoryOnly)
                For IndiceFile = 0 To ElencoFileCartella.Length - 1
                    If ElencoFileCartella(IndiceFile).Trim <> "" Then
                        Fase = "Elimina File"
                        File.Delete(ElencoFileCartella(IndiceFile))
                        Fase = ""
                    End If
                Next IndiceFile

                ElencoFileCartella = Directory.GetDirectories(PathDir, "*", SearchOption.TopDirectoryOnly)
                For IndiceDir = 0 To ElencoFileCartella.Length - 1
                    If ElencoFileCartella(IndiceDir).Trim <> "" Then
                        ' Raising the upper bound to the old Length adds exactly one slot, which
                        ' the next line fills.
                        ReDim Preserve ElencoDirDaEliminare(ElencoDirDaEliminare.Length)
                        ElencoDirDaEliminare(ElencoDirDaEliminare.Length - 1) = ElencoFileCartella(IndiceDir)
                    End If
                Next IndiceDir
            End If
        End If
        Exit Sub

Errore:
        ' A file that cannot be deleted is skipped silently; other errors are reported before
        ' resuming.
        If Fase = "Elimina File" Then
            Resume Next
        End If

        VisualizzaErrori(Me.Name, "SvuotaCartella", 0, "", 0)
        Resume Next
    End Sub

    ''' <summary>
    ''' Downloads one URL to a local path. Any existing file at that path is deleted first, so a
    ''' previous copy is gone before the download starts.
    ''' </summary>
    Sub ScaricaHTTP(ByVal MioURL As String, ByVal MiaDestinazione As String)
        Dim Fase As String
        Dim MYClient As New System.Net.WebClient()
        On Error GoTo Errore
        Cursor = Cursors.WaitCursor
        Application.DoEvents()

        If File.Exists(MiaDestinazione) Then
            File.Delete(MiaDestinazione)
        End If
        Fase = "Download"
        MYClient.DownloadFile(MioURL, MiaDestinazione)
        MYClient = Nothing
        Fase = ""

uscitaFunzione:
        Cursor = Cursors.Default
        Exit Sub
Errore:
        ' If this specific error number occurs during the download, the call ends quietly with the
        ' cursor reset. Any other error is reported and execution resumes.
        If Fase = "Download" And Err.Number = 35761 Then
            Resume uscitaFunzione
        End If
        VisualizzaErrori(Me.Name, "ScaricaHTTP", 0, "", 0)
        Resume Next
    End Sub

    Private Sub CmdUscita_Click(sender As Object, e As EventArgs) Handles CmdUscita.Click
        Try
            Me.Close()
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdUscita_Click", 0, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Carries the installed program's appSettings into the downloaded config. The current
    ''' PeldeRel.exe.config is renamed to a timestamped backup and each of its keys is copied into
    ''' the new file's appSettings. The result overwrites the downloaded file in the staging folder,
    ''' so the caller copies the merged version.
    ''' </summary>
    Private Sub ImpostaNuovoConfig(ByVal pNomeFile As String)
        On Error GoTo Errore
        StatusBar1.Items("Stato").Text = "Controllo App.Config.."
        Application.DoEvents()
        If File.Exists(UpdateDirettoProcPath & "\PeldeRel.exe.config") Then
            Dim MyOldConfig As XmlDocument
            Dim NodoLetto As XmlNode
            Dim NodoLettoFiglio As XmlNode
            Dim MyNewConfig As XmlDocument
            Dim NodoScritto As XmlNode
            Dim NodoScrittoFiglio As XmlNode
            Dim NodoScrittoFiglio2 As XmlNode
            Dim MyAttribute As XmlAttribute
            Dim Valore As String
            Dim SiTrovato As Boolean
            Dim NodoCreato As XmlNode
            ' The yyyyMMddHHmmss stamp gives each backup a distinct name unless two runs fall
            ' within the same second.
            Dim NuovoNomeFile As String = "PeldeRel" & Format(DateTime.Now, "yyyyMMddHHmmss") & ".exe.config"
            File.Move(UpdateDirettoProcPath & "\PeldeRel.exe.config", UpdateDirettoProcPath & "\" & NuovoNomeFile)

            MyOldConfig = New XmlDocument()
            MyNewConfig = New XmlDocument()
            MyOldConfig.XmlResolver = Nothing
            MyNewConfig.XmlResolver = Nothing
            MyOldConfig.Load(UpdateDirettoProcPath & "\" & NuovoNomeFile)
            MyNewConfig.Load(PathEXE & "\GartevexUpdateDiretto\" & pNomeFile)
            ' Stays Nothing when the old file has no configuration/appSettings; the new file is
            ' then saved without any merged keys.
            Dim Nodo_App_Settings As XmlNode = Nothing
            For Each NodoLetto In MyOldConfig.ChildNodes
                ' Only the first configuration element and its first appSettings child are used,
                ' in both documents.
                If UCase(NodoLetto.Name) = "CONFIGURATION" Then
                    For Each NodoLettoFiglio In NodoLetto.ChildNodes
                        If UCase(NodoLettoFiglio.Name) = "APPSETTINGS" Then
                            Nodo_App_Settings = NodoLettoFiglio
                            Exit For
                        End If
                    Next
                    Exit For
                End If
            Next


            'Carica Nodi NuovoXML
            For Each NodoScritto In MyNewConfig.ChildNodes
                If UCase(NodoScritto.Name) = "CONFIGURATION" Then
                    For Each NodoScrittoFiglio In NodoScritto.ChildNodes
                        If UCase(NodoScrittoFiglio.Name) = "APPSETTINGS" Then
                            Dim i As Integer

                            Valore = ""
                            If Nodo_App_Settings IsNot Nothing Then
                                For i = 0 To Nodo_App_Settings.ChildNodes.Count - 1
                                    StatusBar1.Items("Stato").Text = "Impostazione Valore '" & Nodo_App_Settings.ChildNodes(i).Attributes("key").InnerText & "'"
                                    Application.DoEvents()
                                    Valore = ""
                                    Valore = Nodo_App_Settings.ChildNodes(i).Attributes("value").InnerText
                                    ' An empty NUMPORTADEFAULT is given the value 8888 before it
                                    ' is copied.
                                    Select Case UCase(Trim(Nodo_App_Settings.ChildNodes(i).Attributes("key").InnerText))
                                        Case "NUMPORTADEFAULT"
                                            If Trim(Valore) = "" Then
                                                Valore = "8888"
                                            End If
                                    End Select
                                    SiTrovato = False
                                    For Each NodoScrittoFiglio2 In NodoScrittoFiglio.ChildNodes
                                        ' Keys match case-insensitively and ignoring surrounding
                                        ' spaces. Non-element children of the new appSettings,
                                        ' such as comments, are skipped.
                                        If NodoScrittoFiglio2.NodeType = XmlNodeType.Element AndAlso UCase(Trim(Nodo_App_Settings.ChildNodes(i).Attributes("key").InnerText)) = UCase(Trim(NodoScrittoFiglio2.Attributes("key").InnerText)) Then
                                            SiTrovato = True
                                            ' An existing key keeps its place in the new file but
                                            ' takes the installed value, so local settings
                                            ' override the shipped defaults.
                                            NodoScrittoFiglio2.Attributes("value").InnerText = Valore
                                            Exit For
                                        End If
                                    Next

                                    ' Keys found only in the installed config are appended as new
                                    ' add elements at the end of appSettings.
                                    If Not SiTrovato Then
                                        NodoCreato = MyNewConfig.CreateNode(XmlNodeType.Element, "add", "")
                                        MyAttribute = MyNewConfig.CreateNode(XmlNodeType.Attribute, "key", "")
                                        MyAttribute.Value = Nodo_App_Settings.ChildNodes(i).Attributes("key").InnerText
                                        NodoCreato.Attributes.Append(MyAttribute)
                                        MyAttribute = Nothing
                                        MyAttribute = MyNewConfig.CreateNode(XmlNodeType.Attribute, "value", "")
                                        MyAttribute.Value = Valore
                                        NodoCreato.Attributes.Append(MyAttribute)
                                        MyAttribute = Nothing
                                        NodoScrittoFiglio.AppendChild(NodoCreato)
                                        NodoCreato = Nothing
                                    End If
                                Next i
                            End If
                            Exit For
                        End If
                    Next
                    Exit For
                End If
            Next

            StatusBar1.Items("Stato").Text = "Salvataggio Nuovo config"
            Application.DoEvents()
            ' Overwrites the downloaded file itself, which the caller then copies to the target.
            MyNewConfig.Save(PathEXE & "\GartevexUpdateDiretto\" & pNomeFile)
        End If

        Exit Sub
Errore:
        VisualizzaErrori("", "", 0, "", 0)
        Resume Next
    End Sub
End Class
