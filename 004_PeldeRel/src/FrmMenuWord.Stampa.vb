' Prepares the open document to be printed either as the original (Index 0) or as the copy (Index
' 1). It switches form fields on or off according to how their names begin, then writes a version
' label and a publication phrase into the fields whose names contain "OrigCopia" and "FrasePubb".
' When TipoOffice is 2 the document is handled through UNO text fields: field content is blanked
' or restored, the result is exported to a temporary PDF, the special fields are reset and the PDF
' is opened. Otherwise the numbered form fields are hidden or shown, and labels on the form show
' which version is ready. The form-level NomeSegnalibro and NumCampi carry the current field name
' and the field count, and Err records the current step for the error report.
Imports TalveTo

Partial Public Class FrmMenuWord
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index 0 prepares the original and 1 the copy. In the UNO branch any value other than 0 acts
    ''' like 1. In the numbered-field branch and in the label step, only 0 and 1 are matched, so any
    ''' other value changes no hiding and writes empty labels.
    ''' </summary>
    Private Sub Stampa(ByVal Index As Integer)
        Dim Oggetto As String
        Dim Messaggio As String
        Dim FindOrigCopia As Boolean
        Dim FindFrasePubb As Boolean
        ' Start and end of the publication period. These are only read when Index is 1, to choose
        ' the phrase written into the FrasePubb field.
        Dim NuovoValorecampo01 As Object
        Dim NuovoValorecampo02 As Object

        ' Err is a step label rather than an error value; the Catch passes it to VisualizzaErrori
        ' so the report names the step that failed.
        Dim Err As String = ""

        Try
            Err = ""
            Dim ObjCampoModulo As Object
            Dim ObjEnumListaCampiModulo As Object
            Dim NomeCampoOrigCopia As String = ""

            Oggetto = ""
            Dim NomeCampoFraseAtto As String = ""

            Messaggio = ""

            ' Screen updating is switched off while the fields are edited. It is switched back on
            ' after the labels are written, and also in the Catch so a failure does not leave it
            ' off.
            If TipoOffice = 1 Then
                ClsOffice.ObjWordApp.ScreenUpdating = False
            End If

            FindOrigCopia = False
            FindFrasePubb = False

            ' Revisions are hidden only when the document is both read-only and protected.
            If ClsOffice.wrd_IsDocReadOnly And ClsOffice.wrd_IsDocProtected Then
                Err = "Nascondi Revisioni"
                Call NascondiRevisioniDoc()
            End If

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            'Conto Le Campi all'Interno del Modulo
            Err = "Conteggio Campi Modulo"
            ' NumCampi bounds the 1-based field loop in the numbered-field branch; in the UNO
            ' branch it only sets the progress bar range.
            NumCampi = ClsOffice.wrd_GetFormFieldsCount
            Err = "Scorrimento Campi Modulo"

            NuovoValorecampo01 = Nothing
            NuovoValorecampo02 = Nothing
            If TipoOffice = 2 Then
                If Trim(DataInizPubblAtto) <> "" Then
                    ' Blank or whitespace text leaves the value Nothing. Text that CDate cannot
                    ' parse throws and ends in the Catch.
                    NuovoValorecampo01 = CDate(DataInizPubblAtto)
                End If
                If Trim(DataFinePubblAtto) <> "" Then
                    NuovoValorecampo02 = CDate(DataFinePubblAtto)
                End If

                PBComposizione.Minimum = 0
                ' The maximum is kept at 1 or more so the bar still has a valid range when the
                ' document has no fields.
                If NumCampi > 0 Then
                    PBComposizione.Maximum = NumCampi
                Else
                    PBComposizione.Maximum = 1
                End If
                PBComposizione.Value = 0

                ObjEnumListaCampiModulo = ClsOffice.ObjWordDoc.getTextFields.createEnumeration()
                If Not ObjEnumListaCampiModulo Is Nothing Then
                    'cicla tra gli oggetti dell'enumerazione
                    Do While ObjEnumListaCampiModulo.hasMoreElements()
                        ObjCampoModulo = ObjEnumListaCampiModulo.nextElement()
                        ' Only input fields are examined, and their Hint property serves as the
                        ' field name.
                        If ObjCampoModulo.supportsService("com.sun.star.text.TextField.Input") Then
                            NomeSegnalibro = ObjCampoModulo.getPropertyValue("Hint")

                            Err = "Scorrimento Campo Modulo: " & NomeSegnalibro

                            ' InStr matches the marker anywhere in the name. If several fields
                            ' match, the last one found is the one written later.
                            If InStr(NomeSegnalibro, "OrigCopia") <> 0 Then
                                FindOrigCopia = True

                                NomeCampoOrigCopia = NomeSegnalibro
                            End If
                            If InStr(NomeSegnalibro, "FrasePubb") <> 0 Then
                                FindFrasePubb = True

                                NomeCampoFraseAtto = NomeSegnalibro
                            End If

                            ' Mid compares only the leading characters, so any name starting with
                            ' these prefixes matches. Hidden-text and Omissis_C fields are emptied
                            ' for the original and refilled with DammiValoreInizialeSegnalibro for
                            ' the copy; the visible ones below get the opposite treatment. The
                            ' longer prefixes are tested before the single letters "n" and "v",
                            ' which follow the same two patterns.
                            If Mid(NomeSegnalibro, 1, 13) = "TestoNascosto" Or Mid(NomeSegnalibro, 1, 9) = "Omissis_C" Then
                                Err = "Selezione Campo Modulo: " & NomeSegnalibro
                                If Index = 0 Then
                                    ObjCampoModulo.setPropertyValue("Content", "")
                                Else
                                    ObjCampoModulo.setPropertyValue("Content", DammiValoreInizialeSegnalibro(NomeSegnalibro))
                                End If
                                ' The text fields are refreshed after each change so the new
                                ' content is shown.
                                ClsOffice.ObjWordDoc.TextFields.Refresh()
                            ElseIf Mid(NomeSegnalibro, 1, 13) = "TestoVisibile" Or Mid(NomeSegnalibro, 1, 9) = "Omissis_O" Then
                                Err = "Selezione Campo Modulo: " & NomeSegnalibro
                                If Index = 0 Then
                                    ObjCampoModulo.setPropertyValue("Content", DammiValoreInizialeSegnalibro(NomeSegnalibro))
                                Else
                                    ObjCampoModulo.setPropertyValue("Content", "")
                                End If
                                ClsOffice.ObjWordDoc.TextFields.Refresh()
                            ElseIf Mid(NomeSegnalibro, 1, 1) = "n" Then
                                Err = "Selezione Campo Modulo: " & NomeSegnalibro
                                If Index = 0 Then
                                    ObjCampoModulo.setPropertyValue("Content", "")
                                Else
                                    ObjCampoModulo.setPropertyValue("Content", DammiValoreInizialeSegnalibro(NomeSegnalibro))
                                End If
                                ClsOffice.ObjWordDoc.TextFields.Refresh()
                            ElseIf Mid(NomeSegnalibro, 1, 1) = "v" Then
                                Err = "Selezione Campo Modulo: " & NomeSegnalibro
                                If Index = 0 Then
                                    ObjCampoModulo.setPropertyValue("Content", DammiValoreInizialeSegnalibro(NomeSegnalibro))
                                Else
                                    ObjCampoModulo.setPropertyValue("Content", "")
                                End If
                                ClsOffice.ObjWordDoc.TextFields.Refresh()
                            End If
                        End If
                    Loop
                End If
                ObjCampoModulo = Nothing
                ObjEnumListaCampiModulo = Nothing
            Else
                For i As Integer = 1 To NumCampi
                    NomeSegnalibro = ClsOffice.wrd_GetNameFormField(i)

                    Err = "Scorrimento Campo Modulo: " & NomeSegnalibro

                    If InStr(NomeSegnalibro, "OrigCopia") <> 0 Then
                        FindOrigCopia = True

                        NomeCampoOrigCopia = NomeSegnalibro
                    End If
                    If InStr(NomeSegnalibro, "FrasePubb") <> 0 Then
                        FindFrasePubb = True

                        NomeCampoFraseAtto = NomeSegnalibro
                    End If
                    ' A date is taken only from a field whose value is non-blank and passes
                    ' IsDate. A later matching field overwrites an earlier one, and the raw string
                    ' is kept for DateDiff to convert.
                    If InStr(NomeSegnalibro, "_Iniz_P") > 0 Then
                        If Trim(ClsOffice.wrd_GetValueFormField(i)) <> "" Then
                            If IsDate(Trim(ClsOffice.wrd_GetValueFormField(i))) Then
                                NuovoValorecampo01 = ClsOffice.wrd_GetValueFormField(i)
                            End If
                        End If
                    End If
                    If InStr(NomeSegnalibro, "_Fine_P") > 0 Then
                        If Trim(ClsOffice.wrd_GetValueFormField(i)) <> "" Then
                            If IsDate(Trim(ClsOffice.wrd_GetValueFormField(i))) Then
                                NuovoValorecampo02 = ClsOffice.wrd_GetValueFormField(i)
                            End If
                        End If
                    End If
                    ' In this branch fields are hidden rather than emptied. Each field is selected
                    ' before its hidden state is set.
                    If Mid(NomeSegnalibro, 1, 13) = "TestoNascosto" Or Mid(NomeSegnalibro, 1, 9) = "Omissis_C" Then
                        Err = "Selezione Campo Modulo: " & NomeSegnalibro
                        ClsOffice.wrd_SelectFormField(i)
                        Select Case Index
                            Case 0
                                ClsOffice.wrd_SetHiddenToFormField(i, True)
                            Case 1
                                ClsOffice.wrd_SetHiddenToFormField(i, False)
                        End Select
                    ElseIf Mid(NomeSegnalibro, 1, 13) = "TestoVisibile" Or Mid(NomeSegnalibro, 1, 9) = "Omissis_O" Then
                        Err = "Selezione Campo Modulo: " & NomeSegnalibro
                        ClsOffice.wrd_SelectFormField(i)
                        Select Case Index
                            Case 0
                                ClsOffice.wrd_SetHiddenToFormField(i, False)
                            Case 1
                                ClsOffice.wrd_SetHiddenToFormField(i, True)
                        End Select
                    ElseIf Mid(NomeSegnalibro, 1, 14) = "TestoCopiaAlbo" Then
                        Err = "Selezione Campo Modulo: " & NomeSegnalibro
                        ClsOffice.wrd_SelectFormField(i)
                        ClsOffice.wrd_SetHiddenToFormField(i, True)
                    ElseIf Mid(NomeSegnalibro, 1, 12) = "TestoCopiaST" Then
                        Err = "Selezione Campo Modulo: " & NomeSegnalibro
                        ClsOffice.wrd_SelectFormField(i)
                        Select Case Index
                            Case 0
                                ClsOffice.wrd_SetHiddenToFormField(i, True)
                            Case 1
                                ClsOffice.wrd_SetHiddenToFormField(i, False)
                        End Select
                    ElseIf Mid(NomeSegnalibro, 1, 1) = "n" Then
                        Err = "Selezione Campo Modulo: " & NomeSegnalibro
                        ClsOffice.wrd_SelectFormField(i)
                        Select Case Index
                            Case 0
                                ClsOffice.wrd_SetHiddenToFormField(i, True)
                            Case 1
                                ClsOffice.wrd_SetHiddenToFormField(i, False)
                        End Select
                    ElseIf Mid(NomeSegnalibro, 1, 1) = "v" Then
                        Err = "Selezione Campo Modulo: " & NomeSegnalibro
                        ClsOffice.wrd_SelectFormField(i)
                        Select Case Index
                            Case 0
                                ClsOffice.wrd_SetHiddenToFormField(i, False)
                            Case 1
                                ClsOffice.wrd_SetHiddenToFormField(i, True)
                        End Select
                    End If
                Next
            End If

            ' The label is "Originale" or "Copia". For the copy, the phrase changes only when both
            ' dates are known.
            Select Case Index
                Case 0
                    Oggetto = "Originale"
                    Messaggio = "è stata pubblicata"
                Case 1
                    Oggetto = "Copia"
                    Messaggio = "è stata pubblicata"
                    If NuovoValorecampo01 IsNot Nothing AndAlso NuovoValorecampo02 IsNot Nothing Then
                        ' Both bounds are inclusive. For example, with a start date 10 days ago
                        ' and an end date 5 days ahead, the diffs are 10 and 5, both 0 or more, so
                        ' the phrase says publication is in progress. If the end date was
                        ' yesterday, the second diff is -1 and the phrase stays in the past tense.
                        If DateDiff("d", NuovoValorecampo01, Date.Today) >= 0 And DateDiff("d", Date.Today, NuovoValorecampo02) >= 0 Then
                            Messaggio = "è in corso di pubblicazione"
                        End If
                    End If
            End Select

            Err = "Aggiornamento Campi"

            ' The values are written by name after the loop, so where these marker fields sit in
            ' the document does not matter.
            If FindOrigCopia = True Then
                ClsOffice.wrd_SetValueToFormFieldByName(NomeCampoOrigCopia, RTrim(Oggetto))
            End If
            If FindFrasePubb = True Then
                ClsOffice.wrd_SetValueToFormFieldByName(NomeCampoFraseAtto, RTrim(Messaggio))
            End If

            Err = "ScreenUpdating"
            ' A failure here is ignored so that the cursor, window and output steps still run.
            Try
                If TipoOffice = 1 Then
                    ClsOffice.ObjWordApp.ScreenUpdating = True
                End If
            Catch ex As Exception
            End Try

            System.Windows.Forms.Cursor.Current = Cursors.Default

            Err = "PrintHiddenText"
            Try
                If TipoOffice = 1 Then
                    ' With this option off, the fields hidden above are left out of the printout.
                    ClsOffice.ObjWordApp.Options.PrintHiddenText = False
                End If
            Catch ex As Exception
            End Try

            Err = "Ridimensionamento"
            ' The document window is minimized and then maximized before AttivaDoc runs.
            ClsOffice.wrd_SetWindowState(GartevexWindowState.statoMinimizzato)
            ClsOffice.wrd_SetWindowState(GartevexWindowState.statoMassimizzato)

            Call AttivaDoc()

            ' DoEvents lets pending window messages finish before focus returns to this form.
            System.Windows.Forms.Application.DoEvents()
            Me.Focus()

            ' No file is produced in this branch; the labels tell the user which version the
            ' document is now set up for.
            If TipoOffice = 1 Then
                System.Windows.Forms.Cursor.Current = Cursors.Default
                If Index = 0 Then
                    LblInfoTesto.Visible = True
                    LblStatoTesto.Text = "ORIGINALE"
                    LblStatoTesto.Visible = True
                Else
                    LblInfoTesto.Visible = True
                    LblStatoTesto.Text = "COPIA"
                    LblStatoTesto.Visible = True
                End If
            Else
                Dim FileOutput As String

                If Index = 0 Then
                    ' The temporary PDF sits in PathProceduraTempLavoro and is named after
                    ' PathTestoWEB, with a suffix for the version. For example, a base name of
                    ' Atto12 gives "Atto12-Testo ORIGINALE.PDF".
                    FileOutput = PathProceduraTempLavoro & "\" & NomeFileDaPercorso(PathTestoWEB, True) & "-" & "Testo ORIGINALE" & ".PDF"
                Else
                    FileOutput = PathProceduraTempLavoro & "\" & NomeFileDaPercorso(PathTestoWEB, True) & "-" & "Testo COPIA" & ".PDF"
                End If

                Err = "Creazione PDF temporaneo"
                ' The returned path replaces the requested one, and an empty result counts as
                ' failure below. The special fields are reset right after export whether or not it
                ' succeeded, because the loop above overwrote their content.
                FileOutput = ClsOffice.wrd_ExportToPDF(ClsOffice.ObjWordDoc, FileOutput, False)
                Call ReimpostaValoriOriginaliACampiSpeciali()

                System.Windows.Forms.Cursor.Current = Cursors.Default

                If FileOutput.Trim = "" Then
                    ScriviLogErrori("PDF Non creato correttamente!", "", Err, False, 0)
                    MsgBox("PDF Non creato correttamente!", vbExclamation, ProcPerMsg)
                Else
                    If Index = 0 Then
                        MsgBox("Ora verrà aperto il pdf del Documento Originale per poterlo stampare.", vbInformation, ProcPerMsg)
                    Else
                        MsgBox("Ora verrà aperto il pdf della Copia del Documento per poterlo stampare.", vbInformation, ProcPerMsg)
                    End If

                    Err = "Apertura PDF temporaneo"
                    ' Starting the PDF path opens it with whatever program is associated with the
                    ' file type.
                    Process.Start(FileOutput)
                End If
            End If
        Catch ex As Exception
            ' Screen updating is restored here too, but the wait cursor is not reset in this path.
            If TipoOffice = 1 Then
                ClsOffice.ObjWordApp.ScreenUpdating = True
            End If
            VisualizzaErrori(Me.Name, "Stampa", 0, Err)
        End Try
    End Sub

End Class
