' Builds header-and-field tables inside the open word-processing document through ClsOffice, and
' drives the form's preview toggle and startup text selection. Each table routine inserts a
' two-row table, writes the captions across the first row, walks the cursor back to the first cell
' of the second row and then drops one named form field per column. Every cursor step relies on
' the cursor position left by the step before it, so the call order inside each routine must be
' kept as is. TipoOffice changes both the cursor stepping and the second argument passed to
' wrd_InsertFormField.
Imports TalveTo.ClsGartevexOffice
Imports System.Data.SqlClient
Partial Public Class FrmTestiBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Produces a seven-column table named "VenereAllegati" whose second row holds the Comu_*
    ''' fields.
    ''' </summary>
    Private Sub DisegnaTabellaComunicazioni()
        Dim ProgrField As String
        ' Holds a label for the step being run, so the error report names the last stage reached
        ' before a failure.
        Dim ControllaComunica As String = ""

        Try
            ControllaComunica = "Griglia Comunicazioni: Disegno griglia su Documento"
            ' Two rows by seven columns; the header loop below must write exactly seven captions
            ' to stay in step with this size.
            ClsOffice.wrd_InsertTable(2, 7, "VenereAllegati")

            ControllaComunica = "Griglia Comunicazioni: Scrittura Intestazione"
            ' Captions are written left to right, one MoveCursorRight between cells, so six moves
            ' cover seven columns.
            ClsOffice.wrd_WriteText("Progressivo")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("Oggetto")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("CodiceOrgano")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("Descrizione")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("Ufficio")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("Esecutività")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("Eseguibilità")
            ' Under TipoOffice 1 each cell is closed with one extra right step, here after the
            ' last caption and below after every field.
            If TipoOffice = 1 Then ClsOffice.wrd_MoveCursorRight()


            ControllaComunica = "Griglia Comunicazioni: Posizionamento sulla Seconda Riga"
            ' With the cursor on the last header column, moving down and then left six times
            ' (columns minus one) lands in column 1 of the second row, where the first field must
            ' go.
            ClsOffice.wrd_MoveCursorDown()
            ClsOffice.wrd_MoveCursorLeft()
            ClsOffice.wrd_MoveCursorLeft()
            ClsOffice.wrd_MoveCursorLeft()
            ClsOffice.wrd_MoveCursorLeft()
            ClsOffice.wrd_MoveCursorLeft()
            ClsOffice.wrd_MoveCursorLeft()

            ControllaComunica = "Griglia Comunicazioni: Inserimento Campi"
            ' Under TipoOffice 2 the field name is also passed as the second argument; otherwise
            ' an empty string is passed.
            If TipoOffice = 2 Then ProgrField = "Comu_Punto" Else ProgrField = ""
            ' The field names are the same for both TipoOffice values; only the second argument
            ' changes.
            ClsOffice.wrd_InsertFormField("Comu_Punto", ProgrField, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 2 Then ProgrField = "Comu_Ogge" Else ProgrField = ""
            ClsOffice.wrd_InsertFormField("Comu_Ogge", ProgrField, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 2 Then ProgrField = "Comu_CodOrg" Else ProgrField = ""
            ClsOffice.wrd_InsertFormField("Comu_CodOrg", ProgrField, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 2 Then ProgrField = "Comu_DescrOrg" Else ProgrField = ""
            ClsOffice.wrd_InsertFormField("Comu_DescrOrg", ProgrField, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 2 Then ProgrField = "Comu_Uffi" Else ProgrField = ""
            ClsOffice.wrd_InsertFormField("Comu_Uffi", ProgrField, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 2 Then ProgrField = "Comu_Esec" Else ProgrField = ""
            ClsOffice.wrd_InsertFormField("Comu_Esec", ProgrField, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 2 Then ProgrField = "Comu_Eseg" Else ProgrField = ""
            ClsOffice.wrd_InsertFormField("Comu_Eseg", ProgrField, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then ClsOffice.wrd_MoveCursorRight()
        Catch Ex As Exception
            ' Any failure stops the remaining steps, so the table may be left partly filled; the
            ' label tells which stage failed.
            VisualizzaErrori(Me.Name, "DisegnaTabellaComunicazioni", 0, ControllaComunica)
        End Try
    End Sub

    ''' <summary>
    ''' Same layout as the communications table but with five columns: five captions, four left
    ''' moves and five ARS_ConFirma* fields.
    ''' </summary>
    Private Sub DisegnaTabellaFirmatari()
        Dim ProgrField As String
        Dim ControllaFirmatari As String = ""

        Try
            ControllaFirmatari = "Griglia Firmatari: Disegno griglia su Documento"
            ' Two rows by five columns, named "VenereFirmatari".
            ClsOffice.wrd_InsertTable(2, 5, "VenereFirmatari")

            ControllaFirmatari = "Griglia Firmatari: Scrittura Intestazione"
            ClsOffice.wrd_WriteText("Firmata da:")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("Il:")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("Nato/a il:")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("Codice Fiscale:")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("Certificato da:")
            If TipoOffice = 1 Then ClsOffice.wrd_MoveCursorRight()

            ControllaFirmatari = "Griglia Firmatari: Posizionamento sulla Seconda Riga"
            ' Four left moves after the down step, since the table has five columns (5 − 1 = 4).
            ClsOffice.wrd_MoveCursorDown()
            ClsOffice.wrd_MoveCursorLeft()
            ClsOffice.wrd_MoveCursorLeft()
            ClsOffice.wrd_MoveCursorLeft()
            ClsOffice.wrd_MoveCursorLeft()

            ControllaFirmatari = "Griglia Firmatari: Inserimento Campi"
            ' Field order must match the caption order above, so each field sits under its
            ' heading.
            If TipoOffice = 2 Then ProgrField = "ARS_ConFirmaNome" Else ProgrField = ""
            ClsOffice.wrd_InsertFormField("ARS_ConFirmaNome", ProgrField, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 2 Then ProgrField = "ARS_ConFirmaData" Else ProgrField = ""
            ClsOffice.wrd_InsertFormField("ARS_ConFirmaData", ProgrField, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 2 Then ProgrField = "ARS_ConFirmaNasc" Else ProgrField = ""
            ClsOffice.wrd_InsertFormField("ARS_ConFirmaNasc", ProgrField, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 2 Then ProgrField = "ARS_ConFirmaCF" Else ProgrField = ""
            ClsOffice.wrd_InsertFormField("ARS_ConFirmaCF", ProgrField, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 2 Then ProgrField = "ARS_ConFirmaCert" Else ProgrField = ""
            ClsOffice.wrd_InsertFormField("ARS_ConFirmaCert", ProgrField, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then ClsOffice.wrd_MoveCursorRight()
        Catch Ex As Exception
            VisualizzaErrori(Me.Name, "DisegnaTabellaFirmatari", 0, ControllaFirmatari)
        End Try
    End Sub

    ''' <summary>
    ''' When PathTestoWEB is set on opening, selects the list row whose third column matches it and
    ''' opens that text as if the row had been double-clicked.
    ''' </summary>
    Private Sub FrmTestiBase_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            ' A blank or whitespace-only path skips the search entirely.
            If Trim(PathTestoWEB) <> "" Then
                For MyIndex As Integer = 0 To LstTestiBase.Items.Count - 1
                    ' Comparison trims and uppercases both sides, so " a.doc" and "A.DOC" match; a
                    ' row with fewer than three subitems raises an error that the Catch reports.
                    If Trim(UCase(LstTestiBase.Items(MyIndex).SubItems.Item(2).Text)) = Trim(UCase(PathTestoWEB)) Then
                        LstTestiBase.Items(MyIndex).Selected = True
                        ' The double-click handler is called directly with Nothing for sender and
                        ' arguments; only the first matching row is opened because of the Exit
                        ' For.
                        LstTestiBase_DoubleClick(Nothing, Nothing)
                        Exit For
                    End If
                Next
            End If
        Catch Ex As Exception
            VisualizzaErrori(Me.Name, "FrmTestiBase_Shown", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Toggles print preview on and off, tracking the current state only through the button
    ''' caption.
    ''' </summary>
    Private Sub CmdAnteprima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnteprima.Click
        Try
            ' Does nothing unless the document panel is visible and TipoProcedura is "SESAMO".
            If PnlWord.Visible = True AndAlso TipoProcedura = "SESAMO" Then
                ' The caption text is the state flag: changing either caption string here or below
                ' breaks the toggle.
                If cmdAnteprima.Text = "Anteprima" Then
                    cmdAnteprima.Text = "Chiudi Anteprima"
                    ClsOffice.wrd_PreviewDocument()
                    ' FormatoTesto 2 selects the A4 printer name; every other value, including 0,
                    ' selects the other printer.
                    Select Case FormatoTesto
                        Case 2 : GestioneStampante.SetDefaultPrinter("STAMPANTE ATTI A4 STATO CIVILE")
                        Case Else : GestioneStampante.SetDefaultPrinter("STAMPANTE ATTI STATO CIVILE")
                    End Select
                    ' Under TipoOffice 1 the Word object model is reached directly to show the
                    ' first shape of the active document, if it has any.
                    If TipoOffice = 1 Then
                        If ClsOffice.ObjWordApp.ActiveDocument.Shapes.Count > 0 Then
                            ClsOffice.ObjWordApp.ActiveDocument.Shapes(1).Visible = True
                        End If
                    End If
                Else
                    ' Leaving preview: the caption is reset first, so the next click enters
                    ' preview again.
                    cmdAnteprima.Text = "Anteprima"
                    ' The printer saved at startup is restored only when one was recorded; an
                    ' empty value leaves the preview printer as default.
                    If StampantePredefinitaAvvio <> "" Then
                        GestioneStampante.SetDefaultPrinter(StampantePredefinitaAvvio)
                    End If
                    ' Under TipoOffice 1 preview is closed through the Word document and its first
                    ' shape is hidden again.
                    If TipoOffice = 1 Then
                        ClsOffice.ObjWordApp.ActiveDocument.ClosePrintPreview()
                        If ClsOffice.ObjWordApp.ActiveDocument.Shapes.Count > 0 Then
                            ClsOffice.ObjWordApp.ActiveDocument.Shapes(1).Visible = False
                        End If
                    Else
                        ' Otherwise wrd_PreviewDocument is called a second time, the same call
                        ' used to enter preview.
                        ClsOffice.wrd_PreviewDocument()
                    End If
                End If
            End If
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdAnteprima_Click", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Three-column variant for the Post_* fields, named "VenereAtti", with two left moves to reach
    ''' the first cell of the second row.
    ''' </summary>
    Private Sub DisegnaTabellaAtti()
        Dim ProgrField As String
        Dim ControllaAtti As String = ""

        Try
            ControllaAtti = "Griglia Comunicazioni: Disegno griglia su Documento"
            ' Two rows by three columns; three captions and three fields must match this count.
            ClsOffice.wrd_InsertTable(2, 3, "VenereAtti")

            ControllaAtti = "Griglia Atti: Scrittura Intestazione"
            ClsOffice.wrd_WriteText("Data")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("N.")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("Oggetto")
            If TipoOffice = 1 Then ClsOffice.wrd_MoveCursorRight()

            ControllaAtti = "Griglia Atti: Posizionamento sulla Seconda Riga"
            ' Down, then 3 − 1 = 2 left moves, puts the cursor under "Data".
            ClsOffice.wrd_MoveCursorDown()
            ClsOffice.wrd_MoveCursorLeft()
            ClsOffice.wrd_MoveCursorLeft()

            ControllaAtti = "Griglia Atti: Inserimento Campi"
            ' Date, number and subject fields follow the caption order Data, N., Oggetto.
            If TipoOffice = 2 Then ProgrField = "Post_DataAtt" Else ProgrField = ""
            ClsOffice.wrd_InsertFormField("Post_DataAtt", ProgrField, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 2 Then ProgrField = "Post_NumeAtt" Else ProgrField = ""
            ClsOffice.wrd_InsertFormField("Post_NumeAtt", ProgrField, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 2 Then ProgrField = "Post_Ogge" Else ProgrField = ""
            ClsOffice.wrd_InsertFormField("Post_Ogge", ProgrField, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then ClsOffice.wrd_MoveCursorRight()
        Catch Ex As Exception
            ' Reports the routine name and the stage label reached, as the other table routines
            ' do.
            VisualizzaErrori(Me.Name, "DisegnaTabellaAtti", 0, ControllaAtti)
        End Try
    End Sub
End Class
