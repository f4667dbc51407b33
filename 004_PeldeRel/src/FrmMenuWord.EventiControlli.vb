' Handles the form's resize, click and list events while it hosts an external word-processor or
' Excel window, keeping that window sized, maximized or brought to the front. It also reads
' OpenOffice input fields into the shared VectCampiSpeciali array, which
' DammiValoreInizialeSegnalibro later searches by field name. Several handlers share form-level
' state: ClsOffice, TipoProcedura, TipoFunzione, TipoOffice and the EvitaEvento flag, which stops
' the two recipient check boxes from re-entering each other's handlers. Each method sets NomeSub
' to the current step before risky calls, so that VisualizzaErrori in the Catch block reports the
' step that failed.
Imports System.IO
Imports uy = GartevexUY.Crypt
Imports TalveTo

Imports Word = Microsoft.Office.Interop.Word
Imports Excel = Microsoft.Office.Interop.Excel

Imports RDOTOOLSLib

Partial Public Class FrmMenuWord
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The optional eventoRichiamato argument is False when WinForms raises the event and can only
    ''' be True when code calls this handler directly. The Word window ends up maximized after
    ''' passing through the normal state. Excel is only brought forward when StoRidimensionando is
    ''' False. With TipoTesto 2, only Anteprima_Sesamo(2) runs. Otherwise Anteprima_Sesamo(1) and
    ''' the document save run first.
    ''' </summary>
    Sub FrmMenuWord_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs, Optional ByVal eventoRichiamato As Boolean = False) Handles Me.SizeChanged
        Dim NomeSub As String = ""

        Try
            If Not Me.WindowState = FormWindowState.Minimized AndAlso Not ClsOffice Is Nothing Then

                ' The Word and Excel blocks are checked on their own, so both run when both
                ' servers exist.
                If ClsOffice.GetServerStatus(ClsOffice.ObjWordApp) <> ServerStatus.ServerNotCreated Then
                    NomeSub = "Impostazione Stato Documento Word = Normale"
                    ClsOffice.wrd_SetWindowState(GartevexWindowState.statoNormale)
                    NomeSub = "Impostazione Stato Documento Word = Massimizzato"
                    ClsOffice.wrd_SetWindowState(GartevexWindowState.statoMassimizzato)

                End If
                If ClsOffice.GetServerStatus(ClsOffice.ObjExcelApp) <> ServerStatus.ServerNotCreated Then
                    NomeSub = "Ridimensionamento Pannello Excel"
                    Call RidimensionaExcel()
                    If Not StoRidimensionando Then Call AttivaExcel()
                End If

                If TipoProcedura = "SESAMO" Then

                    'Se sto stampando
                    If TipoFunzione = "STAMPAATTO" Then
                        If eventoRichiamato Then
                            'Effettuo il refresh dell'anteprima interamente perchè devo
                            'Sostituire la pagina che è stata chiusa
                            If TipoTesto <> 2 Then
                                Call Anteprima_Sesamo(1)
                                ClsOffice.wrd_SaveDocument(Nothing, 0)
                            End If
                            Call Anteprima_Sesamo(2)
                        End If

                    End If

                End If

            End If

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "FrmMenuWord_SizeChanged", 0, NomeSub)
        End Try
    End Sub

    ''' <summary>
    ''' Reads every OpenOffice text field through late-bound UNO calls; only Input fields are
    ''' considered, with the Hint property as the name and Content as the value. The tests run in
    ''' order and the first match wins, so a name starting with "n" that also contains "_Iniz_P" is
    ''' stored in the array and no date is read.
    ''' </summary>
    Private Sub ValorizzaArrayCampiSpeciali()
        Dim NomeSub As String = ""

        Try

            ' Only TipoOffice 2 is handled, so for any other value the array and both dates stay
            ' as they were.
            If TipoOffice = 2 Then
                Dim EnumrFields
                Dim Fld
                If PnlWord.Visible = True Then
                    'Sce ci sono campi nel modulo
                    NomeSub = "Open Office: Scorrimento Campi Modulo"
                    EnumrFields = ClsOffice.ObjWordDoc.getTextFields.createEnumeration
                    ' NumSegn restarts at 0, so the first match shrinks the array to one column
                    ' and each call rebuilds it from index 0. If no field matches, no ReDim runs
                    ' and the previous contents remain.
                    Dim NumSegn As Integer = 0
                    If Not (EnumrFields Is Nothing) Then
                        Do While EnumrFields.hasMoreElements
                            NomeSub = "Open Office: Scorrimento Campi Modulo"
                            Fld = EnumrFields.nextElement
                            If Fld.supportsService("com.sun.star.text.TextField.Input") Then
                                NomeSegnalibro = Fld.getPropertyValue("Hint")
                                NomeSub = "Open Office: Trovato Campo '" & NomeSegnalibro & "'"
                                ' Mid returns a shorter string when the name is shorter than the
                                ' requested length instead of throwing. "Omissis_C1" matches the
                                ' 9-character test, and any name beginning with a lowercase "n"
                                ' matches the last test.
                                If Strings.Mid(NomeSegnalibro, 1, 13) = "TestoNascosto" _
                                    Or Strings.Mid(NomeSegnalibro, 1, 9) = "Omissis_C" _
                                    Or Strings.Mid(NomeSegnalibro, 1, 1) = "n" Then
                                    NomeSub = "Open Office: Aggiunta in Array di '" & NomeSegnalibro & "'"
                                    ' ReDim Preserve can only grow the last dimension, which is
                                    ' why names and values are stored as rows 0 and 1 with one
                                    ' column per field. The array is (1, 0) after the first match
                                    ' and (1, 1) after the second.
                                    ReDim Preserve VectCampiSpeciali(1, NumSegn)
                                    VectCampiSpeciali(0, NumSegn) = NomeSegnalibro
                                    VectCampiSpeciali(1, NumSegn) = Fld.getPropertyValue("Content")
                                    NumSegn = NumSegn + 1

                                ElseIf Strings.Mid(NomeSegnalibro, 1, 13) = "TestoVisibile" _
                                    Or Strings.Mid(NomeSegnalibro, 1, 9) = "Omissis_O" _
                                    Or Strings.Mid(NomeSegnalibro, 1, 1) = "v" Then
                                    NomeSub = "Open Office: Aggiunta in Array di '" & NomeSegnalibro & "'"

                                    ReDim Preserve VectCampiSpeciali(1, NumSegn)
                                    VectCampiSpeciali(0, NumSegn) = NomeSegnalibro
                                    VectCampiSpeciali(1, NumSegn) = Fld.getPropertyValue("Content")
                                    NumSegn = NumSegn + 1

                                ElseIf InStr(NomeSegnalibro, "_Iniz_P") > 0 Then
                                    NomeSub = "Open Office: Lettura Data Inizio Pubblicazione"

                                    If Trim(Fld.getPropertyValue("Content")) <> "" Then
                                        If IsDate(Trim(Fld.getPropertyValue("Content"))) Then
                                            ' Content that is blank or not a date leaves
                                            ' DataInizPubblAtto unchanged. A valid date is stored
                                            ' as text in day/month/four-digit-year form.
                                            DataInizPubblAtto = Format(CDate(Fld.getPropertyValue("Content")), "dd/MM/yyyy")
                                        End If
                                    End If

                                ElseIf InStr(NomeSegnalibro, "_Fine_P") > 0 Then
                                    NomeSub = "Open Office: Lettura Data Inizio Pubblicazione"

                                    If Trim(Fld.getPropertyValue("Content")) <> "" Then
                                        If IsDate(Trim(Fld.getPropertyValue("Content"))) Then
                                            DataFinePubblAtto = Format(CDate(Fld.getPropertyValue("Content")), "dd/MM/yyyy")
                                        End If
                                    End If
                                End If

                            End If

                        Loop

                    End If
                End If
                ' Clears the late-bound UNO references once the enumeration is finished.
                Fld = Nothing
                EnumrFields = Nothing
            End If

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "ValorizzaArrayCampiSpeciali", 0, NomeSub)
        End Try
    End Sub

    ''' <summary>
    ''' Scans the columns filled by ValorizzaArrayCampiSpeciali, so it must run after that method.
    ''' The first column whose name matches exactly gives the value. An empty string comes back when
    ''' there is no match, when TipoOffice is not 2, or when an exception occurs, for example UBound
    ''' on an array that was never dimensioned.
    ''' </summary>
    Private Function DammiValoreInizialeSegnalibro(ByVal pNomeSegnalibro As String) As String
        Dim NomeSub As String = ""

        Try
            DammiValoreInizialeSegnalibro = ""

            If TipoOffice = 2 Then

                Dim i As Integer
                For i = 0 To UBound(VectCampiSpeciali, 2)

                    If VectCampiSpeciali(0, i) = pNomeSegnalibro Then
                        DammiValoreInizialeSegnalibro = VectCampiSpeciali(1, i)
                        Exit For
                    End If
                Next
            End If

        Catch ex As Exception
            DammiValoreInizialeSegnalibro = ""
        End Try
    End Function

    Private Sub CmdDocFasDig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdDocFasDig.Click
        Dim NomeSub As String = ""

        Try
            ' Moves the documents panel to a fixed position (10, 70), shows it, and fills the tree
            ' that CmdRiportaFile_Click later reads.
            lblMieiDoc.Text = "Documenti Collegati Ai Fascicoli Digitali"
            PnlMieiDoc.Left = 10
            PnlMieiDoc.Top = 70
            PnlMieiDoc.Visible = True
            Call PopolaTVWDocCollegatiAFasc()
            Dim Cty As Long = TvwMieiDoc.Nodes.Count

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdDocFasDig_Click", 0, NomeSub)
        End Try
    End Sub

    ''' <summary>
    ''' The selected item text is used as a file name inside PathProceduraTempLavoro. An existing
    ''' file is handed to Process.Start. A missing file is logged and reported to the user, and
    ''' nothing is started.
    ''' </summary>
    Private Sub LstFileFirmato_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstFileFirmato.DoubleClick
        Dim NomeSub As String = ""
        Dim stDesDoc As String

        Try
            If LstFileFirmato.SelectedItems.Count > 0 Then
                If Trim(LstFileFirmato.SelectedItems(0).Text) <> "" Then
                    'a questo punto apro il file selezionato tramite location
                    stDesDoc = PathProceduraTempLavoro & "\" & LstFileFirmato.SelectedItems(0).Text
                    If File.Exists(stDesDoc) Then
                        System.Diagnostics.Process.Start(stDesDoc)
                    Else
                        'scrivo log
                        Call ScriviLogErrori("File '" & stDesDoc & "' non trovato!", "", "", False, 0)
                        MsgBox("Attenzione!" & vbCrLf & vbCrLf & "File '" & stDesDoc & "' non trovato!", MsgBoxStyle.Critical)
                    End If
                End If
            End If

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "LstFileFirmato_DoubleClick", 0, NomeSub)
        End Try
    End Sub

    ''' <summary>
    ''' WinForms raises ResizeEnd once, when the user finishes a resize or move, whereas SizeChanged
    ''' fires on every size change. The Excel process is found by the file name taken from
    ''' PathFileAperto, and a result of 0 or less means there is nothing to bring forward.
    ''' </summary>
    Public Sub FrmMenuWord_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Dim NomeSub As String = ""
        Dim h As Integer

        Try
            If Not Me.WindowState = FormWindowState.Minimized Then

                h = Excel_CercaIDProcesso(TipoOffice, NomeFileDaPercorso(PathFileAperto, False))

                If h > 0 Then Excel_PortaInPrimoPiano(h)

                ' Both comparisons are exact and case-sensitive, and And evaluates both sides.
                If TipoProcedura = "SESAMO" And TipoFunzione = "STAMPAATTO" Then
                    Call Anteprima_Sesamo(2)
                End If

            End If

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "FrmMenuWord_ResizeEnd", 0, NomeSub)
        End Try
    End Sub

    ''' <summary>
    ''' Places the Excel window in PnlExcel by computing a screen offset from the form's parent and
    ''' grandparent containers. If either parent is Nothing, the exception is caught and reported.
    ''' </summary>
    Public Sub RidimensionaExcel()
        Dim NomeSub As String = ""

        Try
            'Ridimensiono il pannello contenente Excel
            If ClsOffice Is Nothing Then Exit Sub

            If ClsOffice.GetServerStatus(ClsOffice.ObjExcelApp) <> ServerStatus.ServerNotCreated Then
                Dim l As Long
                Dim t As Long

                ' With a grandparent X of 100, a parent X of 0 and a 3D border width of 2, this
                ' gives 100 + 0 + 4 + 7 = 111.
                l = Me.Parent.Parent.Location.X + Me.Parent.Location.X + SystemInformation.Border3DSize.Width * 2 + 7
                ' The vertical offset allows for two caption heights plus 10, then grows by the
                ' height of the top command panel when it is visible, and by 40 more for OLIMPO.
                t = Me.Parent.Parent.Location.Y + Me.Parent.Location.Y + SystemInformation.CaptionHeight * 2 + 10

                If PnlComandiUP.Visible Then
                    t = t + PnlComandiUP.Height
                End If

                ' Unlike the SESAMO checks, this test trims and upper-cases TipoProcedura first,
                ' so " olimpo " also matches.
                If Trim(UCase(TipoProcedura)) = "OLIMPO" Then
                    t = t + 40
                End If

                ClsOffice.SetAppSize(ClsOffice.mxlsHwnd, PnlExcel.Handle, True, True, l, t)
            End If

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "RidimensionaExcel", 0, NomeSub)
        End Try
    End Sub

    ''' <summary>
    ''' Does the same process lookup as FrmMenuWord_ResizeEnd, but only when ClsOffice exists, its
    ''' Excel server has been created and the form is not minimized.
    ''' </summary>
    Public Sub AttivaExcel()
        Dim e As Integer
        Dim NomeSub As String = ""

        Try

            If ClsOffice Is Nothing Then Exit Sub

            If ClsOffice.GetServerStatus(ClsOffice.ObjExcelApp) <> ServerStatus.ServerNotCreated Then

                If Not Me.WindowState = FormWindowState.Minimized Then
                    e = Excel_CercaIDProcesso(TipoOffice, NomeFileDaPercorso(PathFileAperto, False))
                    If e > 0 Then Excel_PortaInPrimoPiano(e)
                End If
            End If

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "AttivaExcel", 0, NomeSub)
        End Try
    End Sub

    ''' <summary>
    ''' This handler and the four panel Click handlers below all call AttivaExcel, so clicking an
    ''' empty area of the form or these panels brings the Excel window forward again.
    ''' </summary>
    Private Sub FrmMenuWord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Dim NomeSub As String = ""

        Try
            Call AttivaExcel()

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "FrmMenuWord_Click", 0, NomeSub)
        End Try
    End Sub

    Private Sub PnlComandiUP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlComandiUP.Click
        Dim NomeSub As String = ""

        Try
            Call AttivaExcel()

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "PnlComandiUP_Click", 0, NomeSub)
        End Try
    End Sub

    Private Sub PnlDettagli_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlDettagli.Click
        Dim NomeSub As String = ""

        Try
            Call AttivaExcel()

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "PnlDettagli_Click", 0, NomeSub)
        End Try
    End Sub

    Private Sub PnlComandiRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlComandiRight.Click
        Dim NomeSub As String = ""

        Try
            Call AttivaExcel()

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "PnlComandiRight_Click", 0, NomeSub)
        End Try
    End Sub

    Private Sub PnlExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlExcel.Click
        Dim NomeSub As String = ""

        Try
            Call AttivaExcel()

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "PnlExcel_Click", 0, NomeSub)
        End Try
    End Sub

    Private Sub CmdChiudiMieiDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdChiudiMieiDoc.Click
        PnlMieiDoc.Visible = False
    End Sub

    ''' <summary>
    ''' The tree check boxes decide which nodes the multi-select branch of CmdRiportaFile_Click
    ''' reads.
    ''' </summary>
    Private Sub CkMultiSel_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkMultiSel.CheckedChanged
        If CkMultiSel.Checked Then
            TvwMieiDoc.CheckBoxes = True
        Else
            TvwMieiDoc.CheckBoxes = False
        End If
    End Sub

    ''' <summary>
    ''' Node tags are "File" followed by a number, so Mid from position 5 yields the id: "File123"
    ''' gives 123. In multi-select mode only children and grandchildren of the root nodes are read;
    ''' checked root nodes are ignored. Any exception, such as a non-numeric tag or no selected
    ''' node, ends the loop and is reported, leaving earlier files already added.
    ''' </summary>
    Private Sub CmdRiportaFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdRiportaFile.Click
        Dim ncen As Long = 0

        Try


            If CkMultiSel.Checked Then
                For Each cen As TreeNode In TvwMieiDoc.Nodes

                    For Each ch As TreeNode In cen.Nodes
                        If ch.Checked Then
                            ncen = CLng(Mid(ch.Tag, 5))
                            AggiungiFilePresenteNelFascicolo(ncen)
                        End If

                        If ch.Nodes.Count > 0 Then
                            For Each chfo As TreeNode In ch.Nodes
                                If chfo.Checked Then
                                    ncen = CLng(Mid(chfo.Tag, 5))
                                    AggiungiFilePresenteNelFascicolo(ncen)
                                End If
                            Next
                        End If
                    Next
                Next

            Else
                ' In single-select mode, a selected node whose tag does not start with "File" does
                ' nothing.
                If Mid(TvwMieiDoc.SelectedNode.Tag, 1, 4) = "File" Then
                    ncen = CLng(Mid(TvwMieiDoc.SelectedNode.Tag, 5))
                    AggiungiFilePresenteNelFascicolo(ncen)
                End If

            End If

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdRiportaFile_Click", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Column 4 of the selected row holds a state code ("", "B", "U" or "A") that sets the
    ''' recipient check boxes and the properties button. Setting Checked raises the CheckedChanged
    ''' handlers below, which carry out the reciprocal unchecking and button changes. If items exist
    ''' but none is selected, SelectedItems(0) throws and the error is reported.
    ''' </summary>
    Private Sub LstFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstFile.Click
        Dim NomeSub As String = ""

        Try


            pnDettaglioLetteraOlimpo.Visible = False
            ' Puts the properties button directly above PnlFile. With PnlFile.Top at 300 and a
            ' button height of 24, its Top becomes 276.
            btnProprieta.Top = PnlFile.Top - btnProprieta.Height

            If LstFile.Items.Count > 0 Then
                ' For an empty state code, Val turns column 3 into a number ("12" gives 12, blank
                ' gives 0), and only a positive value selects the single-recipient mode.
                If LstFile.SelectedItems(0).SubItems(4).Text = "" Then
                    'documento in lavorazione di cui lo stato è sconosciuto
                    'lè quelo appenasalvato a DB
                    'assumo in via teorica che sia distinta a meno che non riceva riferimenti

                    If Val(LstFile.SelectedItems(0).SubItems(3).Text) > 0 Then
                        'ci sono dati nel db
                        ckDestSingolo.Checked = True
                        ckDestSingolo.Image = My.Resources.userScheck
                        ckPluri.Image = My.Resources.usersNcheck
                        ckPluri.Checked = False
                    End If

                    btnProprieta.Enabled = True
                    btnProprieta.Visible = True

                ElseIf LstFile.SelectedItems(0).SubItems(4).Text = "B" Then
                    'documento in lavorazione ma con riferimenti a db
                    'è da rendere singolo
                    ckDestSingolo.Checked = True
                    ckDestSingolo.Image = My.Resources.userScheck
                    ckPluri.Image = My.Resources.usersNcheck
                    ckPluri.Checked = False

                    btnProprieta.Enabled = True
                    btnProprieta.Visible = True


                ElseIf LstFile.SelectedItems(0).SubItems(4).Text = "U" Then
                    'già passato a unico
                    ckDestSingolo.Checked = False
                    ckDestSingolo.Image = My.Resources.userNCheck
                    ckPluri.Image = My.Resources.usersScheck___Copia
                    ' If ckPluri was not already checked, this raises ckPluri_CheckedChanged,
                    ' which can show the field-update prompt.
                    ckPluri.Checked = True

                    btnProprieta.Enabled = True
                    btnProprieta.Visible = True

                ElseIf LstFile.SelectedItems(0).SubItems(4).Text = "A" Then
                    ' State "A" only disables the button and leaves both check boxes as they are.
                    btnProprieta.Enabled = False

                End If

            End If

            ' Calls the form's Resize handler directly, passing Nothing for both arguments, after
            ' the button and panel changes above.
            FrmMenuWord_Resize(Nothing, Nothing)

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "LstFile_Click", 0, NomeSub)
        End Try
    End Sub
    ''' <summary>
    ''' Whether the box was checked or unchecked, both single-document buttons are disabled.
    ''' Unchecking also disables the two multi-recipient buttons; checking does not enable them
    ''' here.
    ''' </summary>
    Private Sub ckPluri_CheckedChanged(sender As Object, e As EventArgs) Handles ckPluri.CheckedChanged
        Dim NomeSub As String = ""

        Try
            ' Runs before the flag test, so even a suppressed call leaves this panel bordered.
            PanelPluri.BorderStyle = BorderStyle.FixedSingle
            ' A True flag means this change came from the other check box's handler. The flag is
            ' cleared and nothing else runs.
            If EvitaEvento Then
                EvitaEvento = False
                Exit Sub
            End If

            ' The flag is raised before unchecking ckDestSingolo, so that its handler returns at
            ' once. It is cleared again afterwards in case that box was already unchecked and
            ' raised no event.
            EvitaEvento = True
            btnGeneraDoc.Enabled = False
            btnGeneraPdf.Enabled = False
            ckDestSingolo.Checked = False
            ckDestSingolo.Image = My.Resources.userNCheck
            EvitaEvento = False

            If ckPluri.Checked Then
                PanelPluri.BorderStyle = BorderStyle.FixedSingle
                PanelSingolo.BorderStyle = BorderStyle.None
                ckPluri.Image = My.Resources.usersScheck___Copia
            Else
                btnAggiornaCampiPluri.Enabled = False
                btnCreaPdfPluri.Enabled = False
                PanelPluri.BorderStyle = BorderStyle.None
                ckPluri.Image = My.Resources.usersNcheck
            End If

            If ckPluri.Checked Then
                ' Answering Yes runs the field-update handler with no sender or arguments.
                If MsgBox("Lanciare l'aggiornamento dei campi (verranno riportati tutti i destinatari nella lettera)? ", vbInformation + vbYesNo) = vbYes Then
                    Call cmdAggiornaCampi_Click(Nothing, Nothing)
                End If
            End If

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "ckPluri_CheckedChanged", 0, NomeSub)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors ckPluri_CheckedChanged. It always clears the multi-recipient choice and disables its
    ''' two buttons, and it enables the single-document buttons only while this box is checked.
    ''' </summary>
    Private Sub ckDestSingolo_CheckedChanged(sender As Object, e As EventArgs) Handles ckDestSingolo.CheckedChanged
        Dim NomeSub As String = ""

        Try
            PanelSingolo.BorderStyle = BorderStyle.FixedSingle
            If EvitaEvento Then
                EvitaEvento = False
                Exit Sub
            End If

            ' Raising the flag makes ckPluri_CheckedChanged, if it fires, reset the flag and
            ' return without showing its prompt.
            EvitaEvento = True
            ckPluri.Checked = False
            ckPluri.Image = My.Resources.usersNcheck
            btnAggiornaCampiPluri.Enabled = False
            btnCreaPdfPluri.Enabled = False

            EvitaEvento = False

            If ckDestSingolo.Checked Then
                btnGeneraDoc.Enabled = True
                btnGeneraPdf.Enabled = True
                PanelSingolo.BorderStyle = BorderStyle.FixedSingle
                PanelPluri.BorderStyle = BorderStyle.None
                ckDestSingolo.Image = My.Resources.userScheck
            Else
                btnGeneraDoc.Enabled = False
                btnGeneraPdf.Enabled = False
                PanelSingolo.BorderStyle = BorderStyle.None
                ckDestSingolo.Image = My.Resources.userNCheck
            End If

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "ckDestSingolo_CheckedChanged", 0, NomeSub)
        End Try
    End Sub

End Class
