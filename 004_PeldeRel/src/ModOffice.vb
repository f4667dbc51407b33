''' <summary>
''' Office helpers that the document windows share: the Excel (or OpenOffice) process of an open
''' file and the Word work on the civil-registry deeds. Word is driven late-bound through the
''' objects of TalveTo.ClsGartevexOffice.
''' </summary>
Module ModOffice

    ''' <summary>
    ''' Id of the Excel process (soffice for TipoOffice 2) whose window shows pNomeFile; 0 when none.
    ''' </summary>
    Public Function Excel_CercaIDProcesso(ByVal TipoOffice As Integer, ByVal pNomeFile As String) As Integer
        Try
            If Trim(pNomeFile) = "" Then Return 0
            For Each Processo As Process In Process.GetProcessesByName(IIf(TipoOffice = 2, "soffice.bin", "EXCEL"))
                If InStr(Processo.MainWindowTitle, pNomeFile, CompareMethod.Text) > 0 Then Return Processo.Id
            Next
        Catch ex As Exception
            ScriviLogErrori(ex.Message, Err.Number, "Excel_CercaIDProcesso", False, 0)
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Ends the cell edit in progress in that Excel process (Enter in its window), since Excel takes
    ''' no automation call while a cell is being edited.
    ''' </summary>
    Public Sub Excel_TerminaEdit(ByVal pIDProcesso As Integer)
        Try
            AppActivate(pIDProcesso)
            SendKeys.SendWait("{ENTER}")
        Catch ex As Exception
            ScriviLogErrori(ex.Message, Err.Number, "Excel_TerminaEdit", False, 0)
        End Try
    End Sub

    Public Sub Excel_PortaInPrimoPiano(ByVal pIDProcesso As Integer)
        Try
            AppActivate(pIDProcesso)
        Catch ex As Exception
            ScriviLogErrori(ex.Message, Err.Number, "Excel_PortaInPrimoPiano", False, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the file pPathFile at the cursor of the document.
    ''' </summary>
    Public Sub wrd_InsertDocument(ByVal ObjWordApp As Object, ByVal ObjWordDoc As Object, ByVal pPathFile As String, ByVal TipoOffice As Integer)
        If TipoOffice = 2 Then
            ObjWordDoc.getCurrentController().getViewCursor().insertDocumentFromURL(New Uri(pPathFile).AbsoluteUri, New Object() {})
        Else
            ObjWordApp.Selection.InsertFile(pPathFile)
        End If
    End Sub

    ''' <summary>
    ''' Lays the deed out on an A4 page (Word paper size 7).
    ''' </summary>
    Public Sub wrd_FormattaAttoA4(ByVal ObjWordApp As Object, ByVal ObjWordDoc As Object, ByVal TipoOffice As Integer)
        If TipoOffice = 2 Then Exit Sub
        ObjWordDoc.PageSetup.PaperSize = 7
    End Sub

    ''' <summary>
    ''' Fills the end of each written line of the deed with dashes, so that nothing can be added
    ''' to it afterwards (lines of RigaAttoA4 characters).
    ''' </summary>
    Public Sub wrd_ImpostaRiempimentoRigaAttoA4(ByVal ObjWordApp As Object, ByVal ObjWordDoc As Object, ByVal TipoOffice As Integer)
        Const RigaAttoA4 As Integer = 80
        If TipoOffice = 2 Then Exit Sub
        For Each Paragrafo As Object In ObjWordDoc.Paragraphs
            Dim Testo As Object = Paragrafo.Range
            Testo.MoveEnd(1, -1)
            Dim Lunghezza As Integer = Len(RTrim(Testo.Text))
            If Lunghezza > 0 And Lunghezza Mod RigaAttoA4 > 0 Then Testo.InsertAfter(New String("-"c, RigaAttoA4 - Lunghezza Mod RigaAttoA4))
        Next
    End Sub

End Module
