' Part of the TalveTo stand-in (see ClsGartevexOffice.vb): writes the text of a document as a small
' real PDF file (PDF 1.4, Helvetica, WinAnsi), in place of Word's own export to PDF.
Imports System.IO
Imports System.Text

Namespace OfficeStandIn

    Friend NotInheritable Class PdfFile

        Private Const RighePerPagina As Integer = 60

        ''' <summary>Writes Testo (lines split on line feeds, pages on form feeds) to PathPdf.</summary>
        Public Shared Sub Scrivi(ByVal Testo As String, ByVal PathPdf As String)
            Dim Pagine As List(Of List(Of String)) = Impagina(Testo)
            ' Objects: 1 catalog, 2 page tree, 3 font, then a page and its content for each page.
            Dim Oggetti As New List(Of String)
            Oggetti.Add("<< /Type /Catalog /Pages 2 0 R >>")
            Dim Figli As New StringBuilder
            For i As Integer = 0 To Pagine.Count - 1
                Figli.Append(4 + 2 * i).Append(" 0 R ")
            Next
            Oggetti.Add("<< /Type /Pages /Kids [" & Figli.ToString() & "] /Count " & Pagine.Count & " >>")
            Oggetti.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>")
            For i As Integer = 0 To Pagine.Count - 1
                Dim Contenuto As New StringBuilder("BT /F1 10 Tf 56 800 Td 13 TL" & vbLf)
                For Each Riga As String In Pagine(i)
                    Contenuto.Append("(").Append(Riga.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")).Append(") '" & vbLf)
                Next
                Contenuto.Append("ET")
                Oggetti.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + 2 * i) & " 0 R >>")
                Oggetti.Add("<< /Length " & Latin1.GetByteCount(Contenuto.ToString()) & " >>" & vbLf & "stream" & vbLf & Contenuto.ToString() & vbLf & "endstream")
            Next

            Using Flusso As New MemoryStream
                Dim Posizioni As New List(Of Long)
                Scrivi(Flusso, "%PDF-1.4" & vbLf)
                For i As Integer = 0 To Oggetti.Count - 1
                    Posizioni.Add(Flusso.Position)
                    Scrivi(Flusso, (i + 1) & " 0 obj" & vbLf & Oggetti(i) & vbLf & "endobj" & vbLf)
                Next
                Dim InizioXref As Long = Flusso.Position
                Dim Xref As New StringBuilder("xref" & vbLf & "0 " & (Oggetti.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each p As Long In Posizioni
                    Xref.Append(p.ToString("0000000000")).Append(" 00000 n " & vbLf)
                Next
                Xref.Append("trailer" & vbLf & "<< /Size " & (Oggetti.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & InizioXref & vbLf & "%%EOF" & vbLf)
                Scrivi(Flusso, Xref.ToString())
                File.WriteAllBytes(PathPdf, Flusso.ToArray())
            End Using
        End Sub

        ''' <summary>The lines of each page: a new page at a form feed or after RighePerPagina lines.</summary>
        Public Shared Function Impagina(ByVal Testo As String) As List(Of List(Of String))
            Dim Pagine As New List(Of List(Of String))
            For Each Pagina As String In Testo.Replace(vbCr & vbLf, vbLf).Replace(vbCr, vbLf).Split(Chr(12))
                Dim Righe As New List(Of String)
                For Each Riga As String In Pagina.Split(vbLf(0))
                    Righe.Add(Riga.Replace(vbTab, "    "))
                    If Righe.Count = RighePerPagina Then Pagine.Add(Righe) : Righe = New List(Of String)
                Next
                If Righe.Count > 0 OrElse Pagine.Count = 0 Then Pagine.Add(Righe)
            Next
            Return Pagine
        End Function

        ' Windows-1252 is what WinAnsiEncoding means; Latin-1 is the same for the letters of Italian.
        Private Shared ReadOnly Property Latin1 As Encoding
            Get
                Return Encoding.GetEncoding(28591)
            End Get
        End Property

        Private Shared Sub Scrivi(ByVal Flusso As Stream, ByVal Testo As String)
            Dim Byte_() As Byte = Latin1.GetBytes(Testo)
            Flusso.Write(Byte_, 0, Byte_.Length)
        End Sub

    End Class

End Namespace
