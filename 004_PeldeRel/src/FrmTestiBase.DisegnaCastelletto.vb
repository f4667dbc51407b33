' Draws tables into the document open through ClsOffice. Each table has an optional header row of
' plain-text captions and one row of named form fields, one field per column. Every method drives
' the same shared cursor: it inserts the table, writes a cell, and steps right to the next cell.
' After the header it steps down and then back left to the first cell of the second row, so the
' number of left moves must equal the column count minus one. Field cells branch on TipoOffice:
' when it is 2 the field name is also passed as the second argument, otherwise an empty string is
' passed, and when it is 1 an extra right move follows the cell. Each method keeps the step it has
' reached in Sezione, so a caught exception is reported through VisualizzaErrori with that step
' and the table is left as far as it got.
Partial Public Class FrmTestiBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a two-row, five-column table: the header row gets five captions, and the second row
    ''' gets one form field per caption, Pare_Descrizione through Pare_Firma, in the same order as
    ''' the captions.
    ''' </summary>
    Private Sub DisegnaPareri()
        Dim Campo As String
        ' Sezione is overwritten before each block of work, so whatever it holds when an exception
        ' escapes names the last step that was started.
        Dim Sezione As String = ""
        Try

            'Disegno griglia pareri
            Sezione = "Griglia Pareri: Disegno griglia su Documento"

            ' Two rows by five columns, one column per caption below. The first caption is written
            ' with no move, so the code relies on the cursor sitting in the table's first cell
            ' after insertion.
            ClsOffice.wrd_InsertTable(2, 5, "VenerePareri")

            'Scrittura riga intestazioni
            Sezione = "Griglia Pareri: Scrittura Intestazione"
            ' The four right moves between the five captions leave the cursor in the fifth column,
            ' which the four left moves after the down move undo.
            ClsOffice.wrd_WriteText("Parere")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("Esito")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("Data")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("Il Responsabile")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("Firma")
            ' When TipoOffice is 1 the header ends with one more right move, the same extra step
            ' the field row takes after its cells.
            If TipoOffice = 1 Then
                ClsOffice.wrd_MoveCursorRight()
            End If

            'Posizionamento sulla Seconda Riga
            Sezione = "Griglia Pareri: Posizionamento sulla Seconda Riga"
            ' The code counts on the down move keeping the column: from column five, four left
            ' moves reach column one of the second row.
            ClsOffice.wrd_MoveCursorDown()
            ClsOffice.wrd_MoveCursorLeft()
            ClsOffice.wrd_MoveCursorLeft()
            ClsOffice.wrd_MoveCursorLeft()
            ClsOffice.wrd_MoveCursorLeft()

            'Disegno Elementi link nella Cella della Tabella
            Sezione = "Griglia Pareri: Inserimento Campi"

            ' When TipoOffice is 2 the field name is repeated as the second argument; any other
            ' value passes an empty string. Every field in this file follows this pattern.
            If TipoOffice = 2 Then
                Campo = "Pare_Descrizione"
            Else
                Campo = ""
            End If
            ClsOffice.wrd_InsertFormField("Pare_Descrizione", Campo, False)
            ClsOffice.wrd_MoveCursorRight()
            ' Under TipoOffice 1 each field cell is followed by two right moves instead of one,
            ' while the left-move count used to reach the row does not change with TipoOffice.
            If TipoOffice = 1 Then
                ClsOffice.wrd_MoveCursorRight()
            End If

            If TipoOffice = 2 Then
                Campo = "Pare_Esito"
            Else
                Campo = ""
            End If
            ClsOffice.wrd_InsertFormField("Pare_Esito", Campo, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then
                ClsOffice.wrd_MoveCursorRight()
            End If

            If TipoOffice = 2 Then
                Campo = "Pare_Data"
            Else
                Campo = ""
            End If
            ClsOffice.wrd_InsertFormField("Pare_Data", Campo, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then
                ClsOffice.wrd_MoveCursorRight()
            End If

            If TipoOffice = 2 Then
                Campo = "Pare_Responsabile"
            Else
                Campo = ""
            End If
            ClsOffice.wrd_InsertFormField("Pare_Responsabile", Campo, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then
                ClsOffice.wrd_MoveCursorRight()
            End If

            If TipoOffice = 2 Then
                Campo = "Pare_Firma"
            Else
                Campo = ""
            End If
            ' Unlike the four fields before it, this last field gets no TipoOffice 1 extra move
            ' after its right move.
            ClsOffice.wrd_InsertFormField("Pare_Firma", Campo, False)
            ClsOffice.wrd_MoveCursorRight()
        Catch ex As Exception
            ' Only the form name, the method name, a constant 0 and the step in Sezione reach
            ' VisualizzaErrori; the exception itself is not passed on, and cells not yet filled
            ' stay empty.
            VisualizzaErrori(Me.Name, "DisegnaPareri", 0, Sezione)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a two-row summary table whose layout depends on TipoEU: "U" gives ten columns led by
    ''' CIG, and any other value gives nine. Fields are inserted only for "U" and "E", so any other
    ''' TipoEU value leaves a nine-column table with captions and an empty second row.
    ''' </summary>
    Sub DisegnaCastelletto(TipoEU As String)
        Dim Campo As String
        Dim Sezione As String = ""
        Try

            'Disegno Castelletto
            Sezione = "Castelletto Giove: Disegno griglia su Documento"

            'Disegna Determine
            If TipoEU = "U" Then
                ' The column count must match the captions written below: "U" writes ten (CIG plus
                ' nine shared), and every other value writes nine. Nothing is passed as the third
                ' argument here, unlike the other tables.
                ClsOffice.wrd_InsertTable(2, 10, Nothing)
            Else
                ClsOffice.wrd_InsertTable(2, 9, Nothing)
            End If

            'Scrittura riga intestazioni
            Sezione = "Castelletto Giove: Scrittura Intestazione"
            ' Only the "U" layout has the CIG column, which shifts every later caption one column
            ' to the right compared with the nine-column layout.
            If TipoEU = "U" Then
                ClsOffice.wrd_WriteText("CIG")
                ClsOffice.wrd_MoveCursorRight()
            End If
            ClsOffice.wrd_WriteText("Settore")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("Anno")
            ClsOffice.wrd_MoveCursorRight()
            ' The two layouts differ in caption but not in position: Imp / Sub versus Num. here,
            ' and Voce versus Risorsa two cells later.
            If TipoEU = "U" Then
                ClsOffice.wrd_WriteText("Imp / Sub")
            Else
                ClsOffice.wrd_WriteText("Num.")
            End If
            ClsOffice.wrd_MoveCursorRight()
            ' Both branches write the same caption for this column.
            If TipoEU = "U" Then
                ClsOffice.wrd_WriteText("Codice")
            Else
                ClsOffice.wrd_WriteText("Codice")
            End If
            ClsOffice.wrd_MoveCursorRight()
            If TipoEU = "U" Then
                ClsOffice.wrd_WriteText("Voce")
            Else
                ClsOffice.wrd_WriteText("Risorsa")
            End If
            ClsOffice.wrd_MoveCursorRight()

            ClsOffice.wrd_WriteText("Cap.")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("Art.")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("Piano Fin.")
            ClsOffice.wrd_MoveCursorRight()
            ' No move follows the last caption and there is no TipoOffice 1 extra move, so the
            ' cursor stays in the last column before the down move.
            ClsOffice.wrd_WriteText("Importo €")

            'Disegno Elementi link nella Cella della Tabella

            Sezione = "Castelletto Giovei: Inserimento Campi"

            ' For "U", one down move and nine left moves take the cursor from column ten back to
            ' column one of the second row. For example, ten columns minus one gives nine.
            If TipoEU = "U" Then
                'Disegna Determine
                ClsOffice.wrd_MoveCursorDown()
                ClsOffice.wrd_MoveCursorLeft() 'GEN
                ClsOffice.wrd_MoveCursorLeft() 'DOTTEC
                ClsOffice.wrd_MoveCursorLeft() 'PREV
                ClsOffice.wrd_MoveCursorLeft() 'IMPEGNAZIONE
                ClsOffice.wrd_MoveCursorLeft() 'ACC
                ClsOffice.wrd_MoveCursorLeft() 'DOOC
                ClsOffice.wrd_MoveCursorLeft() 'RIDUZIONE
                ClsOffice.wrd_MoveCursorLeft() 'GENERICO
                ClsOffice.wrd_MoveCursorLeft() 'N_IMPEGNO

                ' The CIG field exists only in this branch. The nine Determine_ fields after it
                ' follow the captions Settore through Importo €.
                If TipoOffice = 2 Then
                    Campo = "Determine_CIG"
                Else
                    Campo = ""
                End If
                ClsOffice.wrd_InsertFormField("Determine_CIG", Campo, False)
                ClsOffice.wrd_MoveCursorRight()

                ' Here the TipoOffice 1 extra move is placed before each following field rather
                ' than after each field. The net effect matches the other tables: each field,
                ' including the last, is followed by one extra right move.
                If TipoOffice = 1 Then
                    ClsOffice.wrd_MoveCursorRight()
                End If
                If TipoOffice = 2 Then
                    Campo = "Determine_AreaGestio"
                Else
                    Campo = ""
                End If
                ClsOffice.wrd_InsertFormField("Determine_AreaGestio", Campo, False)
                ClsOffice.wrd_MoveCursorRight()


                If TipoOffice = 1 Then
                    ClsOffice.wrd_MoveCursorRight()
                End If
                If TipoOffice = 2 Then
                    Campo = "Determine_AnnoImpegn"
                Else
                    Campo = ""
                End If
                ClsOffice.wrd_InsertFormField("Determine_AnnoImpegn", Campo, False)
                ClsOffice.wrd_MoveCursorRight()


                If TipoOffice = 1 Then
                    ClsOffice.wrd_MoveCursorRight()
                End If
                If TipoOffice = 2 Then
                    Campo = "Determine_NumImpESub"
                Else
                    Campo = ""
                End If
                ClsOffice.wrd_InsertFormField("Determine_NumImpESub", Campo, False)
                ClsOffice.wrd_MoveCursorRight()

                If TipoOffice = 1 Then
                    ClsOffice.wrd_MoveCursorRight()
                End If
                If TipoOffice = 2 Then
                    Campo = "Determine_CodiceV"
                Else
                    Campo = ""
                End If
                ClsOffice.wrd_InsertFormField("Determine_CodiceV", Campo, False)
                ClsOffice.wrd_MoveCursorRight()

                If TipoOffice = 1 Then
                    ClsOffice.wrd_MoveCursorRight()
                End If
                If TipoOffice = 2 Then
                    Campo = "Determine_Voce"
                Else
                    Campo = ""
                End If
                ClsOffice.wrd_InsertFormField("Determine_Voce", Campo, False)
                ClsOffice.wrd_MoveCursorRight()

                If TipoOffice = 1 Then
                    ClsOffice.wrd_MoveCursorRight()
                End If
                If TipoOffice = 2 Then
                    Campo = "Determine_Capitolo"
                Else
                    Campo = ""
                End If
                ClsOffice.wrd_InsertFormField("Determine_Capitolo", Campo, False)
                ClsOffice.wrd_MoveCursorRight()

                If TipoOffice = 1 Then
                    ClsOffice.wrd_MoveCursorRight()
                End If
                If TipoOffice = 2 Then
                    Campo = "Determine_Articolo"
                Else
                    Campo = ""
                End If
                ClsOffice.wrd_InsertFormField("Determine_Articolo", Campo, False)
                ClsOffice.wrd_MoveCursorRight()

                If TipoOffice = 1 Then
                    ClsOffice.wrd_MoveCursorRight()
                End If
                If TipoOffice = 2 Then
                    Campo = "Determine_PianoVCod"
                Else
                    Campo = ""
                End If
                ClsOffice.wrd_InsertFormField("Determine_PianoVCod", Campo, False)
                ClsOffice.wrd_MoveCursorRight()


                If TipoOffice = 1 Then
                    ClsOffice.wrd_MoveCursorRight()
                End If
                If TipoOffice = 2 Then
                    Campo = "Determine_ImportoImp"
                Else
                    Campo = ""
                End If
                ClsOffice.wrd_InsertFormField("Determine_ImportoImp", Campo, False)
                ClsOffice.wrd_MoveCursorRight()
                If TipoOffice = 1 Then
                    ClsOffice.wrd_MoveCursorRight()
                End If

            ElseIf TipoEU = "E" Then
                'Disegna Accertamenti

                ClsOffice.wrd_MoveCursorDown()
                ' Eight left moves match the nine-column layout, so column one here receives the
                ' Settore field because there is no CIG column.
                ClsOffice.wrd_MoveCursorLeft() 'GEN
                ClsOffice.wrd_MoveCursorLeft() 'DOTTEC
                ClsOffice.wrd_MoveCursorLeft() 'PREV
                ClsOffice.wrd_MoveCursorLeft() 'IMPEGNAZIONE
                ClsOffice.wrd_MoveCursorLeft() 'ACC
                ClsOffice.wrd_MoveCursorLeft() 'DOOC
                ClsOffice.wrd_MoveCursorLeft() 'RIDUZIONE
                ClsOffice.wrd_MoveCursorLeft() 'GENERICO

                If TipoOffice = 2 Then
                    Campo = "Determin_AAreaGestio"
                Else
                    Campo = ""
                End If
                ' The Determin_A prefix keeps these nine field names apart from the Determine_
                ' fields of the "U" branch. Their order follows the captions Settore through
                ' Importo €, so adding or removing a caption means changing both the count of left
                ' moves and this sequence.
                ClsOffice.wrd_InsertFormField("Determin_AAreaGestio", Campo, False)
                ClsOffice.wrd_MoveCursorRight()

                If TipoOffice = 1 Then
                    ClsOffice.wrd_MoveCursorRight()
                End If
                If TipoOffice = 2 Then
                    Campo = "Determin_AAnnoImpegn"
                Else
                    Campo = ""
                End If
                ClsOffice.wrd_InsertFormField("Determin_AAnnoImpegn", Campo, False)
                ClsOffice.wrd_MoveCursorRight()

                If TipoOffice = 1 Then
                    ClsOffice.wrd_MoveCursorRight()
                End If
                If TipoOffice = 2 Then
                    Campo = "Determin_ANumImpESub"
                Else
                    Campo = ""
                End If
                ClsOffice.wrd_InsertFormField("Determin_ANumImpESub", Campo, False)
                ClsOffice.wrd_MoveCursorRight()

                If TipoOffice = 1 Then
                    ClsOffice.wrd_MoveCursorRight()
                End If
                If TipoOffice = 2 Then
                    Campo = "Determin_ACodiceV"
                Else
                    Campo = ""
                End If
                ClsOffice.wrd_InsertFormField("Determin_ACodiceV", Campo, False)
                ClsOffice.wrd_MoveCursorRight()

                If TipoOffice = 1 Then
                    ClsOffice.wrd_MoveCursorRight()
                End If
                If TipoOffice = 2 Then
                    Campo = "Determin_AVoce"
                Else
                    Campo = ""
                End If
                ClsOffice.wrd_InsertFormField("Determin_AVoce", Campo, False)
                ClsOffice.wrd_MoveCursorRight()

                If TipoOffice = 1 Then
                    ClsOffice.wrd_MoveCursorRight()
                End If
                If TipoOffice = 2 Then
                    Campo = "Determin_ACapitolo"
                Else
                    Campo = ""
                End If
                ClsOffice.wrd_InsertFormField("Determin_ACapitolo", Campo, False)
                ClsOffice.wrd_MoveCursorRight()

                If TipoOffice = 1 Then
                    ClsOffice.wrd_MoveCursorRight()
                End If
                If TipoOffice = 2 Then
                    Campo = "Determin_AArticolo"
                Else
                    Campo = ""
                End If
                ClsOffice.wrd_InsertFormField("Determin_AArticolo", Campo, False)
                ClsOffice.wrd_MoveCursorRight()

                If TipoOffice = 1 Then
                    ClsOffice.wrd_MoveCursorRight()
                End If
                If TipoOffice = 2 Then
                    Campo = "Determin_APianoVCod"
                Else
                    Campo = ""
                End If
                ClsOffice.wrd_InsertFormField("Determin_APianoVCod", Campo, False)
                ClsOffice.wrd_MoveCursorRight()

                If TipoOffice = 1 Then
                    ClsOffice.wrd_MoveCursorRight()
                End If
                If TipoOffice = 2 Then
                    Campo = "Determin_AImportoImp"
                Else
                    Campo = ""
                End If
                ClsOffice.wrd_InsertFormField("Determin_AImportoImp", Campo, False)
                ClsOffice.wrd_MoveCursorRight()
                ' As in the "U" branch, the last field also gets the TipoOffice 1 extra move.
                If TipoOffice = 1 Then
                    ClsOffice.wrd_MoveCursorRight()
                End If

            End If

        Catch ex As Exception
            ' A failure anywhere in either branch is reported with the step in Sezione, and the
            ' partly drawn table stays in the document.
            VisualizzaErrori(Me.Name, "DisegnaCastelletto", 0, Sezione)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a single-row, two-column table with no header and fills it at once with the Conv_Punto
    ''' and Conv_Ogge fields, in that order.
    ''' </summary>
    Private Sub DisegnaBozzaOdg()
        Dim Campo As String
        Dim Sezione As String = ""
        Try

            'Disegno griglia ODG
            Sezione = "Griglia ODG: Disegno griglia su Documento"

            ' Only one row is created, so the fields go straight into the cell the cursor holds
            ' after insertion, with no down or left moves.
            ClsOffice.wrd_InsertTable(1, 2, "VenereElencoODG")

            'Inserimento campi
            Sezione = "Griglia ODG: Inserimento Campi"
            ' The first field follows the same TipoOffice rule as the rest of the file: the name
            ' is passed twice only when TipoOffice is 2.
            If TipoOffice = 2 Then
                Campo = "Conv_Punto"
            Else
                Campo = ""
            End If
            ClsOffice.wrd_InsertFormField("Conv_Punto", Campo, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then
                ClsOffice.wrd_MoveCursorRight()
            End If

            If TipoOffice = 2 Then
                Campo = "Conv_Ogge"
            Else
                Campo = ""
            End If
            ClsOffice.wrd_InsertFormField("Conv_Ogge", Campo, False)
            ClsOffice.wrd_MoveCursorRight()
            ' The TipoOffice 1 extra move also runs after this second and last field.
            If TipoOffice = 1 Then
                ClsOffice.wrd_MoveCursorRight()
            End If

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "DisegnaBozzaOdg", 0, Sezione)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a two-row, six-column table with six captions, then one File_ field per caption in
    ''' the same order in the second row.
    ''' </summary>
    Private Sub DisegnaAllegati()
        Dim Campo As String
        Dim Sezione As String = ""
        Try
            ' The table is inserted right after this step label, so a failure during insertion is
            ' reported under it.
            Sezione = "Griglia Allegati: Disegno griglia su Documento"

            'Disegno griglia allegati
            ClsOffice.wrd_InsertTable(2, 6, "VenereAllegati")

            'Scrittura riga intestazioni
            Sezione = "Griglia Allegati: Scrittura Intestazione"
            ' The five right moves between the six captions leave the cursor in column six, and
            ' the TipoOffice 1 move after the last caption mirrors the field row.
            ClsOffice.wrd_WriteText("Descrizione")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("Oggetto")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("File Allegato")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("SHA1")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("Quantità")
            ClsOffice.wrd_MoveCursorRight()
            ClsOffice.wrd_WriteText("Da Pubblicare")
            If TipoOffice = 1 Then
                ClsOffice.wrd_MoveCursorRight()
            End If

            'Posizionamento sulla Seconda Riga
            Sezione = "Griglia Allegati: Posizionamento sulla Seconda Riga"
            ' One down move and five left moves bring the cursor from column six to the first cell
            ' of the second row; six columns minus one gives five.
            ClsOffice.wrd_MoveCursorDown()
            ClsOffice.wrd_MoveCursorLeft()
            ClsOffice.wrd_MoveCursorLeft()
            ClsOffice.wrd_MoveCursorLeft()
            ClsOffice.wrd_MoveCursorLeft()
            ClsOffice.wrd_MoveCursorLeft()
            'Disegno Elementi link nella Cella della Tabella
            Sezione = "Griglia Allegati: Inserimento Campi"
            ' The six fields must stay in the same order as the captions above, or each field ends
            ' up under a different caption.
            If TipoOffice = 2 Then
                Campo = "File_Descrizione"
            Else
                Campo = ""
            End If
            ClsOffice.wrd_InsertFormField("File_Descrizione", Campo, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then
                ClsOffice.wrd_MoveCursorRight()
            End If

            If TipoOffice = 2 Then
                Campo = "File_Oggetto"
            Else
                Campo = ""
            End If
            ClsOffice.wrd_InsertFormField("File_Oggetto", Campo, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then
                ClsOffice.wrd_MoveCursorRight()
            End If

            If TipoOffice = 2 Then
                Campo = "File_NomeFile"
            Else
                Campo = ""
            End If
            ClsOffice.wrd_InsertFormField("File_NomeFile", Campo, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then
                ClsOffice.wrd_MoveCursorRight()
            End If

            If TipoOffice = 2 Then
                Campo = "File_SHA1"
            Else
                Campo = ""
            End If
            ClsOffice.wrd_InsertFormField("File_SHA1", Campo, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then
                ClsOffice.wrd_MoveCursorRight()
            End If

            If TipoOffice = 2 Then
                Campo = "File_Quantita"
            Else
                Campo = ""
            End If
            ClsOffice.wrd_InsertFormField("File_Quantita", Campo, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then
                ClsOffice.wrd_MoveCursorRight()
            End If

            If TipoOffice = 2 Then
                Campo = "File_Pubbli"
            Else
                Campo = ""
            End If
            ClsOffice.wrd_InsertFormField("File_Pubbli", Campo, False)
            ClsOffice.wrd_MoveCursorRight()
            If TipoOffice = 1 Then
                ClsOffice.wrd_MoveCursorRight()
            End If
        Catch ex As Exception
            ' As in the other methods, the error report carries only the method name and the last
            ' step in Sezione.
            VisualizzaErrori(Me.Name, "DisegnaAllegati", 0, Sezione)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a two-row, single-column table: one caption in the first row and a single
    ''' Ufficio_Nome field under it.
    ''' </summary>
    Private Sub DisegnaTabellaUffici()
        Dim Campo As String
        Dim Sezione As String = ""
        Try

            'Disegno griglia uffici
            Sezione = "Griglia Uffici: Disegno griglia su Documento"

            ' One column means no right moves are needed between header cells.
            ClsOffice.wrd_InsertTable(2, 1, "VenereUffici")

            'Scrittura riga intestazioni
            Sezione = "Griglia Uffici: Scrittura Intestazione"
            ClsOffice.wrd_WriteText("Uffici destinatari per Conoscenza")
            ' The TipoOffice 1 extra move after the caption matches the one the field row makes.
            If TipoOffice = 1 Then
                ClsOffice.wrd_MoveCursorRight()
            End If

            'Posizionamento sulla Seconda Riga
            Sezione = "Griglia Uffici: Posizionamento sulla Seconda Riga"
            ' With a single column, moving down is enough to reach the second row, so no left
            ' moves follow.
            ClsOffice.wrd_MoveCursorDown()
            Sezione = "Griglia Allegati: Inserimento Campi"
            ' Same TipoOffice rule as the other fields: the name is passed twice only when
            ' TipoOffice is 2.
            If TipoOffice = 2 Then
                Campo = "Ufficio_Nome"
            Else
                Campo = ""
            End If
            ClsOffice.wrd_InsertFormField("Ufficio_Nome", Campo, False)
            ' Unlike the other field rows, no plain right move follows this field; only the
            ' TipoOffice 1 extra move does.
            If TipoOffice = 1 Then
                ClsOffice.wrd_MoveCursorRight()
            End If

        Catch ex As Exception
            ' Failures are reported with the last step stored in Sezione, and the partly drawn
            ' table stays in the document.
            VisualizzaErrori(Me.Name, "DisegnaTabellaUffici", 0, Sezione)
        End Try
    End Sub

End Class
