' Part of the TalveTo stand-in (see ClsGartevexOffice.vb): the Word application and document
' objects that ClsGartevexOffice.ObjWordApp / ObjWordDoc hand out and PeldeRel calls late-bound,
' with only the members it calls. Word itself, a host program, can't be had: the document is the
' real file read as text (UTF-8 when it is valid UTF-8, else byte for byte as Latin-1) and written
' back the same way on save. Fields are kept in the text as Word keeps them in its text stream:
' Chr(19) code Chr(20) result Chr(21), e.g. Chr(19) & "FORMTEXT Oggetto" & Chr(20) & "valore" & Chr(21)
' ("FORMTEXT name HIDDEN" hides it, "HIDDEN condition" is a conditionally hidden text).
' Tables are rows of cells, each cell ended by a tab, each row by a line feed.
Imports System.IO
Imports System.Linq
Imports System.Text
Imports System.Text.RegularExpressions

Namespace OfficeStandIn

    ''' <summary>
    ''' Imitates the Word objects used late-bound by keeping a document as one string, in which
    ''' fields, table cells and paragraph marks are plain characters, and a selection as two offsets
    ''' (anchor and active end) into that string. Ranges, paragraphs, form fields and the Selection
    ''' hold only offsets or indexes and read the text again on each use. Every edit goes through
    ''' Sostituisci, which shifts the selection, clears Saved and raises Changed.
    ''' </summary>
    Public Class WordApplication
        Friend ReadOnly ListaDocumenti As New List(Of WordDocument)
        Friend Attivo As WordDocument

        Public Property ScreenUpdating As Boolean = True
        Public ReadOnly Property Options As New WordOptions
        Public ReadOnly Property ActiveWindow As New WordWindow

        Public ReadOnly Property Documents As WordCollection
            Get
                Return New WordCollection(ListaDocumenti.ToArray())
            End Get
        End Property

        Public ReadOnly Property ActiveDocument As WordDocument
            Get
                If Attivo Is Nothing Then Throw New InvalidOperationException("Nessun documento aperto")
                Return Attivo
            End Get
        End Property

        Public ReadOnly Property Selection As WordSelection
            Get
                Return New WordSelection(ActiveDocument)
            End Get
        End Property
    End Class

    ''' <summary>A 1-based collection, as Word's are; enumerating it works on a copy.</summary>
    Public Class WordCollection
        Implements IEnumerable
        Private ReadOnly Elementi() As Object

        Friend Sub New(ByVal pElementi() As Object)
            Elementi = pElementi
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Elementi.Length
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Object
            Get
                ' Index goes through CInt, so only a number selects an item here. Word's Documents
                ' and Workbooks also take a document name as Index, and such a name raises a
                ' conversion error in this stub.
                Return Elementi(CInt(Index) - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Elementi.GetEnumerator()
        End Function
    End Class

    Public Class WordOptions
        Public Property PrintHiddenText As Boolean
        Public Property RevisedPropertiesMark As Integer
        Public Property RevisedPropertiesColor As Integer
        Public Property RevisedLinesColor As Integer
    End Class

    Public Class WordWindow
        Public Property Left As Integer
        Public Property Top As Integer
    End Class

    Public Class WordDocument
        Inherits DocumentoFile

        Private Shared ReadOnly RegCampo As New Regex(ChrW(19) & "(?<codice>[^" & ChrW(19) & ChrW(20) & ChrW(21) & "]*)" & ChrW(20) & "(?<valore>[^" & ChrW(19) & ChrW(21) & "]*)" & ChrW(21))

        Private mTesto As String = ""
        Private mCodifica As Encoding
        Friend Anchor As Integer
        Friend Active As Integer

        ''' <summary>
        ''' This value is only stored. Edits made through Sostituisci go straight into the text and
        ''' are never kept as revisions, whereas Word marks changes as revisions while
        ''' TrackRevisions is True.
        ''' </summary>
        Public Property TrackRevisions As Boolean
        Public Property PrintRevisions As Boolean
        Public Property ShowRevisions As Boolean = True
        Public ReadOnly Property PageSetup As New WordPageSetup
        ''' <summary>
        ''' This collection is always empty in this stub, whereas Word's Shapes lists the shapes
        ''' drawn in the document.
        ''' </summary>
        Public ReadOnly Property Shapes As New WordCollection(New Object() {})
        Public ReadOnly Property Fields As WordFields
        ' Selection.Find keeps its settings from one call to the next, as in Word.
        Friend ReadOnly Ricerca As WordFind

        ''' <summary>Raised after every change of the text, for the document view.</summary>
        Public Event Changed As EventHandler

        Friend Sub New(ByVal Percorso As String, ByVal SolaLettura As Boolean)
            FullName = Percorso
            [ReadOnly] = SolaLettura
            Fields = New WordFields(Me)
            Ricerca = New WordFind(Me)
            Dim Byte_() As Byte = File.ReadAllBytes(Percorso)
            Try
                mTesto = New UTF8Encoding(False, True).GetString(Byte_)
                mCodifica = New UTF8Encoding(False)
            Catch ex As DecoderFallbackException
                mCodifica = Encoding.GetEncoding(28591)
                mTesto = mCodifica.GetString(Byte_)
            End Try
        End Sub

        Public ReadOnly Property Content As String
            Get
                Return mTesto
            End Get
        End Property

        Public Overrides Sub Save()
            File.WriteAllBytes(FullName, mCodifica.GetBytes(mTesto))
            Saved = True
        End Sub

        ''' <summary>
        ''' The body is empty because nothing is shown and there is no preview to close; in Word
        ''' this call leaves print preview.
        ''' </summary>
        Public Sub ClosePrintPreview()
        End Sub

        ''' <summary>One paragraph for each line, its line feed (the paragraph mark) included.</summary>
        Public ReadOnly Property Paragraphs As WordCollection
            Get
                Dim Numero As Integer = Math.Max(1, mTesto.TrimEnd(vbLf(0)).Split(vbLf(0)).Length)
                Return New WordCollection(Enumerable.Range(1, Numero).Select(Function(n) CObj(New WordParagraph(Me, n))).ToArray())
            End Get
        End Property

        Public ReadOnly Property FormFields(ByVal Index As Object) As WordFormField
            Get
                Dim Campi As List(Of Match) = CampiModulo()
                If TypeOf Index Is String Then
                    For n As Integer = 0 To Campi.Count - 1
                        If String.Equals(NomeCampo(Campi(n)), Index, StringComparison.OrdinalIgnoreCase) Then Return New WordFormField(Me, n + 1)
                    Next
                    Throw New ArgumentException("Il campo richiesto non esiste: " & Index)
                End If
                If CInt(Index) < 1 OrElse CInt(Index) > Campi.Count Then Throw New ArgumentOutOfRangeException("Index")
                Return New WordFormField(Me, CInt(Index))
            End Get
        End Property

        ' ---- the text and the selection, shared by the Selection object and ClsGartevexOffice ----

        Friend ReadOnly Property SelStart As Integer
            Get
                Return Math.Min(Anchor, Active)
            End Get
        End Property

        Friend ReadOnly Property SelEnd As Integer
            Get
                Return Math.Max(Anchor, Active)
            End Get
        End Property

        ''' <summary>Puts Testo in place of the characters from Inizio to Fine and leaves the cursor after it.</summary>
        ''' <summary>With SpostaCursore False the selection stays where it was, shifted by the change.</summary>
        Friend Sub Sostituisci(ByVal Inizio As Integer, ByVal Fine As Integer, ByVal Testo As String, Optional ByVal SpostaCursore As Boolean = True)
            mTesto = mTesto.Substring(0, Inizio) & Testo & mTesto.Substring(Fine)
            If SpostaCursore Then
                Anchor = Inizio + Testo.Length
                Active = Anchor
            Else
                Anchor = Sposta(Anchor, Inizio, Fine, Testo.Length)
                Active = Sposta(Active, Inizio, Fine, Testo.Length)
            End If
            Saved = False
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Private Shared Function Sposta(ByVal p As Integer, ByVal Inizio As Integer, ByVal Fine As Integer, ByVal Lunghezza As Integer) As Integer
            If p >= Fine Then Return p + Lunghezza - (Fine - Inizio)
            Return Math.Min(p, Inizio)
        End Function

        Friend Sub Posiziona(ByVal Posizione As Integer, ByVal Estendi As Boolean)
            Active = Math.Max(0, Math.Min(mTesto.Length, Posizione))
            If Not Estendi Then Anchor = Active
        End Sub

        ''' <summary>Moves by characters; a field counts as one, and a selection first collapses.</summary>
        Friend Sub SpostaCaratteri(ByVal Quanti As Integer, ByVal Estendi As Boolean)
            Dim Passo As Integer = Math.Sign(Quanti)
            If Not Estendi AndAlso Anchor <> Active AndAlso Passo <> 0 Then
                Posiziona(If(Passo > 0, SelEnd, SelStart), False)
                Quanti -= Passo
            End If
            Dim p As Integer = Active
            For i As Integer = 1 To Math.Abs(Quanti)
                If Passo > 0 AndAlso p < mTesto.Length Then
                    p = If(mTesto(p) = ChrW(19), FineCampo(p), p + 1)
                ElseIf Passo < 0 AndAlso p > 0 Then
                    p = If(mTesto(p - 1) = ChrW(21), InizioCampo(p - 1), p - 1)
                End If
            Next
            Posiziona(p, Estendi)
        End Sub

        Private Function FineCampo(ByVal p As Integer) As Integer
            Dim f As Integer = mTesto.IndexOf(ChrW(21), p)
            Return If(f < 0, p + 1, f + 1)
        End Function

        Private Function InizioCampo(ByVal p As Integer) As Integer
            Dim i As Integer = mTesto.LastIndexOf(ChrW(19), p)
            Return If(i < 0, p, i)
        End Function

        Friend Function InizioRiga(ByVal p As Integer) As Integer
            If p = 0 Then Return 0
            Return mTesto.LastIndexOf(vbLf(0), p - 1) + 1
        End Function

        Friend Function FineRiga(ByVal p As Integer) As Integer
            Dim f As Integer = mTesto.IndexOf(vbLf(0), p)
            Return If(f < 0, mTesto.Length, f)
        End Function

        Friend Function NumeroRiga(ByVal p As Integer) As Integer
            Dim n As Integer = 1
            For i As Integer = 0 To p - 1
                If mTesto(i) = vbLf(0) Then n += 1
            Next
            Return n
        End Function

        ''' <summary>Moves by lines, keeping the column; within a table, keeping the cell (at most the row's last).</summary>
        Friend Sub SpostaRighe(ByVal Quante As Integer, ByVal Estendi As Boolean)
            Dim p As Integer = Active
            For i As Integer = 1 To Math.Abs(Quante)
                Dim Inizio As Integer = InizioRiga(p)
                Dim Fine As Integer = FineRiga(p)
                Dim InizioNuova As Integer
                If Quante > 0 Then
                    If Fine >= mTesto.Length Then Exit For
                    InizioNuova = Fine + 1
                Else
                    If Inizio = 0 Then Exit For
                    InizioNuova = InizioRiga(Inizio - 1)
                End If
                Dim Riga As String = mTesto.Substring(Inizio, Fine - Inizio)
                Dim Nuova As String = mTesto.Substring(InizioNuova, FineRiga(InizioNuova) - InizioNuova)
                If Riga.Contains(vbTab) AndAlso Nuova.Contains(vbTab) Then
                    Dim Cella As Integer = Riga.Substring(0, p - Inizio).Split(vbTab(0)).Length - 1
                    Dim Celle() As String = Nuova.Split(vbTab(0))
                    Cella = Math.Min(Cella, Celle.Length - 2)
                    p = InizioNuova
                    For c As Integer = 0 To Cella - 1
                        p += Celle(c).Length + 1
                    Next
                Else
                    p = InizioNuova + Math.Min(p - Inizio, Nuova.Length)
                End If
            Next
            Posiziona(p, Estendi)
        End Sub

        ' ---- fields ----

        Friend Function Campi() As List(Of Match)
            Return RegCampo.Matches(mTesto).Cast(Of Match)().ToList()
        End Function

        ''' <summary>The form fields (FORMTEXT) in the order they stand in the text.</summary>
        Friend Function CampiModulo() As List(Of Match)
            Return Campi().Where(Function(m) m.Groups("codice").Value.StartsWith("FORMTEXT ")).ToList()
        End Function

        Friend Shared Function NomeCampo(ByVal Campo As Match) As String
            Return Campo.Groups("codice").Value.Split(" "c)(1)
        End Function

        Friend Shared Function CampoNascosto(ByVal Campo As Match) As Boolean
            Return Campo.Groups("codice").Value.EndsWith(" HIDDEN")
        End Function

        Friend Sub SostituisciCodice(ByVal Campo As Match, ByVal Codice As String)
            Sostituisci(Campo.Index, Campo.Index + Campo.Length, ChrW(19) & Codice & ChrW(20) & Campo.Groups("valore").Value & ChrW(21), False)
        End Sub

        Friend Sub SostituisciValore(ByVal Campo As Match, ByVal Valore As String)
            Sostituisci(Campo.Index, Campo.Index + Campo.Length, ChrW(19) & Campo.Groups("codice").Value & ChrW(20) & Valore & ChrW(21), False)
        End Sub

        ''' <summary>The text as it reads: each field shows its result, a hidden form field nothing.</summary>
        Public Function TestoVisibile(Optional ByVal Segna As Boolean = False) As String
            Return RegCampo.Replace(mTesto, Function(m) If(CampoNascosto(m), "", If(Segna, "«" & m.Groups("valore").Value & "»", m.Groups("valore").Value)))
        End Function
    End Class

    Public Class WordPageSetup
        Public Property PaperSize As Integer = 7 ' wdPaperA4
        Public ReadOnly Property TextColumns As New WordTextColumns
    End Class

    Public Class WordTextColumns
        ''' <summary>One column as wide as an A4 page less 2 cm margins, in points.</summary>
        Public ReadOnly Property Count As Integer = 1

        Default Public ReadOnly Property Item(ByVal Index As Integer) As WordTextColumn
            Get
                If Index <> 1 Then Throw New ArgumentOutOfRangeException("Index")
                Return New WordTextColumn
            End Get
        End Property
    End Class

    Public Class WordTextColumn
        ''' <summary>
        ''' This is a fixed value: it stays 481.9 whatever PaperSize holds, whereas Word computes
        ''' the column width from the page size and margins.
        ''' </summary>
        Public ReadOnly Property Width As Single = 481.9F
    End Class

    ''' <summary>Finds its line anew on each use, so that it follows changes made before it.</summary>
    Public Class WordParagraph
        Private ReadOnly Documento As WordDocument
        Private ReadOnly Numero As Integer

        Friend Sub New(ByVal pDocumento As WordDocument, ByVal pNumero As Integer)
            Documento = pDocumento
            Numero = pNumero
        End Sub

        Public ReadOnly Property Range As WordRange
            Get
                Dim Inizio As Integer = 0
                For n As Integer = 2 To Numero
                    Inizio = Documento.FineRiga(Inizio) + 1
                Next
                Dim Fine As Integer = Math.Min(Documento.Content.Length, Documento.FineRiga(Inizio) + 1)
                Return New WordRange(Documento, Inizio, Fine)
            End Get
        End Property
    End Class

    Public Class WordFormField
        Private ReadOnly Documento As WordDocument
        Private ReadOnly Indice As Integer

        Friend Sub New(ByVal pDocumento As WordDocument, ByVal pIndice As Integer)
            Documento = pDocumento
            Indice = pIndice
        End Sub

        Public Sub [Select]()
            Dim Campo As Match = Documento.CampiModulo()(Indice - 1)
            Documento.Posiziona(Campo.Index, False)
            Documento.Posiziona(Campo.Index + Campo.Length, True)
        End Sub
    End Class

    Public Class WordFields
        Private ReadOnly Documento As WordDocument

        Friend Sub New(ByVal pDocumento As WordDocument)
            Documento = pDocumento
        End Sub

        ''' <summary>Adds a field in place of Range; its result is empty until Result.Text is set.</summary>
        Public Function Add(ByVal Range As WordRange, Optional ByVal Type As Integer = -1, Optional ByVal Text As String = "", Optional ByVal PreserveFormatting As Boolean = False) As WordField
            ' PreserveFormatting is ignored. Any Type other than 59 gives a code written as FIELD
            ' plus the number, not Word's keyword for that field type.
            Dim Codice As String = If(Type = 59, "MERGEFIELD", "FIELD" & Type) & " " & Text
            Documento.Sostituisci(Range.Start, Range.End, ChrW(19) & Codice & ChrW(20) & ChrW(21))
            Return New WordField(Documento, Range.Start)
        End Function
    End Class

    Public Class WordField
        Public ReadOnly Property Result As WordRange

        Friend Sub New(ByVal Documento As WordDocument, ByVal Inizio As Integer)
            Dim Campo As Match = Documento.Campi().First(Function(m) m.Index = Inizio)
            Dim InizioValore As Integer = Campo.Groups("valore").Index
            Result = New WordRange(Documento, InizioValore, InizioValore + Campo.Groups("valore").Length)
        End Sub
    End Class

    Public Class WordRange
        Private ReadOnly Documento As WordDocument
        Public Property Start As Integer
        Public Property [End] As Integer

        Friend Sub New(ByVal pDocumento As WordDocument, ByVal pStart As Integer, ByVal pEnd As Integer)
            Documento = pDocumento
            Start = pStart
            [End] = pEnd
        End Sub

        Public Property Text As String
            Get
                Return Documento.Content.Substring(Start, [End] - Start)
            End Get
            Set(ByVal value As String)
                Documento.Sostituisci(Start, [End], value, False)
                [End] = Start + value.Length
            End Set
        End Property

        ''' <summary>Moves the end by Count characters (Unit 1), never before the start.</summary>
        Public Function MoveEnd(Optional ByVal Unit As Integer = 1, Optional ByVal Count As Integer = 1) As Integer
            ' Unit is ignored, so any unit moves by characters, whereas Word's MoveEnd moves by
            ' words, lines or other units when asked.
            Dim Prima As Integer = [End]
            [End] = Math.Max(Start, Math.Min(Documento.Content.Length, [End] + Count))
            Return [End] - Prima
        End Function

        Public Sub InsertAfter(ByVal Text As String)
            Documento.Sostituisci([End], [End], Text, False)
            [End] += Text.Length
        End Sub
    End Class

    ''' <summary>Units and flags as Word numbers them: 1 character, 5 line, 6 story; Extend 1.</summary>
    Public Class WordSelection
        Private ReadOnly Documento As WordDocument

        Friend Sub New(ByVal pDocumento As WordDocument)
            Documento = pDocumento
        End Sub

        Public ReadOnly Property Range As WordRange
            Get
                Return New WordRange(Documento, Documento.SelStart, Documento.SelEnd)
            End Get
        End Property

        Public ReadOnly Property Find As WordFind
            Get
                Return Documento.Ricerca
            End Get
        End Property

        Public ReadOnly Property Font As New WordFont

        ''' <summary>Only wdFirstCharacterLineNumber (10): the line of the selection's start.</summary>
        Public ReadOnly Property Information(ByVal Type As Integer) As Object
            Get
                If Type <> 10 Then Throw New NotSupportedException("Information(" & Type & ")")
                Return Documento.NumeroRiga(Documento.SelStart)
            End Get
        End Property

        ''' <summary>
        ''' Every Unit other than 6 acts as a line (5) here, whereas Word also takes units such as
        ''' columns and rows for HomeKey and EndKey.
        ''' </summary>
        Public Sub HomeKey(Optional ByVal Unit As Integer = 5, Optional ByVal Extend As Integer = 0)
            Documento.Posiziona(If(Unit = 6, 0, Documento.InizioRiga(Documento.Active)), Extend = 1)
        End Sub

        Public Sub EndKey(Optional ByVal Unit As Integer = 5, Optional ByVal Extend As Integer = 0)
            Documento.Posiziona(If(Unit = 6, Documento.Content.Length, Documento.FineRiga(Documento.Active)), Extend = 1)
        End Sub

        ''' <summary>
        ''' Unit is ignored, so the move is always by characters, with a field counting as one. Word
        ''' moves by the given unit, such as words, and returns how many units it moved.
        ''' </summary>
        Public Sub MoveLeft(Optional ByVal Unit As Integer = 1, Optional ByVal Count As Integer = 1, Optional ByVal Extend As Integer = 0)
            Documento.SpostaCaratteri(-Count, Extend = 1)
        End Sub

        ''' <summary>
        ''' Unit is ignored and the move is always by lines, whereas Word also moves up by
        ''' paragraphs or screens when Unit asks for them.
        ''' </summary>
        Public Sub MoveUp(Optional ByVal Unit As Integer = 5, Optional ByVal Count As Integer = 1, Optional ByVal Extend As Integer = 0)
            Documento.SpostaRighe(-Count, Extend = 1)
        End Sub

        Public Sub MoveDown(Optional ByVal Unit As Integer = 5, Optional ByVal Count As Integer = 1, Optional ByVal Extend As Integer = 0)
            Documento.SpostaRighe(Count, Extend = 1)
        End Sub

        ''' <summary>Inserts the text of another document file in place of the selection.</summary>
        Public Sub InsertFile(ByVal FileName As String)
            Dim Inserito As New WordDocument(FileName, True)
            Documento.Sostituisci(Documento.SelStart, Documento.SelEnd, Inserito.Content)
        End Sub
    End Class

    Public Class WordFont
        Public ReadOnly Property Shading As New WordShading
    End Class

    ''' <summary>Text formatting has no place in the plain text; the value is only kept.</summary>
    Public Class WordShading
        Public Property BackgroundPatternColor As Integer
    End Class

    Public Class WordReplacement
        Public Property Text As String = ""
        Public Sub ClearFormatting()
        End Sub
    End Class

    ''' <summary>Word's special codes ^p (paragraph), ^t (tab), ^n (column break) and ^m (page break).</summary>
    Public Class WordFind
        Private ReadOnly Documento As WordDocument

        Public Property Text As String = ""
        ''' <summary>
        ''' This value is only stored: Execute always searches forward, whereas Word searches
        ''' backward when Forward is False.
        ''' </summary>
        Public Property Forward As Boolean = True
        Public Property Wrap As Integer
        Public ReadOnly Property Replacement As New WordReplacement

        Friend Sub New(ByVal pDocumento As WordDocument)
            Documento = pDocumento
        End Sub

        Public Sub ClearFormatting()
        End Sub

        Private Shared Function Codici(ByVal s As String) As String
            Return s.Replace("^p", vbLf).Replace("^t", vbTab).Replace("^n", ChrW(14)).Replace("^m", ChrW(12))
        End Function

        ''' <summary>Finds Text forward from the selection (from the start too when Wrap is 1) and
        ''' selects it; Replace 1 replaces that match, 2 every match. True when one was found.</summary>
        Public Function Execute(Optional ByVal FindText As Object = Nothing, Optional ByVal Replace As Integer = 0) As Boolean
            Dim Cerca As String = Codici(If(FindText Is Nothing, Text, CStr(FindText)))
            If Cerca = "" Then Return False
            Dim Nuovo As String = Codici(Replacement.Text)
            If Replace = 2 Then
                Dim Trovato As Boolean = Documento.Content.Contains(Cerca)
                If Trovato Then Documento.Sostituisci(0, Documento.Content.Length, Documento.Content.Replace(Cerca, Nuovo))
                Return Trovato
            End If
            ' The ordinal comparison makes the search case-sensitive, and the Replace 2 path above
            ' uses String.Replace, which is also ordinal. Word's Find matches case-insensitively
            ' unless MatchCase is set, and this class has no MatchCase.
            Dim p As Integer = Documento.Content.IndexOf(Cerca, Documento.SelEnd, StringComparison.Ordinal)
            If p < 0 AndAlso Wrap = 1 Then p = Documento.Content.IndexOf(Cerca, StringComparison.Ordinal)
            If p < 0 Then Return False
            If Replace = 1 Then
                Documento.Sostituisci(p, p + Cerca.Length, Nuovo)
            Else
                Documento.Posiziona(p, False)
                Documento.Posiziona(p + Cerca.Length, True)
            End If
            Return True
        End Function
    End Class

End Namespace
