' Inserts the field picked in LstCampi into the Word document open in the form, and handles
' closing, list sorting and the two checkboxes that mark a field as hidden or visible. The
' double-click handler branches on TipoProcedura. Depending on the branch, it reshapes the field
' name and then inserts a form field, plain text, a Word field or a whole table by calling the
' ClsOffice helpers and the Disegna routines. It relies on shared state: TipoProcedura,
' TipoOffice, UltimoTestoOmissis and VediMsgTestoNascostoVisibile. Form closing clears those
' session globals, so a later opening starts empty.
Imports Microsoft.VisualBasic
Imports TalveTo
Imports GartevexWebComunicazione
Imports GartevexWebPareri
Imports GartevexCrypt

Partial Public Class FrmTestiBase
    Inherits System.Windows.Forms.Form

#Region " CODICE SPOSTATO RISPETTO AL TERMPLATE "
  
#Region " FUNZIONI GENERALI "
    ''' <summary>
    ''' Runs only when both a base text and a field are selected and the Word panel is showing.
    ''' Every early exit resets the cursor itself, because the wait cursor set below is otherwise
    ''' restored only at the end of the Try block.
    ''' </summary>
    Private Sub LstCampi_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstCampi.DoubleClick
        ' Holds the name of the step in progress, so the Catch block can report which step failed.
        Dim MsgErr As String = ""
        Dim NomeCampo As String
        Try
            MsgErr = "Controllo Nome Campo Selezionato"
            If Me.LstTestiBase.SelectedItems.Count = 0 OrElse Me.LstCampi.SelectedItems.Count = 0 Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' Lets the wait cursor paint before the slow calls to Word.
            Application.DoEvents()
            If Trim(Me.LstCampi.SelectedItems(0).Text) = "" Then
                MsgBox("ATTENZIONE! SELEZIONARE IL CAMPO DA INSERIRE !", MsgBoxStyle.Exclamation, ProcPerMsg)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' With the Excel panel showing instead of Word, the double-click does nothing.
            If Not Me.PnlWord.Visible Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            NomeCampo = RTrim(Me.LstCampi.SelectedItems(0).Text)

            Dim Valore As String
            Dim VisibileConValore As Boolean
            ' Comparison is on the trimmed, upper-cased procedure type; any value not listed falls
            ' to Case Else.
            Select Case Trim(UCase(TipoProcedura))
                Case "VENERE"
                    ' The checkbox prefix is added only to names that contain none of the four
                    ' markers, matched case-insensitively. For example, "Sindaco" with CkNascosto
                    ' checked becomes "nSindaco", which later takes the branch for names starting
                    ' with "n". With CkVisibile checked it becomes "vSindaco", which reaches the
                    ' generic insert unless it contains "TestoVisibile".
                    If InStr(NomeCampo, "TestoVisibile", CompareMethod.Text) <= 0 And InStr(NomeCampo, "TestoNascosto", CompareMethod.Text) <= 0 And _
                            InStr(NomeCampo, "TestoCopiaST", CompareMethod.Text) <= 0 And InStr(NomeCampo, "TestoCopiaAlbo", CompareMethod.Text) <= 0 Then
                        If Me.CkNascosto.Checked Then
                            NomeCampo = "n" & NomeCampo
                        End If
                        If Me.CkVisibile.Checked Then
                            NomeCampo = "v" & NomeCampo
                        End If
                    End If
                    ' The checkboxes are cleared after each use, so a prefix applies to one
                    ' insertion only.
                    Me.CkVisibile.Checked = False
                    Me.CkNascosto.Checked = False

                    ' The returned name replaces NomeCampo before all the comparisons below; an
                    ' empty result ends the handler at the ElseIf for "".
                    NomeCampo = ClsOffice.wrd_FindFreeNameForFormField(NomeCampo)

                    MsgErr = "Attivazione Documento Word"
                    AttivaDoc()
                    ' Reserved table names draw a whole table instead of a field. "U" and "E" make
                    ' DisegnaCastelletto draw commitments or assessments respectively.
                    If NomeCampo = "Tabella_Pareri" Then
                        MsgErr = "Inserimento Tabella Pareri"
                        DisegnaPareri()
                    ElseIf NomeCampo = "Tabella_Impegni" Then
                        MsgErr = "Inserimento Tabella Impegni"
                        DisegnaCastelletto("U")
                    ElseIf NomeCampo = "Tabella_Accert" Then
                        MsgErr = "Inserimento Tabella Accertamenti"
                        DisegnaCastelletto("E")
                    ElseIf NomeCampo = "Tabella_Odg" Then
                        MsgErr = "Inserimento Tabella ODG"
                        DisegnaBozzaOdg()
                    ElseIf NomeCampo = "Tabella_Allegati" Then
                        MsgErr = "Inserimento Tabella Allegati"
                        DisegnaAllegati()
                    ElseIf NomeCampo = "Tabella_UfficiDest" Then
                        MsgErr = "Inserimento Tabella Uffici"
                        DisegnaTabellaUffici()
                    ElseIf NomeCampo = "Tabella_Comunicazioni" Then
                        MsgErr = "Inserimento Tabella Comunicazioni"
                        DisegnaTabellaComunicazioni()
                    ElseIf NomeCampo = "Tabella_Firmatari" Then
                        MsgErr = "Inserimento Tabella Firmatari"
                        DisegnaTabellaFirmatari()
                    ElseIf NomeCampo = "Tabella_Atti" Then
                        MsgErr = "Inserimento Tabella Atti"
                        DisegnaTabellaAtti()
                    ElseIf NomeCampo = "" Then
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    ElseIf InStr(NomeCampo, "TestoNascosto", CompareMethod.Binary) Or InStr(NomeCampo, "TestoCopiaST", CompareMethod.Binary) Or InStr(NomeCampo, "TestoCopiaAlbo", CompareMethod.Binary) Or Mid(NomeCampo, 1, 1) = "n" Then
                        'Inserimento Campo Nascosto
                        MsgErr = "Inserimento Campo Nascosto"
                        ' TipoOffice 2 inserts a hidden field conditioned on "VenereStOrig==1".
                        ' Other values insert a Word form field with the hidden flag True.
                        If TipoOffice = 2 Then
                            ClsOffice.wrd_InsertFormFieldHiddenOO("Digitare il Testo da Nascondere", "VenereStOrig==1")
                            ClsOffice.wrd_HasFormFieldHiddenOO("VenereStOrig", "0")
                        Else
                            Valore = ""
                            VisibileConValore = False
                            ' Names carrying a marker ask FrmOmissis for a value (TipoSegnalibro
                            ' 2). Names starting with "n" are inserted at once with an empty
                            ' value.
                            If Mid(NomeCampo, 1, 1) <> "n" Then
                                FrmOmissis.TipoSegnalibro = 2
                                FrmOmissis.NomeSegnalibro = NomeCampo
                                FrmOmissis.ShowDialog()
                                If FrmOmissis.ConfermaInserimento Then
                                    Valore = FrmOmissis.ValoreCampo
                                    VisibileConValore = True
                                End If
                            Else
                                VisibileConValore = True
                            End If
                            ' Nothing is inserted when the dialog was not confirmed.
                            If VisibileConValore Then ClsOffice.wrd_InsertFormField(NomeCampo, Valore, True)
                        End If
                    ElseIf Mid(NomeCampo, 1, 12) = "TestoImpegni" Then
                        ' Same flow as the hidden branch, but with TipoSegnalibro 3 and no "n"
                        ' shortcut; under TipoOffice 2 there is no condition text.
                        MsgErr = "Inserimento Campo Nascosto TestoImpegni"
                        If TipoOffice = 2 Then
                            ClsOffice.wrd_InsertFormFieldHiddenOO("Testo Impegni", "")
                        Else
                            Valore = ""
                            VisibileConValore = False
                            FrmOmissis.TipoSegnalibro = 3
                            FrmOmissis.NomeSegnalibro = NomeCampo
                            FrmOmissis.ShowDialog()
                            If FrmOmissis.ConfermaInserimento Then
                                Valore = FrmOmissis.ValoreCampo
                                VisibileConValore = True
                            End If
                            If VisibileConValore Then ClsOffice.wrd_InsertFormField(NomeCampo, Valore, True)
                        End If
                    ElseIf InStr(NomeCampo, "TestoVisibile", CompareMethod.Binary) Then
                        'Inserimento Campo Visibile
                        MsgErr = "Inserimento Campo Visibile"
                        If TipoOffice = 2 Then
                            ' "TestoVisibile_Lin" is exactly 17 characters. That variant gets a
                            ' fixed underscore line and skips the dialog.
                            If Mid(NomeCampo, 1, 17) = "TestoVisibile_Lin" Then
                                ClsOffice.wrd_InsertFormFieldHiddenOO("______________________", "VenereStOrig==0")
                            Else
                                ClsOffice.wrd_InsertFormFieldHiddenOO("Digitare il Testo da Visualizzare", "VenereStOrig==0")
                            End If
                            ' Visible text uses condition "VenereStOrig==0" and passes "1" here;
                            ' the hidden branch does the opposite pairing.
                            ClsOffice.wrd_HasFormFieldHiddenOO("VenereStOrig", "1")
                        Else
                            If Mid(NomeCampo, 1, 17) = "TestoVisibile_Lin" Then
                                Valore = "______________________"
                                VisibileConValore = True
                            Else
                                Valore = ""
                                VisibileConValore = False
                                FrmOmissis.TipoSegnalibro = 1
                                FrmOmissis.NomeSegnalibro = NomeCampo
                                FrmOmissis.ShowDialog()
                                If FrmOmissis.ConfermaInserimento Then
                                    Valore = FrmOmissis.ValoreCampo
                                    VisibileConValore = True
                                End If
                            End If
                            ' The third argument is False for visible fields, while the hidden and
                            ' TestoImpegni branches pass True.
                            If VisibileConValore Then ClsOffice.wrd_InsertFormField(NomeCampo, Valore, False)
                        End If
                    ElseIf Mid(NomeCampo, 1, 9) = "Omissis_O" Then
                        ' An omissis produces two adjacent fields: the one confirmed in the dialog
                        ' (Valore) and, after a cursor move, its paired replacement text
                        ' (ValoreDef).
                        Dim ValoreDef As String
                        Valore = ""
                        ValoreDef = ""
                        VisibileConValore = False
                        FrmOmissis.TipoSegnalibro = 0
                        FrmOmissis.NomeSegnalibro = NomeCampo
                        ' Pre-fills the dialog with the last replacement text entered, so repeated
                        ' omissis reuse it.
                        FrmOmissis.ValoreOmissisDefault = UltimoTestoOmissis
                        FrmOmissis.ShowDialog()
                        If FrmOmissis.ConfermaInserimento Then
                            Valore = FrmOmissis.ValoreCampo
                            ValoreDef = FrmOmissis.ValoreOmissis
                            VisibileConValore = True
                        End If
                        ' A blank replacement text never overwrites the remembered one, even if
                        ' the dialog was cancelled.
                        If Trim(ValoreDef) <> "" Then UltimoTestoOmissis = ValoreDef
                        If VisibileConValore Then
                            ClsOffice.wrd_InsertFormField(NomeCampo, Valore, False)
                            'Inserisco Hidden 
                            '28/07/2016 modificata per non memorizzare cognome e nome nel documento
                            If TipoOffice = 2 Then
                                ClsOffice.wrd_InsertFormFieldHiddenOO(Valore, "VenereStOrig==0")
                                ClsOffice.wrd_MoveCursorRight()
                                ClsOffice.wrd_InsertFormFieldHiddenOO(ValoreDef, "VenereStOrig==1")
                                ' The second hidden field is marked hidden only when the check for
                                ' "VenereStOrig" with "0" returns True.
                                If ClsOffice.wrd_HasFormFieldHiddenOO("VenereStOrig", "0") Then ClsOffice.wrd_SetHiddenToFormField(0, True)
                            Else
                                ClsOffice.wrd_MoveCursorRight()
                                ' The paired name is built by upper-casing and then replacing, so
                                ' the match always hits. For example, "Omissis_Oabc" becomes
                                ' "OMISSIS_OABC" and then "Omissis_CABC".
                                ClsOffice.wrd_InsertFormField(Replace(UCase(NomeCampo), "OMISSIS_O", "Omissis_C"), ValoreDef, False)
                            End If
                            'FINE
                        End If
                    Else
                        'Inserimento Campo
                        MsgErr = "Inserimento Campo"
                        ' Generic case: a visible form field with the value argument left at its
                        ' default.
                        ClsOffice.wrd_InsertFormField(NomeCampo, , False)

                    End If
                ' Item text starting with "@" or "#" is written as plain text under its trimmed
                ' name. Any other text goes through name resolution and becomes a form field.
                Case "SELENE"

                    MsgErr = "Attivazione Documento Word"
                    AttivaDoc()

                    MsgErr = "Scrivo variabile Selene"

                    ' SubItems(0) is the item's own text, so this tests the untrimmed list text,
                    ' not NomeCampo.
                    If Not Me.LstCampi.SelectedItems(0).SubItems(0).Text.StartsWith("@") AndAlso Not Me.LstCampi.SelectedItems(0).SubItems(0).Text.StartsWith("#") Then

                        'termino inserimento segnalibro
                        NomeCampo = ClsOffice.wrd_FindFreeNameForFormField(NomeCampo)

                        MsgErr = "Inserimento Campo"
                        ClsOffice.wrd_InsertFormField(NomeCampo)


                    Else

                        ClsOffice.wrd_WriteText(NomeCampo)

                    End If


                ' Same rule as SELENE.
                Case "PIRANHA"
                    MsgErr = "Attivazione Documento Word"
                    AttivaDoc()

                    MsgErr = "Scrivo variabile Piranha"

                    If Not Me.LstCampi.SelectedItems(0).SubItems(0).Text.StartsWith("@") AndAlso Not Me.LstCampi.SelectedItems(0).SubItems(0).Text.StartsWith("#") Then

                        'termino inserimento segnalibro
                        NomeCampo = ClsOffice.wrd_FindFreeNameForFormField(NomeCampo)

                        MsgErr = "Inserimento Campo"
                        ClsOffice.wrd_InsertFormField(NomeCampo)

                    Else

                        ClsOffice.wrd_WriteText(NomeCampo)

                    End If

                ' Same rule as SELENE.
                Case "ESATUR"
                    MsgErr = "Attivazione Documento Word"
                    AttivaDoc()

                    MsgErr = "Scrivo variabile Esatur"

                    If Not Me.LstCampi.SelectedItems(0).SubItems(0).Text.StartsWith("@") AndAlso Not Me.LstCampi.SelectedItems(0).SubItems(0).Text.StartsWith("#") Then

                        'termino inserimento segnalibro
                        NomeCampo = ClsOffice.wrd_FindFreeNameForFormField(NomeCampo)

                        MsgErr = "Inserimento Campo"
                        ClsOffice.wrd_InsertFormField(NomeCampo)
                    Else

                        ClsOffice.wrd_WriteText(NomeCampo)

                    End If

                ' Here the second column decides instead. A "*" prefix gives a form field, and
                ' anything else gives a field inserted at the selection.
                Case "SESAMO"
                    MsgErr = "Attivazione Documento Word"
                    AttivaDoc()

                    If Me.LstCampi.SelectedItems(0).SubItems(1).Text.StartsWith("*") Then

                        'termino inserimento segnalibro
                        NomeCampo = ClsOffice.wrd_FindFreeNameForFormField(NomeCampo)

                        MsgErr = "Inserimento Campo"
                        ClsOffice.wrd_InsertFormField(NomeCampo)

                    Else

                        MsgErr = "Scrivo variabile Sesamo"

                        'vengono utilizzati solo campi lista
                        Dim rng As Object = ClsOffice.ObjWordApp.Selection.Range
                        ' Inserts a field of type 59 whose code is the quoted name, and sets its
                        ' displayed result to "-----".
                        ClsOffice.ObjWordApp.ActiveDocument.Fields.Add(Range:=rng, Type:=59, Text:=Chr(34) & NomeCampo & Chr(34)).Result.Text = "-----"

                    End If

                ' Always writes the name as plain text, with no name resolution.
                Case "URANO"
                    MsgErr = "Attivazione Documento Word"
                    AttivaDoc()

                    MsgErr = "Scrivo variabile Urano"

                    ClsOffice.wrd_WriteText(NomeCampo)


                ' Same rule as SELENE.
                Case "GEOSIS"
                    MsgErr = "Attivazione Documento Word"
                    AttivaDoc()

                    MsgErr = "Scrivo variabile Geosis"

                    If Not Me.LstCampi.SelectedItems(0).SubItems(0).Text.StartsWith("@") AndAlso Not Me.LstCampi.SelectedItems(0).SubItems(0).Text.StartsWith("#") Then

                        'termino inserimento segnalibro
                        NomeCampo = ClsOffice.wrd_FindFreeNameForFormField(NomeCampo)

                        MsgErr = "Inserimento Campo"
                        ClsOffice.wrd_InsertFormField(NomeCampo)
                    Else

                        ClsOffice.wrd_WriteText(NomeCampo)

                    End If

                Case Else
                    ' The name is resolved before the document is activated, the reverse of the
                    ' VENERE order.
                    NomeCampo = ClsOffice.wrd_FindFreeNameForFormField(NomeCampo)
                    MsgErr = "Attivazione Documento Word"
                    AttivaDoc()
                    MsgErr = "Inserimento Campo"
                    ClsOffice.wrd_InsertFormField(NomeCampo)
            End Select
            ' Reactivates the document after every branch, including those that opened FrmOmissis.
            MsgErr = "Attivazione Documento Word"
            AttivaDoc()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' Reports the step held in MsgErr.
            VisualizzaErrori(Me.Name, "LstCampi_DoubleClick", 0, MsgErr)
        End Try
    End Sub
    ''' <summary>
    ''' Closes any open files first; if ChiudiTuttiFile returns False, closing is cancelled and no
    ''' state is touched.
    ''' </summary>
    Private Sub FrmTestiBase_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Trim(PathFileAperto) <> "" Then
                If Not ChiudiTuttiFile() Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            ' Shows the waiting panel and pumps messages so it appears before Word or Excel is
            ' shut down.
            Me.lblAttesaCaricamento.Text = "CHIUSURA IN CORSO...."
            Me.lblAttesaDett.Text = ""
            Me.PnlAttesa.Visible = True
            Application.DoEvents()
            ' Only the application whose panel is visible is quit.
            If Me.PnlWord.Visible Then
                QuitWord()
            ElseIf Me.PnlExcel.Visible Then
                QuitExcel()
            End If

            'ripristino la stampante predefinita
            If UCase(GestioneStampante.DefaultPrinterName()) <> UCase(StampantePredefinitaAvvio) And StampantePredefinitaAvvio <> "" Then
                ' Restores the default printer found at startup when it was changed, comparing
                ' names case-insensitively. The startup name is then cleared so the restore runs
                ' once.
                GestioneStampante.SetDefaultPrinter(StampantePredefinitaAvvio)
                StampantePredefinitaAvvio = ""
            End If

            ' Clears the session globals, including the web service user and password, so the next
            ' session starts empty.
            LinkProceduraWEB = ""
            TipoProcedura = ""
            TipoFunzione = ""
            PathTestoWEB = ""
            IDSessionLogin = ""
            CodEnte = ""
            CodAmbiente = ""
            RagSociale = ""
            RespLink = ""

            WSNuovoMetodo = False

            TipoOffice = 0
            UserWs = ""
            PasswordWs = ""
    
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "FrmTestiBase_FormClosing")
        End Try
    End Sub
    ''' <summary>
    ''' Only the first column sorts. From no sorting or descending order, a click gives ascending
    ''' order; from ascending, it gives descending.
    ''' </summary>
    Private Sub LstTestiBase_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LstTestiBase.ColumnClick
        Try
            If e.Column = 0 Then
                If LstTestiBase.Sorting <> SortOrder.Ascending Then
                    LstTestiBase.Sorting = SortOrder.Ascending
                Else
                    LstTestiBase.Sorting = SortOrder.Descending
                End If
            End If
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "LstTestiBase_ColumnClick")
        End Try
    End Sub
    ''' <summary>
    ''' Same toggle as LstTestiBase, applied to the field list.
    ''' </summary>
    Private Sub LstCampi_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LstCampi.ColumnClick
        Try
            If e.Column = 0 Then
                If LstCampi.Sorting <> SortOrder.Ascending Then
                    LstCampi.Sorting = SortOrder.Ascending
                Else
                    LstCampi.Sorting = SortOrder.Descending
                End If
            End If
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "LstCampi_ColumnClick")
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the two boxes exclusive. Unchecking the other box raises its handler, which finds only
    ''' one box checked and stops, so the handlers do not loop. The guidance message is shown once,
    ''' at the first change of either box, including an uncheck.
    ''' </summary>
    Private Sub CkNascosto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkNascosto.CheckedChanged
        Try
            If Me.CkNascosto.Checked AndAlso Me.CkVisibile.Checked Then
                Me.CkVisibile.Checked = False
            End If
            If VediMsgTestoNascostoVisibile Then
                VediMsgTestoNascostoVisibile = False
                MsgBox("Utilizzare queste 2 spunte solamente se serve far comparire la variabile in particolari occasioni (Stampa Copia/Originale)", MsgBoxStyle.Information, ProcPerMsg)
            End If
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CkNascosto_CheckedChanged")
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of CkNascosto_CheckedChanged; it shares the same one-time flag but uses the
    ''' exclamation icon.
    ''' </summary>
    Private Sub CkVisibile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkVisibile.CheckedChanged
        Try
            If Me.CkVisibile.Checked AndAlso Me.CkNascosto.Checked Then
                Me.CkNascosto.Checked = False
            End If
            If VediMsgTestoNascostoVisibile Then
                VediMsgTestoNascostoVisibile = False
                MsgBox("Utilizzare queste 2 spunte Solamente se serve far comparire la variabile in particolari occasioni (Stampa Copia/Originale)", MsgBoxStyle.Exclamation, ProcPerMsg)
            End If
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CkVisibile_CheckedChanged")
        End Try
    End Sub
#End Region
 
#End Region

 
End Class
