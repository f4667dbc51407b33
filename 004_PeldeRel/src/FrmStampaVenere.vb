' Dialog that lets the user pick a page layout (A4, full A3 or A3 cover, with inner-page options)
' for a copy or original print, and remembers the choice in InfoStampa.ini under PathSiClient. The
' caller fills the public fields before showing the form. Load builds a temp folder for the
' procedure, sets the copy/original label and applies saved preferences, and the control changes
' it makes fire the CheckedChanged handlers that enable or clear the dependent options.
' SalvaPreferenzeStampa writes the same keys in the order the reader expects. On closing, the
' temporary PDFs in PathA3 and PathA4 are deleted and every field is reset.
Imports System.IO

Public Class FrmStampaVenere

    'Input
    Public TipoStampa As Integer        ' 1=Copia, 2=Originale
    ''' <summary>
    ''' Used to name the temp folder, for example "GEDAtti" gives PathSiClient\GEDAttiLetturaTmp.
    ''' </summary>
    Public TipoProcedura As String ' (GEDAtti o GEDDelibere)
    Public TipoTesto As Integer

    'Dati di Connessione a SiAtWeb
    Public LinkWS As String
    Public IDSessionLogin As String

    'Dati del Documento su cui si lavora
    Public IDDocumento As Long        ' = IDMeta
    Public IDDocFile As Long

    'Parametri di Ambiente
    Public CodEnte As String
    Public CodAmbiente As String

    'Cartella Locale Temp
    Private PathProceduraTempLettura As String


    ''' <summary>
    ''' Full paths of the temporary PDFs that the open buttons launch and that FormClosing deletes;
    ''' an empty string means no file.
    ''' </summary>
    Private PathA3 As String
    Private PathA4 As String

    Public UserWs As String = ""
    Public PasswordWs As String = ""

#Region "Private Function e Sub"

    ''' <summary>
    ''' Full A3 disables and clears the first-inner option but leaves the last-inner checkbox and
    ''' the single-inner combo usable, keeping any last-inner tick already set.
    ''' </summary>
    Private Sub OptA3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptA3.CheckedChanged
        Try
            If OptA3.Checked = True Then
                CkPrimoInternoA3.Enabled = False
                CkPrimoInternoA3.Checked = False
                CkUltimoInternoA3.Enabled = True
                CmbUnicoInterno.Enabled = True
            End If
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "OptA3_CheckedChanged", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' A4 disables all three A3 controls and clears both checkboxes, so no A3 setting survives into
    ''' a later save.
    ''' </summary>
    Private Sub OptA4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptA4.CheckedChanged
        Try
            If OptA4.Checked = True Then
                CkPrimoInternoA3.Enabled = False
                CkPrimoInternoA3.Checked = False
                CkUltimoInternoA3.Enabled = False
                CkUltimoInternoA3.Checked = False
                CmbUnicoInterno.Enabled = False
            End If
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "OptA4_CheckedChanged", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' With the A3 cover the first-inner option becomes available, while last-inner stays disabled
    ''' until first-inner is ticked.
    ''' </summary>
    Private Sub OptCopertinaA3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptCopertinaA3.CheckedChanged
        Try
            If OptCopertinaA3.Checked = True Then
                CkPrimoInternoA3.Enabled = True
                CkUltimoInternoA3.Enabled = False
                CkUltimoInternoA3.Checked = False
                CmbUnicoInterno.Enabled = True
            End If
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "OptCopertinaA3_CheckedChanged", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Any toggle of first-inner clears last-inner, so last-inner can only be ticked after
    ''' first-inner.
    ''' </summary>
    Private Sub CkPrimoInternoA3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CkPrimoInternoA3.CheckedChanged
        Try

            If CkPrimoInternoA3.Checked = True Then
                CkUltimoInternoA3.Enabled = True
                CkUltimoInternoA3.Checked = False
            Else
                CkUltimoInternoA3.Enabled = False
                CkUltimoInternoA3.Checked = False
            End If

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CkPrimoInternoA3_CheckedChanged", 0, "")
        End Try
    End Sub

    Private Sub LeggiPreferenzeStampa()

        Try
            ' Defaults are set first, so a missing file or a missing key leaves A4, both boxes
            ' unticked and combo index 0; setting OptA4 also runs its handler, which disables the
            ' A3 controls.
            Me.OptA4.Checked = True
            Me.CkPrimoInternoA3.Checked = False
            Me.CkUltimoInternoA3.Checked = False
            Me.CmbUnicoInterno.SelectedIndex = 0


            ' Lines are applied in file order, and that order matters: the layout handlers and the
            ' first-inner handler clear the checkboxes. "Primo Interno A3: 1" read before "Tipo
            ' Stampa: A3" would be wiped, so the file must list layout, then first-inner, then
            ' last-inner, as the save routine does.
            If System.IO.File.Exists(PathSiClient + "\InfoStampa.ini") Then

                Dim InStr As New System.IO.StreamReader(PathSiClient + "\InfoStampa.ini")

                Dim riga As String = ""

                While InStr.EndOfStream <> True

                    riga = InStr.ReadLine

                    ' Each key is matched on a fixed-length prefix, case-insensitively, and the
                    ' value is everything after it. For example "Tipo Stampa: Copertina A3" yields
                    ' "COPERTINA A3". Unknown values and the bracketed marker lines change
                    ' nothing.
                    If Trim(UCase(Mid(riga, 1, 12))) = "TIPO STAMPA:" Then

                        Select Case Trim(UCase(Mid(riga, 13)))

                            Case "A4"

                                Me.OptA4.Checked = True

                            Case "COPERTINA A3"

                                Me.OptCopertinaA3.Checked = True

                            Case "A3"

                                Me.OptA3.Checked = True

                        End Select

                    ElseIf Trim(UCase(Mid(riga, 1, 17))) = "PRIMO INTERNO A3:" Then

                        ' Val returns 0 for non-numeric text, so only a value of exactly 1 ticks
                        ' the box.
                        If Val(Trim(Mid(riga, 18))) = 1 Then
                            Me.CkPrimoInternoA3.Checked = True
                        End If

                    ElseIf Trim(UCase(Mid(riga, 1, 18))) = "ULTIMO INTERNO A3:" Then

                        If Val(Trim(Mid(riga, 19))) = 1 Then
                            Me.CkUltimoInternoA3.Checked = True
                        End If

                    ElseIf Trim(UCase(Mid(riga, 1, 14))) = "UNICO INTERNO:" Then

                        ' Only "SX" selects index 1. Saving instead tests the item text
                        ' "SINISTRA", so the left option must stay at index 1 for the value to
                        ' round-trip.
                        If Trim(UCase(Mid(riga, 15))) = "SX" Then
                            Me.CmbUnicoInterno.SelectedIndex = 1
                        End If

                    End If

                End While

                InStr.Close()

            End If

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "LeggiPreferenzeStampa", 0, "")
        End Try
    End Sub

    Private Sub SalvaPreferenzeStampa()

        Try
            ' A4 is the fallback when neither A3 option is checked.
            Dim TipoStampaVenere As String = "A4"

            If OptCopertinaA3.Checked = True Then

                TipoStampaVenere = "COPERTINA A3"

            ElseIf OptA3.Checked = True Then

                TipoStampaVenere = "A3"

            End If

            Dim PrimoInternoA3 As Integer = 0

            If Me.CkPrimoInternoA3.Checked = True Then
                PrimoInternoA3 = 1
            End If

            Dim UltimoInternoA3 As Integer = 0

            If Me.CkUltimoInternoA3.Checked = True Then
                UltimoInternoA3 = 1
            End If

            Dim UnicoInterno As String = "DX"

            If Trim(UCase(CmbUnicoInterno.SelectedItem)) = "SINISTRA" Then
                UnicoInterno = "SX"
            End If

            Dim PathResidenzaInfoStampa As StreamWriter
            ' False overwrites any previous file. ASCII is enough because every written value is a
            ' fixed ASCII token.
            PathResidenzaInfoStampa = New StreamWriter(PathSiClient + "\InfoStampa.ini", False, System.Text.Encoding.ASCII)
            PathResidenzaInfoStampa.WriteLine("[Inizio File Info Stampa]")
            PathResidenzaInfoStampa.WriteLine("Tipo Stampa: " + TipoStampaVenere)
            ' The space after each colon does not matter, because the reader trims the value.
            PathResidenzaInfoStampa.WriteLine("Primo Interno A3: " & PrimoInternoA3)
            PathResidenzaInfoStampa.WriteLine("Ultimo Interno A3: " & UltimoInternoA3)
            PathResidenzaInfoStampa.WriteLine("Unico Interno: " + UnicoInterno)
            PathResidenzaInfoStampa.WriteLine("[Fine File Info Stampa]")
            PathResidenzaInfoStampa.Flush()
            PathResidenzaInfoStampa.Close()

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "SalvaPreferenzeStampa", 0, "")
        End Try
    End Sub

#End Region

#Region "Form"

    Private Sub FrmStampaVenere_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.PathA3 = ""
            Me.PathA4 = ""

            ' Each procedure gets its own read folder. CreateDirectory also creates any missing
            ' parent folders.
            Me.PathProceduraTempLettura = PathSiClient + "\" + TipoProcedura + "LetturaTmp"

            If Not (System.IO.Directory.Exists(Me.PathProceduraTempLettura)) Then

                System.IO.Directory.CreateDirectory(Me.PathProceduraTempLettura)

            End If


            If Me.TipoStampa = 1 Then
                Me.LblTipoStampa.Text = "Stampa COPIA"
            Else
                Me.LblTipoStampa.Text = "Stampa ORIGINALE"
            End If

            ' Preferences are applied after the label, overriding the control defaults from the
            ' designer.
            Me.LeggiPreferenzeStampa()

            Me.PnlScelta.Enabled = True
            Me.PnlApriPDF.Visible = False

            ' Integer division centres the panel and then shifts it up by half its height. For
            ' example, a 400-high area and a 100-high panel give (300\2)-50 = 100 rather than the
            ' centred 150.
            Me.PnlApriPDF.Top = ((Me.DisplayRectangle.Height - PnlApriPDF.Height) \ 2) - (PnlApriPDF.Height \ 2)
            Me.PnlApriPDF.Left = (Me.DisplayRectangle.Width - PnlApriPDF.Width) \ 2


        Catch ex As Exception
            VisualizzaErrori(Me.Name, "FrmStampaVenere_Load", 0, "")
        End Try
    End Sub

    Private Sub FrmStampaVenere_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' msgErr tracks the current step, so a logged error names the file operation that
            ' failed.
            Dim msgErr As String = "Ricerca Path PDF A3 Temp"

            If Trim(Me.PathA3) <> "" Then

                If File.Exists(PathA3) = True Then


                    msgErr = "Eliminazione Path PDF A3 Temp"

                    ' The inner Try logs a failed delete, such as a PDF still open in a viewer,
                    ' without stopping the A4 cleanup or the field reset.
                    Try
                        File.Delete(PathA3)
                    Catch ex As Exception
                        ScriviLogErrori(ex.Message, "", msgErr, False, 0)
                    End Try

                End If

            End If

            msgErr = "Ricerca Path PDF A4 Temp"

            If Trim(Me.PathA4) <> "" Then

                If File.Exists(PathA4) = True Then


                    msgErr = "Eliminazione Path PDF A4 Temp"

                    Try
                        File.Delete(PathA4)
                    Catch ex As Exception
                        ScriviLogErrori(ex.Message, "", msgErr, False, 0)
                    End Try

                End If

            End If


            ' Clearing happens after the deletes, which still need PathA3 and PathA4, and leaves
            ' no session, document or web-service credentials in the instance.
            Me.TipoStampa = 0
            Me.TipoProcedura = ""
            Me.TipoTesto = 0
            Me.IDSessionLogin = ""
            Me.IDDocumento = 0
            Me.IDDocFile = 0
            Me.CodEnte = ""
            Me.CodAmbiente = ""

            Me.LinkWS = ""

            Me.PathProceduraTempLettura = ""

            Me.PathA3 = ""
            Me.PathA4 = ""

            UserWs = ""
            PasswordWs = ""

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "FrmStampaVenere_FormClosing", 0, "")
        End Try
    End Sub

#End Region

#Region "Tasti"

    Private Sub CmdApriA3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdApriA3.Click
        Try

            ' Process.Start on a file path opens it with the shell's associated viewer; an empty
            ' path throws and is reported through VisualizzaErrori.
            Call System.Diagnostics.Process.Start(Me.PathA3)

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdApriA3_Click", 0, "")
        End Try
    End Sub

    Private Sub CmdApriA4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdApriA4.Click
        Try

            Call System.Diagnostics.Process.Start(Me.PathA4)

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdApriA4_Click", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Restores the state that Load sets up: choice panel usable, PDF panel hidden.
    ''' </summary>
    Private Sub CmdAnnullaPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAnnullaPDF.Click
        Try
            Me.PnlApriPDF.Visible = False
            Me.PnlScelta.Enabled = True
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdAnnullaPDF_Click", 0, "")
        End Try
    End Sub

    Private Sub CmdAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAnnulla.Click
        Try
            Me.Close()
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdAnnulla_Click", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Escape goes through Close just like CmdAnnulla, so FormClosing cleanup still runs.
    ''' </summary>
    Private Sub FrmStampaVenere_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then

                Me.Close()

            End If

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdAnnulla_Click", 0, "")
        End Try
    End Sub

#End Region


End Class
