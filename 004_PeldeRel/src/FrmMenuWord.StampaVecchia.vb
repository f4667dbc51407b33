' Prepares the open document for printing as an original or as a copy, by showing or hiding form
' fields according to their name prefix, and can put special input fields back to their initial
' values. Two document back ends are handled. When TipoOffice is 2, fields are walked through the
' UNO text-field enumeration and identified by their Hint. Otherwise, form fields are read by
' 1-based position through ClsOffice. The shared NomeSegnalibro field holds the name of the field
' being inspected, and each routine reports its failures through VisualizzaErrori instead of
' raising them.
Imports TalveTo

Partial Public Class FrmMenuWord
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts back the initial content of each UNO input field whose Hint starts with TestoNascosto,
    ''' Omissis_C, TestoVisibile, Omissis_O, "n" or "v", taking the value from
    ''' DammiValoreInizialeSegnalibro keyed by that Hint; fields of other kinds or with other hints
    ''' are left as they are.
    ''' </summary>
    Private Sub ReimpostaValoriOriginaliACampiSpeciali()
        Try
            Dim enumVar As Object  'object variable declared as object.
            Dim myXCell As Object
            ' The enumeration is late bound and consumed once, element by element, through
            ' hasMoreElements and nextElement.
            enumVar = ClsOffice.ObjWordDoc.getTextFields.createEnumeration

            If Not enumVar Is Nothing Then
                Do While enumVar.hasMoreElements
                    myXCell = enumVar.nextElement
                    ' Only input fields are considered, because their Hint is what serves as the
                    ' field's name here.
                    If myXCell.supportsService("com.sun.star.text.TextField.Input") Then
                        NomeSegnalibro = myXCell.getPropertyValue("Hint")
                        ' Mid with a length longer than the string returns the whole string, so
                        ' short hints just fail the comparison without an error; all four branches
                        ' perform the same reset, and the single-letter prefixes are only tested
                        ' when none of the longer ones matched.
                        If Mid(NomeSegnalibro, 1, 13) = "TestoNascosto" Or Mid(NomeSegnalibro, 1, 9) = "Omissis_C" Then
                            myXCell.setPropertyValue("Content", DammiValoreInizialeSegnalibro(NomeSegnalibro))
                            ' Text fields are refreshed after every single change so the restored
                            ' content shows at once.
                            ClsOffice.ObjWordDoc.TextFields.Refresh()
                        ElseIf Mid(NomeSegnalibro, 1, 13) = "TestoVisibile" Or Mid(NomeSegnalibro, 1, 9) = "Omissis_O" Then
                            myXCell.setPropertyValue("Content", DammiValoreInizialeSegnalibro(NomeSegnalibro))
                            ClsOffice.ObjWordDoc.TextFields.Refresh()
                        ElseIf Mid(NomeSegnalibro, 1, 1) = "n" Then 'Numeri
                            myXCell.setPropertyValue("Content", DammiValoreInizialeSegnalibro(NomeSegnalibro))
                            ClsOffice.ObjWordDoc.TextFields.Refresh()
                        ElseIf Mid(NomeSegnalibro, 1, 1) = "v" Then 'Variabili
                            myXCell.setPropertyValue("Content", DammiValoreInizialeSegnalibro(NomeSegnalibro))
                            ClsOffice.ObjWordDoc.TextFields.Refresh()
                        End If
                    End If
                Loop
            End If
            myXCell = Nothing
            enumVar = Nothing
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "ReimpostaValoriOriginaliACampiSpeciali", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Switches the document between original (Index 0) and copy (Index 1): fields are hidden or
    ''' shown by name prefix, "Originale" or "Copia" goes into the field whose name contains
    ''' OrigCopia, and a publication sentence goes into the field containing FrasePubb. Any other
    ''' Index changes no visibility and writes empty strings into those two fields when they exist.
    ''' </summary>
    Private Sub Stampa_OLD(ByVal Index As Integer)
        Dim ApriCopia As Boolean, stNomeCampo As String, stValoreCampoCopia As String
        Dim ApriFrasePubb As Boolean, stNomeCampoFrasePubb As String, stValoreFrasePubb As String
        Dim varData_Da As Object, varData_A As Object

        ' TipoEnt names the current stage and is appended to the error message, so each phase sets
        ' it before work that can fail.
        Dim TipoEnt As String = ""
        Try
            TipoEnt = ""
            Dim enumVar As Object, myXCell As Object
            stNomeCampo = "" : stValoreCampoCopia = "" : stNomeCampoFrasePubb = "" : stValoreFrasePubb = ""
            ' Screen updating is switched off for the field walk and switched back on both at the
            ' end and in the Catch, so an error does not leave the display frozen.
            If TipoOffice = 1 Then
                ClsOffice.ObjWordApp.ScreenUpdating = False
            End If
            ApriCopia = False
            ApriFrasePubb = False
            ' Revision display is only adjusted when the document is both read-only and protected.
            If ClsOffice.wrd_IsDocReadOnly And ClsOffice.wrd_IsDocProtected Then
                NascondiRevisioniDoc()
            End If
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            TipoEnt = "Conteggio Campi Modulo"
            NumCampi = ClsOffice.wrd_GetFormFieldsCount()
            TipoEnt = "Scorrimento Campi Modulo"

            varData_Da = Nothing : varData_A = Nothing
            If TipoOffice = 2 Then
                PBComposizione.Minimum = 0
                ' With no fields the maximum falls back to 1, so the progress bar never gets an
                ' empty range.
                If NumCampi > 0 Then
                    PBComposizione.Maximum = NumCampi
                Else
                    PBComposizione.Maximum = 1
                End If
                PBComposizione.Value = 0
                ' In the UNO branch only the field at index 0 is toggled, and only when a hidden
                ' field named VenereStOrig exists; the per-prefix toggling below happens only in
                ' the other branch.
                If ClsOffice.wrd_HasFormFieldHiddenOO("VenereStOrig", "0") = True Then

                    If Index = 0 Then 'Originale
                        ClsOffice.wrd_SetHiddenToFormField(0, True)
                    ElseIf Index = 1 Then 'Copia
                        ClsOffice.wrd_SetHiddenToFormField(0, False)
                    End If
                End If
                enumVar = ClsOffice.ObjWordDoc.getTextFields.createEnumeration

                If Not enumVar Is Nothing Then
                    Do While enumVar.hasMoreElements
                        myXCell = enumVar.nextElement
                        If myXCell.supportsService("com.sun.star.text.TextField.Input") Then
                            NomeSegnalibro = myXCell.getPropertyValue("Hint")
                            TipoEnt = "Scorrimento Campo Modulo: " & NomeSegnalibro
                            ' Only one name is kept for OrigCopia and one for FrasePubb, so if
                            ' several fields match, the last one met is the one written later.
                            If InStr(NomeSegnalibro, "OrigCopia") <> 0 Then 'aggiorno Origin/Copia
                                ApriCopia = True
                                stNomeCampo = NomeSegnalibro

                            End If

                            If InStr(NomeSegnalibro, "FrasePubb") <> 0 Then 'aggiorno Frase di pubblicazione
                                ApriFrasePubb = True
                                stNomeCampoFrasePubb = NomeSegnalibro
                            End If
                            ' Period start and end are kept only when the trimmed content is
                            ' non-empty and a valid date; the raw content is stored and converted
                            ' later by DateDiff.
                            If InStr(NomeSegnalibro, "_Iniz_P") > 0 Then
                                If Trim(myXCell.getPropertyValue("Content")) <> "" Then
                                    If IsDate(Trim(myXCell.getPropertyValue("Content"))) Then
                                        varData_Da = myXCell.getPropertyValue("Content")
                                    End If
                                End If
                            End If
                            If InStr(NomeSegnalibro, "_Fine_P") > 0 Then
                                If Trim(myXCell.getPropertyValue("Content")) <> "" Then
                                    If IsDate(Trim(myXCell.getPropertyValue("Content"))) Then
                                        varData_A = myXCell.getPropertyValue("Content")
                                    End If
                                End If
                            End If
                        End If
                    Loop
                End If
                myXCell = Nothing
                enumVar = Nothing
            Else
                ' Form fields are addressed by 1-based position up to the count read above.
                For y As Integer = 1 To NumCampi
                    NomeSegnalibro = ClsOffice.wrd_GetNameFormField(y)
                    TipoEnt = "Scorrimento Campo Modulo: " & NomeSegnalibro
                    If InStr(NomeSegnalibro, "OrigCopia") <> 0 Then 'aggiorno Origin/Copia
                        ApriCopia = True
                        stNomeCampo = NomeSegnalibro
                    End If

                    If InStr(NomeSegnalibro, "FrasePubb") <> 0 Then 'aggiorno Frase di pubblicazione
                        ApriFrasePubb = True
                        stNomeCampoFrasePubb = NomeSegnalibro
                    End If
                    If InStr(NomeSegnalibro, "_Iniz_P") > 0 Then
                        If Trim(ClsOffice.wrd_GetValueFormField(y)) <> "" Then
                            If IsDate(Trim(ClsOffice.wrd_GetValueFormField(y))) Then
                                varData_Da = ClsOffice.wrd_GetValueFormField(y)
                            End If
                        End If
                    End If
                    If InStr(NomeSegnalibro, "_Fine_P") > 0 Then
                        If Trim(ClsOffice.wrd_GetValueFormField(y)) <> "" Then
                            If IsDate(Trim(ClsOffice.wrd_GetValueFormField(y))) Then
                                varData_A = ClsOffice.wrd_GetValueFormField(y)
                            End If
                        End If
                    End If
                    ' TestoNascosto/Omissis_C, TestoCopiaST and "n" fields are hidden on the
                    ' original and shown on the copy; TestoVisibile/Omissis_O and "v" fields work
                    ' the other way round; TestoCopiaAlbo is hidden in both. Each field is
                    ' selected before its hidden state is set.
                    If Mid(NomeSegnalibro, 1, 13) = "TestoNascosto" Or Mid(NomeSegnalibro, 1, 9) = "Omissis_C" Then
                        TipoEnt = "Selezione Campo Modulo: " & NomeSegnalibro
                        ClsOffice.wrd_SelectFormField(y)
                        Select Case Index 'Default
                            Case 0 'Origianle
                                ClsOffice.wrd_SetHiddenToFormField(y, True)
                            Case 1 'Copia
                                ClsOffice.wrd_SetHiddenToFormField(y, False)
                        End Select
                    ElseIf Mid(NomeSegnalibro, 1, 13) = "TestoVisibile" Or Mid(NomeSegnalibro, 1, 9) = "Omissis_O" Then
                        TipoEnt = "Selezione Campo Modulo: " & NomeSegnalibro
                        ClsOffice.wrd_SelectFormField(y)
                        Select Case Index 'Default
                            Case 0 'Origianle
                                ClsOffice.wrd_SetHiddenToFormField(y, False)
                            Case 1 'Copia
                                ClsOffice.wrd_SetHiddenToFormField(y, True)
                        End Select
                    ElseIf Mid(NomeSegnalibro, 1, 14) = "TestoCopiaAlbo" Then
                        TipoEnt = "Selezione Campo Modulo: " & NomeSegnalibro
                        ClsOffice.wrd_SelectFormField(y)
                        ClsOffice.wrd_SetHiddenToFormField(y, True)
                    ElseIf Mid(NomeSegnalibro, 1, 12) = "TestoCopiaST" Then
                        TipoEnt = "Selezione Campo Modulo: " & NomeSegnalibro
                        ClsOffice.wrd_SelectFormField(y)
                        Select Case Index 'Default
                            Case 0 'Origianle
                                ClsOffice.wrd_SetHiddenToFormField(y, True)
                            Case 1 'Copia
                                ClsOffice.wrd_SetHiddenToFormField(y, False)
                        End Select
                    ElseIf Mid(NomeSegnalibro, 1, 1) = "n" Then 'Numeri
                        TipoEnt = "Selezione Campo Modulo: " & NomeSegnalibro
                        ClsOffice.wrd_SelectFormField(y)
                        Select Case Index 'Default
                            Case 0 'Origianle
                                ClsOffice.wrd_SetHiddenToFormField(y, True)
                            Case 1 'Copia
                                ClsOffice.wrd_SetHiddenToFormField(y, False)
                        End Select
                    ElseIf Mid(NomeSegnalibro, 1, 1) = "v" Then 'Variabili
                        TipoEnt = "Selezione Campo Modulo: " & NomeSegnalibro
                        ClsOffice.wrd_SelectFormField(y)
                        Select Case Index 'Default
                            Case 0 'Origianle
                                ClsOffice.wrd_SetHiddenToFormField(y, False)
                            Case 1 'Copia
                                ClsOffice.wrd_SetHiddenToFormField(y, True)
                        End Select

                    End If
                Next
            End If

            ' The original always states that publication took place; only the copy can say that
            ' it is still in progress.
            Select Case Index
                Case 0
                    stValoreCampoCopia = "Originale"
                    stValoreFrasePubb = "è stata pubblicata"

                Case 1 'Copia
                    stValoreCampoCopia = "Copia"
                    stValoreFrasePubb = "è stata pubblicata"
                    ' Both dates must have been found, and today must fall within the period
                    ' inclusive. For example, with a period from the 1st to the 15th of a month
                    ' and today the 10th, the DateDiff results are 9 and 5, so the sentence
                    ' changes; on the 16th the second result is -1 and the default sentence stays.
                    If Not varData_Da Is Nothing And Not varData_A Is Nothing Then
                        If DateDiff("d", varData_Da, CDate(Date.Today)) >= 0 And DateDiff("d", CDate(Date.Today), varData_A) >= 0 Then
                            stValoreFrasePubb = "è in corso di pubblicazione"
                        End If
                    End If
            End Select
            ' Values are written by the names remembered during the walk, once, after it ends, and
            ' only if such a field was found.
            If ApriCopia = True Then ClsOffice.wrd_SetValueToFormFieldByName(stNomeCampo, RTrim(stValoreCampoCopia))
            If ApriFrasePubb = True Then ClsOffice.wrd_SetValueToFormFieldByName(stNomeCampoFrasePubb, RTrim(stValoreFrasePubb))

            TipoEnt = "ScreenUpdating"
            ' Each restore step has its own empty Try so that a failure here does not skip the
            ' print option, window and focus steps that follow.
            Try
                If TipoOffice = 1 Then
                    ClsOffice.ObjWordApp.ScreenUpdating = True
                End If

            Catch exScreenUpdating As Exception
            End Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            TipoEnt = "PrintHiddenText"
            Try
                If TipoOffice = 1 Then
                    ' Hidden text is excluded from printing, so the fields hidden above do not
                    ' appear on paper.
                    ClsOffice.ObjWordApp.Options.PrintHiddenText = False
                End If
            Catch exScreenUpdating As Exception
            End Try
            TipoEnt = "Ridimensionamento"
            ' The document window is minimized and then maximized, the document is reactivated,
            ' pending messages are processed, and focus returns to this form.
            ClsOffice.wrd_SetWindowState(TalveTo.GartevexWindowState.statoMinimizzato)
            ClsOffice.wrd_SetWindowState(TalveTo.GartevexWindowState.statoMassimizzato)
            AttivaDoc()
            System.Windows.Forms.Application.DoEvents()
            Me.Focus()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            If TipoOffice = 1 Then
                ClsOffice.ObjWordApp.ScreenUpdating = True
            End If
            ' The message carries the stage from TipoEnt to show where the switch failed.
            VisualizzaErrori(Me.Name, "Stampa Orig-Copia: " & TipoEnt, 0, "")
        End Try

    End Sub
    ''' <summary>
    ''' For TipoOffice 1, clears the revision mark and colour options and stops tracking and
    ''' printing revisions while keeping them shown on screen; for either back end it then calls
    ''' AttivaWord.
    ''' </summary>
    Private Sub NascondiRevisioniDoc()
        Try

            If TipoOffice = 1 Then
                With ClsOffice.ObjWordApp.Options
                    .RevisedPropertiesMark = 0
                    .RevisedPropertiesColor = 0
                    .RevisedLinesColor = 0
                End With
                'disattivo il controllo delle revisioni
                With ClsOffice.ObjWordDoc
                    .TrackRevisions = False
                    .PrintRevisions = False
                    .ShowRevisions = True '*** 08/04/2009 ABILITATO
                End With
            End If
            AttivaWord()
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "NascondiRevisioniDoc", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Reactivates the document through AttivaDoc unless the NoAttivaWord flag is set, which lets
    ''' callers such as NascondiRevisioniDoc share a single switch.
    ''' </summary>
    Public Sub AttivaWord()
        Try
            If NoAttivaWord Then
                Exit Sub
            End If
            AttivaDoc()
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "AttivaWord", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form; an error while closing is reported instead of propagating.
    ''' </summary>
    Private Sub CmdChiudi_Click(sender As Object, e As EventArgs) Handles CmdChiudi.Click
        Try
            Me.Close()
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdChiudi_Click", 0, "")
        End Try
    End Sub

End Class
