' Stand-in for the outside Office component TalveTo.ClsGartevexOffice (a COM class, whose interface
' PeldeRel declares in its TalveTo/_ClsGartevexOffice.vb) and its enums: it drives Word, Excel and
' OpenOffice, host programs that can't be had here. This plain class has the members PeldeRel
' calls, with the shapes of that interface, and drives the stand-in Word and Excel objects of
' WordStandIn.vb / ExcelStandIn.vb, which keep each document as its real file (open, save, save as,
' export to PDF as a real PDF file). A Word document opened into a panel is shown there, read-only,
' as its text with each field's result between « ». The OpenOffice (UNO) objects are not stood in.
' Sizes are in twips, as the component takes them.
Imports System.IO
Imports System.Linq
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports OfficeStandIn

Namespace TalveTo

    Public Enum ServerStatus
        ServerNotCreated = 0
        ServerIsReady = 1
        Ready = 2
        Given = 3
    End Enum

    Public Enum GartevexTipoSalvataggio
        Salva = 0
        NonSalvare = 1
        EffettuaDomanda = 2
    End Enum

    Public Enum GartevexWindowState
        statoNormale = 0
        statoMinimizzato = 1
        statoMassimizzato = 2
    End Enum

    Public Enum GartevexTipoOffice
        Office = 1
        OpenOffice = 2
    End Enum

    Public Enum GartevexErrorCode
        OK = 0
        ApplicazioneNonAvviata = 1
        FileNonTrovato = 2
        DocumentoNonAperto = 3
        CampoNonTrovato = 4
    End Enum

    Public Class ClsGartevexOffice

        Private mWordApp As WordApplication
        Private mWordDoc As WordDocument
        Private mExcelApp As ExcelApplication
        Private mExcelDoc As ExcelWorkbook
        Private mPercorsoSiClient As String = ""
        Private mDisattivaMsgBox As Boolean
        Private mVista As TextBox

        Public WriteOnly Property PercorsoSiClientPC As String
            Set(ByVal value As String)
                mPercorsoSiClient = value
            End Set
        End Property

        Public WriteOnly Property DisattivaMsgBox As Boolean
            Set(ByVal value As Boolean)
                mDisattivaMsgBox = value
            End Set
        End Property

        Public Property TipoOffice As Short = GartevexTipoOffice.Office
        Public Property MwrdHwnd As Integer
        Public Property mxlsHwnd As Integer
        Public Property mfraLeft As Integer
        Public Property mfraTop As Integer
        Public Property mfraWdist As Integer
        Public Property mfraHdist As Integer

        Public ReadOnly Property FRAME_MIN_WIDTH As Integer = 3000
        Public ReadOnly Property FRAME_MIN_HEIGHT As Integer = 2000

        Public Property ObjWordApp() As Object
            Get
                Return mWordApp
            End Get
            Set(ByVal value As Object)
                mWordApp = TryCast(value, WordApplication)
            End Set
        End Property

        Public Property ObjWordDoc() As Object
            Get
                Return mWordDoc
            End Get
            Set(ByVal value As Object)
                mWordDoc = TryCast(value, WordDocument)
            End Set
        End Property

        Public Property ObjExcelApp() As Object
            Get
                Return mExcelApp
            End Get
            Set(ByVal value As Object)
                mExcelApp = TryCast(value, ExcelApplication)
            End Set
        End Property

        Public Property ObjExcelDoc() As Object
            Get
                Return mExcelDoc
            End Get
            Set(ByVal value As Object)
                mExcelDoc = TryCast(value, ExcelWorkbook)
            End Set
        End Property

        ''' <summary>Brings the window or panel with that handle to the front; 0 when there is none.</summary>
        Public Function APISetForegroundWindow(ByVal hWnd As Integer) As Integer
            Dim Finestra As Control = Control.FromHandle(New IntPtr(hWnd))
            If Finestra Is Nothing Then Return 0
            If Finestra.FindForm() IsNot Nothing Then Finestra.FindForm().Activate()
            Finestra.Focus()
            Return 1
        End Function

        Public Function GetServerStatus(ByRef objApp As Object) As ServerStatus
            Return If(objApp Is Nothing, ServerStatus.ServerNotCreated, ServerStatus.ServerIsReady)
        End Function

        ''' <summary>The stand-in Excel has no window of its own to fit into the panel.</summary>
        Public Sub SetAppSize(ByRef lngHwnd As Integer, ByRef fraApp As Integer, ByRef blnShowCaption As Boolean, ByRef blnShowStatusBar As Boolean, Optional ByRef pOffSetX As Integer = 0, Optional ByRef pOffSetY As Integer = 0)
        End Sub

        ' ================================ Word ================================

        Public Function wrd_ShowApplication(ByRef FrmHeight As Short, ByRef FrmWidth As Short, ByRef InsertIntoFraWord As Boolean, ByRef ShowCaption As Boolean, ByRef ShowStatusBar As Boolean, Optional ByRef frameWord As Integer = 0, Optional ByRef NotVisible As Boolean = False) As Integer
            If mWordApp Is Nothing Then mWordApp = New WordApplication
            If InsertIntoFraWord AndAlso frameWord <> 0 Then MwrdHwnd = frameWord
            Return GartevexErrorCode.OK
        End Function

        Public Function wrd_QuitApplication(ByRef SalvareModifiche As GartevexTipoSalvataggio) As Boolean
            Do While mWordDoc IsNot Nothing
                If Not wrd_CloseDocument(SalvareModifiche) Then Return False
            Loop
            mWordApp = Nothing
            Return True
        End Function

        ''' <summary>Closes the active document: Salva saves it first, EffettuaDomanda asks as Word does when it has changes.</summary>
        Public Function wrd_CloseDocument(ByRef SalvareModifiche As GartevexTipoSalvataggio) As Boolean
            If mWordDoc Is Nothing Then Return True
            If Not ChiediESalva(SalvareModifiche, mWordDoc) Then Return False
            RemoveHandler mWordDoc.Changed, AddressOf AggiornaVista
            mWordApp.ListaDocumenti.Remove(mWordDoc)
            mWordDoc = mWordApp.ListaDocumenti.LastOrDefault()
            mWordApp.Attivo = mWordDoc
            AggiornaVista(Nothing, EventArgs.Empty)
            Return True
        End Function

        Private Shared Function ChiediESalva(ByVal Modo As GartevexTipoSalvataggio, ByVal Documento As DocumentoFile) As Boolean
            If Documento.Saved OrElse Documento.ReadOnly OrElse Modo = GartevexTipoSalvataggio.NonSalvare Then Return True
            If Modo = GartevexTipoSalvataggio.EffettuaDomanda Then
                Select Case MsgBox("Salvare le modifiche a " & Documento.Name & "?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question)
                    Case MsgBoxResult.No : Return True
                    Case MsgBoxResult.Cancel : Return False
                End Select
            End If
            Documento.Save()
            Return True
        End Function

        Public Function wrd_HasFormFieldHiddenOO(ByRef sNameVar As String, ByRef sValue As String) As Boolean
            If mWordDoc Is Nothing Then Return False
            Dim Codice As String = "HIDDEN " & sNameVar & "==" & sValue
            Return mWordDoc.Campi().Any(Function(m) m.Groups("codice").Value = Codice)
        End Function

        ''' <summary>Opens the file into Word (started if it is not) and, with InsertIntoFraWord, shows it in the panel frameWord.</summary>
        Public Function wrd_OpenDocument(ByRef MioPathTesto As String, ByRef MioSolaLettura As Boolean, ByRef InsertIntoFraWord As Boolean, ByRef ShowCaption As Boolean, ByRef ShowStatusBar As Boolean, Optional ByRef frameWord As Integer = 0, Optional ByRef PasswordDoc As String = "") As Integer
            If mWordApp Is Nothing Then mWordApp = New WordApplication
            If Not File.Exists(MioPathTesto) Then Return GartevexErrorCode.FileNonTrovato
            mWordDoc = New WordDocument(MioPathTesto, MioSolaLettura)
            mWordApp.ListaDocumenti.Add(mWordDoc)
            mWordApp.Attivo = mWordDoc
            AddHandler mWordDoc.Changed, AddressOf AggiornaVista
            If InsertIntoFraWord AndAlso frameWord <> 0 Then
                MwrdHwnd = frameWord
                MostraNelPannello(frameWord)
            End If
            Return GartevexErrorCode.OK
        End Function

        Private Sub MostraNelPannello(ByVal Handle As Integer)
            Dim Pannello As Control = Control.FromHandle(New IntPtr(Handle))
            If Pannello Is Nothing Then Exit Sub
            If mVista Is Nothing OrElse mVista.IsDisposed Then
                mVista = New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill, .BackColor = Drawing.Color.White}
            End If
            If mVista.Parent IsNot Pannello Then Pannello.Controls.Add(mVista)
            AggiornaVista(Nothing, EventArgs.Empty)
        End Sub

        Private Sub AggiornaVista(ByVal sender As Object, ByVal e As EventArgs)
            If mVista Is Nothing OrElse mVista.IsDisposed Then Exit Sub
            mVista.Text = If(mWordDoc Is Nothing, "", mWordDoc.TestoVisibile(True).Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf))
        End Sub

        Public Function wrd_SaveDocument(Optional ByRef AltroNomeFile As String = "", Optional ByRef wrdSaveFormat As Short = 0) As Boolean
            Return SalvaDocumento(mWordDoc, AltroNomeFile)
        End Function

        ''' <summary>Saves the document, under AltroNomeFile when one is given (then it is the document's
        ''' name); a read-only one only under another name.</summary>
        Private Shared Function SalvaDocumento(ByVal Documento As DocumentoFile, ByVal AltroNomeFile As String) As Boolean
            If Documento Is Nothing Then Return False
            Try
                If Trim(AltroNomeFile) <> "" Then
                    Documento.SaveAs(AltroNomeFile)
                ElseIf Documento.ReadOnly Then
                    Return False
                Else
                    Documento.Save()
                End If
                Return True
            Catch ex As IOException
                Return False
            Catch ex As UnauthorizedAccessException
                Return False
            End Try
        End Function

        Private Function CampoModulo(ByVal Indice As Integer) As Match
            If mWordDoc Is Nothing Then Return Nothing
            Dim Campi As List(Of Match) = mWordDoc.CampiModulo()
            If Indice < 1 OrElse Indice > Campi.Count Then Return Nothing
            Return Campi(Indice - 1)
        End Function

        Public Function wrd_GetFormFieldsCount() As Short
            Return If(mWordDoc Is Nothing, 0S, CShort(mWordDoc.CampiModulo().Count))
        End Function

        Public Function wrd_GetNameFormField(ByRef iNumPos As Short) As String
            Dim Campo As Match = CampoModulo(iNumPos)
            Return If(Campo Is Nothing, "", WordDocument.NomeCampo(Campo))
        End Function

        Public Function wrd_GetValueFormField(ByRef iNumPos As Short) As String
            Dim Campo As Match = CampoModulo(iNumPos)
            Return If(Campo Is Nothing, "", Campo.Groups("valore").Value)
        End Function

        Public Function wrd_SetValueToFormFieldByName(ByRef sNameField As String, ByRef sValue As String) As Integer
            If mWordDoc Is Nothing Then Return GartevexErrorCode.DocumentoNonAperto
            Dim Nome As String = sNameField
            Dim Campo As Match = mWordDoc.CampiModulo().FirstOrDefault(Function(m) String.Equals(WordDocument.NomeCampo(m), Nome, StringComparison.OrdinalIgnoreCase))
            If Campo Is Nothing Then Return GartevexErrorCode.CampoNonTrovato
            mWordDoc.SostituisciValore(Campo, sValue)
            Return GartevexErrorCode.OK
        End Function

        Public Function wrd_IsDocReadOnly() As Boolean
            Return mWordDoc IsNot Nothing AndAlso mWordDoc.ReadOnly
        End Function

        Public Function wrd_SetDocSaved(ByRef bSaved As Boolean) As Integer
            If mWordDoc Is Nothing Then Return GartevexErrorCode.DocumentoNonAperto
            mWordDoc.Saved = bSaved
            Return GartevexErrorCode.OK
        End Function

        Public Function wrd_IsDocSaved() As Boolean
            Return mWordDoc Is Nothing OrElse mWordDoc.Saved
        End Function

        ''' <summary>The plain text has no protection.</summary>
        Public Function wrd_IsDocProtected() As Boolean
            Return False
        End Function

        Public Function wrd_SetWindowState(ByRef myWindowState As GartevexWindowState) As Integer
            If mWordApp Is Nothing Then Return GartevexErrorCode.ApplicazioneNonAvviata
            Return GartevexErrorCode.OK
        End Function

        ''' <summary>The panel already shows the document as it reads.</summary>
        Public Sub wrd_PreviewDocument()
        End Sub

        Public Function wrd_SetHiddenToFormField(ByRef iNumPos As Short, ByRef HiddenOrNot As Boolean) As Integer
            Dim Campo As Match = CampoModulo(iNumPos)
            If Campo Is Nothing Then Return GartevexErrorCode.CampoNonTrovato
            mWordDoc.SostituisciCodice(Campo, "FORMTEXT " & WordDocument.NomeCampo(Campo) & If(HiddenOrNot, " HIDDEN", ""))
            Return GartevexErrorCode.OK
        End Function

        Public Function wrd_SelectFormField(ByRef iNumPos As Short) As Integer
            If CampoModulo(iNumPos) Is Nothing Then Return GartevexErrorCode.CampoNonTrovato
            mWordDoc.FormFields(CInt(iNumPos)).Select()
            Return GartevexErrorCode.OK
        End Function

        ''' <summary>Writes the document as it reads into PathFilePDF; returns that path, or "" when it fails.</summary>
        Public Function wrd_ExportToPDF(ByRef wrdDoc As Object, ByRef PathFilePDF As String, Optional ByRef pPDF_A As Boolean = False) As String
            Dim Documento As WordDocument = TryCast(wrdDoc, WordDocument)
            If Documento Is Nothing OrElse Trim(PathFilePDF) = "" Then Return ""
            Try
                PdfFile.Scrivi(Documento.TestoVisibile(), PathFilePDF)
                Return PathFilePDF
            Catch ex As IOException
                Return ""
            Catch ex As UnauthorizedAccessException
                Return ""
            End Try
        End Function

        Public Function wrd_WriteText(ByRef sTesto As String) As Integer
            If mWordDoc Is Nothing Then Return GartevexErrorCode.DocumentoNonAperto
            mWordDoc.Sostituisci(mWordDoc.SelStart, mWordDoc.SelEnd, sTesto)
            Return GartevexErrorCode.OK
        End Function

        ''' <summary>No printer is stood in: the document goes nowhere.</summary>
        Public Sub wrd_PrintOutDocument(ByRef NumCopies As Short, ByRef FromPage As Short, ByRef ToPage As Short, ByRef Background As Boolean, Optional ByRef PaperFormat As Short = 0, Optional ByRef PaperOrientation As Short = 0, Optional ByRef PrintAsDepliant As Boolean = False, Optional ByRef RangePagesToPrint As String = "")
        End Sub

        Public Function wrd_GetPagesCount() As Short
            Return If(mWordDoc Is Nothing, 0S, CShort(PdfFile.Impagina(mWordDoc.TestoVisibile()).Count))
        End Function

        ''' <summary>Puts a form field in place of the selection and leaves it selected.</summary>
        Public Sub wrd_InsertFormField(ByRef sname As String, Optional ByRef sInitVal As String = "", Optional ByRef pHidden As Boolean = False)
            If mWordDoc Is Nothing Then Exit Sub
            Dim Inizio As Integer = mWordDoc.SelStart
            Dim Campo As String = ChrW(19) & "FORMTEXT " & sname & If(pHidden, " HIDDEN", "") & ChrW(20) & sInitVal & ChrW(21)
            mWordDoc.Sostituisci(Inizio, mWordDoc.SelEnd, Campo)
            mWordDoc.Posiziona(Inizio, False)
            mWordDoc.Posiziona(Inizio + Campo.Length, True)
        End Sub

        ''' <summary>Inserts sValue as a text hidden when CondizioneHiddenOO (e.g. "VenereStOrig==1") holds.</summary>
        Public Sub wrd_InsertFormFieldHiddenOO(ByRef sValue As String, ByRef CondizioneHiddenOO As String)
            If mWordDoc Is Nothing Then Exit Sub
            mWordDoc.Sostituisci(mWordDoc.SelStart, mWordDoc.SelEnd, ChrW(19) & "HIDDEN " & CondizioneHiddenOO & ChrW(20) & sValue & ChrW(21))
        End Sub

        ''' <summary>A form-field name (spaces made "_") not yet in the document: the name itself, else with 1, 2 ... after it.</summary>
        Public Function wrd_FindFreeNameForFormField(ByRef sNomeCampo As String) As String
            Dim Nome As String = Trim(sNomeCampo).Replace(" ", "_")
            If Nome = "" OrElse mWordDoc Is Nothing Then Return Nome
            Dim Usati As New HashSet(Of String)(mWordDoc.CampiModulo().Select(Function(m) WordDocument.NomeCampo(m)), StringComparer.OrdinalIgnoreCase)
            Dim Libero As String = Nome
            Dim n As Integer = 0
            Do While Usati.Contains(Libero)
                n += 1
                Libero = Nome & n
            Loop
            Return Libero
        End Function

        ''' <summary>Inserts an empty table on lines of its own, with the cursor in its first cell.</summary>
        Public Function wrd_InsertTable(ByRef nRighe As Short, ByRef nColonne As Short, Optional ByRef sTableName As String = "") As Integer
            If mWordDoc Is Nothing Then Return GartevexErrorCode.DocumentoNonAperto
            Dim Inizio As Integer = mWordDoc.SelStart
            Dim Prima As String = If(mWordDoc.InizioRiga(Inizio) = Inizio, "", vbLf)
            Dim Tabella As String = ""
            For r As Integer = 1 To nRighe
                Tabella &= New String(vbTab(0), nColonne) & vbLf
            Next
            mWordDoc.Sostituisci(Inizio, mWordDoc.SelEnd, Prima & Tabella)
            mWordDoc.Posiziona(Inizio + Prima.Length, False)
            Return GartevexErrorCode.OK
        End Function

        Public Function wrd_MoveCursorLeft() As Integer
            Return Sposta(-1, 0)
        End Function

        Public Function wrd_MoveCursorRight() As Integer
            Return Sposta(1, 0)
        End Function

        Public Function wrd_MoveCursorDown() As Integer
            Return Sposta(0, 1)
        End Function

        Private Function Sposta(ByVal Caratteri As Integer, ByVal Righe As Integer) As Integer
            If mWordDoc Is Nothing Then Return GartevexErrorCode.DocumentoNonAperto
            If Caratteri <> 0 Then mWordDoc.SpostaCaratteri(Caratteri, False)
            If Righe <> 0 Then mWordDoc.SpostaRighe(Righe, False)
            Return GartevexErrorCode.OK
        End Function

        ' ================================ Excel ================================

        Public Function xls_ShowApplication(ByRef FrmHeight As Short, ByRef FrmWidth As Short, ByRef InsertIntoFraExcel As Boolean, ByRef ShowCaption As Boolean, ByRef ShowStatusBar As Boolean, Optional ByRef frameExcel As Integer = 0, Optional ByRef MessaggioDisplayAlerts As Boolean = False, Optional ByRef NotVisible As Boolean = False) As Integer
            If mExcelApp Is Nothing Then mExcelApp = New ExcelApplication
            If frameExcel <> 0 Then mxlsHwnd = frameExcel
            Return GartevexErrorCode.OK
        End Function

        Public Function xls_QuitApplication(ByRef SalvareModifiche As GartevexTipoSalvataggio) As Boolean
            Do While mExcelDoc IsNot Nothing
                If Not xls_CloseDocument(SalvareModifiche) Then Return False
            Loop
            mExcelApp = Nothing
            Return True
        End Function

        Public Function xls_CloseDocument(ByRef SalvareModifiche As GartevexTipoSalvataggio) As Boolean
            If mExcelDoc Is Nothing Then Return True
            If Not ChiediESalva(SalvareModifiche, mExcelDoc) Then Return False
            mExcelApp.ListaCartelle.Remove(mExcelDoc)
            mExcelDoc = mExcelApp.ListaCartelle.LastOrDefault()
            mExcelApp.Attiva = mExcelDoc
            Return True
        End Function

        Public Function xls_OpenDocument(ByRef MioPathTesto As String, ByRef MioSolaLettura As Boolean, ByRef InsertIntoFraExcel As Boolean, ByRef ShowCaption As Boolean, ByRef ShowStatusBar As Boolean, Optional ByRef frameExcel As Integer = 0, Optional ByRef NotVisible As Boolean = False) As Integer
            If mExcelApp Is Nothing Then mExcelApp = New ExcelApplication
            If Not File.Exists(MioPathTesto) Then Return GartevexErrorCode.FileNonTrovato
            mExcelDoc = New ExcelWorkbook(mExcelApp, MioPathTesto, MioSolaLettura)
            mExcelApp.ListaCartelle.Add(mExcelDoc)
            mExcelApp.Attiva = mExcelDoc
            Return GartevexErrorCode.OK
        End Function

        Public Function xls_SaveDocument(Optional ByRef AltroNomeFile As String = "") As Boolean
            Return SalvaDocumento(mExcelDoc, AltroNomeFile)
        End Function

        ''' <summary>The workbook's bytes are not read: an open workbook counts as its one sheet.</summary>
        Public Function xls_GetSheetsCount() As Object
            Return If(mExcelDoc Is Nothing, 0, 1)
        End Function

        Public Function xls_IsDocSaved() As Boolean
            Return mExcelDoc Is Nothing OrElse mExcelDoc.Saved
        End Function

        Public Function xls_IsDocReadOnly() As Boolean
            Return mExcelDoc IsNot Nothing AndAlso mExcelDoc.ReadOnly
        End Function

    End Class

End Namespace
