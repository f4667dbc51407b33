' Test form that drives one TalveTo.ClsGartevexOffice object to show Word or Excel, as Microsoft
' Office or OpenOffice, open fixed test files from the program's startup folder, close them and
' quit the applications. The object is created once in Load and shared by every handler, and each
' button handler only calls a private routine that does the work and reports errors through
' VisualizzaErrori. Opening a document always first calls the matching show routine. Closing the
' form runs the four close and quit routines in order. Option Compare Text makes string
' comparisons here, such as the window-title test, case-insensitive.
Option Compare Text
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class FrmTestOffice
    ''' <summary>
    ''' Shared office wrapper; it stays Nothing until Load assigns it, so every routine below
    ''' depends on Load having run.
    ''' </summary>
    Private ClsOffice As TalveTo.ClsGartevexOffice

    ''' <summary>
    ''' These flag values match the Win32 SetWindowPos constants and are combined with Or when used
    ''' together.
    ''' </summary>
    Public Const SWP_NOMOVE As Short = &H2S
    Public Const SWP_NOSIZE As Short = &H1S
    Public Const SWP_NOZORDER As Short = &H4S
    Public Const SWP_SHOWWINDOW As Short = &H40S
    Private Shared ReadOnly HWND_BOTTOM As IntPtr = New IntPtr(1)

    ''' <summary>
    ''' Each button handler has its own Try, even though the routine it calls also catches, and
    ''' passes its own name so VisualizzaErrori can tell where the error came from.
    ''' </summary>
    Private Sub CmdApriWord_Click(sender As System.Object, e As System.EventArgs) Handles CmdApriWord.Click
        Try
            Call ApriWord()
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "CmdApriWord_Click", 0, "")
        End Try
    End Sub

    Private Sub ApriWord()
        Try
            ' The Office/OpenOffice type is set again on every call, so changing the option
            ' between clicks takes effect on the next open.
            If (OptOffice.Checked) Then
                ClsOffice.TipoOffice = TalveTo.GartevexTipoOffice.Office
            Else
                ClsOffice.TipoOffice = TalveTo.GartevexTipoOffice.OpenOffice
            End If

            ' The frame size is converted from pixels to twips and narrowed to Short. At 96 DPI,
            ' 15 twips per pixel makes a 400-pixel frame 6000 twips. A size above 32767 twips
            ' overflows CShort and ends in the Catch. The frame's handle is passed as the host
            ' window.
            If ClsOffice.wrd_ShowApplication(CShort(VB6.PixelsToTwipsX(FraWord.Width)), CShort(VB6.PixelsToTwipsY(FraWord.Height)), True, True, True, CInt(FraWord.Handle), False) <> TalveTo.GartevexErrorCode.OK Then
                MsgBox("Errore nell'Apertura di word")
            End If
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "ApriWord", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opening the document always shows Word first, so the document is loaded into the freshly
    ''' shown application.
    ''' </summary>
    Private Sub CmdApriDoc_Click(sender As System.Object, e As System.EventArgs) Handles CmdApriDoc.Click
        Try
            Call ApriWord()
            Call ApriDocWord()
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "CmdApriDoc_Click", 0, "")
        End Try

    End Sub

    Private Sub ApriDocWord()
        Try
            ' Test.doc must sit next to the executable. If it is missing, the full path is shown
            ' and the library is never called.
            If Not System.IO.File.Exists(Application.StartupPath & "\Test.doc") Then
                MsgBox("File Non Trovato!" & vbCrLf & Application.StartupPath & "\Test.doc")
                Exit Sub
            End If

            If ClsOffice.wrd_OpenDocument(Application.StartupPath & "\Test.doc", False, True, True, True, CInt(FraWord.Handle), False) <> TalveTo.GartevexErrorCode.OK Then
                MsgBox("Errore nell'Apertura del documento")
            End If

        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "ApriDocWord", 0, "")
        End Try
    End Sub

    Private Sub FrmTestOffice_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ClsOffice = New TalveTo.ClsGartevexOffice
            ' The wrapper is configured before any button can use it. With DisattivaMsgBox set to
            ' False, its own message boxes are not turned off.
            ClsOffice.PercorsoSiClientPC = PathSiClient
            ClsOffice.DisattivaMsgBox = False
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "CmdApriDoc_Click", 0, "")
        End Try
    End Sub

    Private Sub CmdChiudiDoc_Click(sender As System.Object, e As System.EventArgs) Handles CmdChiudiDoc.Click
        Try
            Call ChiudiDocWord()
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "CmdChiudiDoc_Click", 0, "")
        End Try

    End Sub

    Private Sub ChiudiDocWord()
        Try
            ' Closing is attempted only when a document object exists, so clicking with nothing
            ' open does nothing. Changes are discarded.
            If Not ClsOffice.ObjWordDoc Is Nothing Then
                If Not ClsOffice.wrd_CloseDocument(TalveTo.GartevexTipoSalvataggio.NonSalvare) Then
                    MsgBox("Errore nella chiusura del documento word")
                End If
            End If
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "ChiudiDocWord", 0, "")
        End Try
    End Sub

    Private Sub CmdChiudiWord_Click(sender As System.Object, e As System.EventArgs) Handles CmdChiudiWord.Click
        Try
            Call ChiudiWord()
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "CmdChiudiWord_Click", 0, "")
        End Try
    End Sub

    Private Sub ChiudiWord()
        Try
            ' The quit call returns a Boolean, unlike the show and open calls, which are compared
            ' with an error code.
            If Not ClsOffice.wrd_QuitApplication(TalveTo.GartevexTipoSalvataggio.NonSalvare) Then
                MsgBox("Errore nella chiusura dei word")
            End If

        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "ChiudiWord", 0, "")
        End Try
    End Sub

    Private Sub CmdApriExcel_Click(sender As System.Object, e As System.EventArgs) Handles CmdApriExcel.Click
        Try
            Call ApriExcel()
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "CmdApriExcel_Click", 0, "")
        End Try
    End Sub
    Private Sub ApriExcel()
        Try
            ' Excel uses its own option button, so Word and Excel can be opened with different
            ' office types.
            If (OptExcel.Checked) Then
                ClsOffice.TipoOffice = TalveTo.GartevexTipoOffice.Office
            Else
                ClsOffice.TipoOffice = TalveTo.GartevexTipoOffice.OpenOffice
            End If

            ' Excel is shown twice. The first call uses the frame size and its result is
            ' discarded. The second call, with zero size, is the one whose result decides the
            ' error message.
            ClsOffice.xls_ShowApplication(CShort(VB6.PixelsToTwipsX(FraWord.Width)), CShort(VB6.PixelsToTwipsY(FraWord.Height)), False, True, True, 0, True, False)

            If ClsOffice.xls_ShowApplication(0, 0, False, True, True, 0, True, False) <> TalveTo.GartevexErrorCode.OK Then
                MsgBox("Errore nell'Apertura di Excel")
            End If
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "ApriExcel", 0, "")
        End Try
    End Sub
    Private Sub CmdApriDocExcel_Click(sender As System.Object, e As System.EventArgs) Handles CmdApriDocExcel.Click
        Try
            Call ApriExcel()
            Call ApriDocExcel()
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "CmdApriDocExcel_Click", 0, "")
        End Try
    End Sub
    Private Sub ApriDocExcel()
        Dim VersioneOffice As String
        Try
            If Not System.IO.File.Exists(Application.StartupPath & "\Test.xls") Then
                MsgBox("File Non Trovato!" & vbCrLf & Application.StartupPath & "\Test.xls")
                Exit Sub
            End If

            ' The handle argument is 0 here, unlike the Word open, which passes the frame's
            ' handle.
            If ClsOffice.xls_OpenDocument(Application.StartupPath & "\Test.xls", False, True, True, True, 0, False) <> TalveTo.GartevexErrorCode.OK Then
                MsgBox("Errore nell'Apertura del documento")
                Exit Sub
            End If

            ' Only for Microsoft Office: a writable workbook is marked unsaved, activated and
            ' saved at once.
            If ClsOffice.TipoOffice = TalveTo.GartevexTipoOffice.Office Then
                If ClsOffice.ObjExcelDoc.ReadOnly = False Then
                    ClsOffice.ObjExcelDoc.Saved = False
                    If ClsOffice.TipoOffice = TalveTo.GartevexTipoOffice.Office Then
                        ClsOffice.ObjExcelDoc.Activate()
                    End If
                    Call ClsOffice.xls_SaveDocument()
                End If
                ' The version string is cut to the text before the first dot, so "16.0" becomes
                ' "16". A string without a dot is left unchanged.
                VersioneOffice = ClsOffice.ObjExcelDoc.Parent.Version

                ' Correzione 22/10/2012 
                If InStr(1, VersioneOffice, ".") > 0 Then
                    VersioneOffice = Mid(VersioneOffice, 1, InStr(1, VersioneOffice, ".") - 1)
                End If
                Call Val(VersioneOffice)
            End If
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "ApriDocexcel", 0, "")
        End Try
    End Sub
    Private Sub CmdChiudiDocExcel_Click(sender As System.Object, e As System.EventArgs) Handles CmdChiudiDocExcel.Click
        Try
            Call ChiudiDocExcel()
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "CmdChiudiDocExcel_Click", 0, "")
        End Try
    End Sub
    Private Sub ChiudiDocExcel()
        Try
            'Chiude il documento corrente
            If Not ClsOffice.ObjExcelDoc Is Nothing Then

                ' This Microsoft Office path brings the first running EXCEL process to the
                ' foreground. The loop exits after one process, and it does not run when none is
                ' found.
                If ClsOffice.TipoOffice <> TalveTo.GartevexTipoOffice.OpenOffice Then
                    Dim Proc As System.Diagnostics.Process()
                    Dim i As Integer
                    Dim nome As String
                    Proc = System.Diagnostics.Process.GetProcessesByName("EXCEL")
                    For i = 0 To Proc.Length - 1
                        nome = Proc(i).MainWindowTitle
                        AppActivate(Proc(i).Id)
                        Exit For
                    Next i

                    Application.DoEvents()
                    ' A key press and its release (flag 2) are sent to the foreground window.
                    ' DoEvents and the 500 ms pause let them be handled before the workbooks are
                    ' closed.
                    keybd_event(9, 0, 1, 0)
                    keybd_event(9, 0, 2, 0)
                    Application.DoEvents()
                    Threading.Thread.Sleep(500)

                    ' Each workbook is flagged as saved and then closed through the wrapper with
                    ' Salva. On the first failure, ScreenUpdating is turned back on and the loop
                    ' stops.
                    For Each workbookItem In ClsOffice.ObjExcelApp.Workbooks
                        workbookItem.Saved = True
                        If Not ClsOffice.xls_CloseDocument(TalveTo.GartevexTipoSalvataggio.Salva) Then
                            ClsOffice.ObjExcelApp.ScreenUpdating = True
                            MsgBox("Errore nella chiusura del documento Excel")
                            Exit Sub
                        End If
                    Next
                End If

            End If

        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "ChiudiDocExcel", 0, "")
        End Try
    End Sub
    Private Sub CmdChiudiExcel_Click(sender As System.Object, e As System.EventArgs) Handles CmdChiudiExcel.Click
        Try
            Call ChiudiExcel()
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "CmdChiudiExcel_Click", 0, "")
        End Try
    End Sub
    Private Sub ChiudiExcel()
        Try
            ' After a successful quit, every EXCEL process on the machine with a blank main-window
            ' title is killed, including ones this form did not start.
            If Not ClsOffice.xls_QuitApplication(TalveTo.GartevexTipoSalvataggio.NonSalvare) Then
                MsgBox("Errore nella chiusura di Excel")
            Else

                ' Chiudo il processo Excel che al 
                ' momento della chiusura di Excel è ancora Aperto
                Dim Processi As Process()
                Dim i As Integer
                Processi = Process.GetProcessesByName("EXCEL")
                For i = 0 To Processi.Length - 1
                    If Trim(Processi(i).MainWindowTitle) = "" Then
                        Processi(i).Kill()
                    End If
                Next i

            End If
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "ChiudiWord", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Word is closed before Excel, and each document is closed before its application. Each
    ''' routine catches its own errors, so a failure in one does not skip the rest.
    ''' </summary>
    Private Sub FrmTestOffice_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            Call ChiudiDocWord()
            Call ChiudiWord()
            Call ChiudiDocExcel()
            Call ChiudiExcel()
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "FrmTestOffice_FormClosing", 0, "")
        End Try
    End Sub
End Class
