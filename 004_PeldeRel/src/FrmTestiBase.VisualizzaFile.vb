' Opens the file named by PathFileAperto, choosing how by its extension. Word files are shown in
' PnlWord and Excel workbooks through ClsOffice, while any other type is handed to the operating
' system. A waiting panel stays visible during the work and is hidden at the end, whether the
' method finishes normally or through the catch block. MessaggioErr is reset before each step so
' that an error report names the step that failed. Opening one Office kind first quits the other
' when its panel is visible.
Imports TalveTo.ClsGartevexOffice
Imports GartevexEmail
Imports GartevexCrypt.Crypt
Imports GartevexDB
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class FrmTestiBase
    Inherits System.Windows.Forms.Form

#Region " Gestione Documento "
    ''=========================================================================
    Private Sub VisualizzaFile()
        ''=========================================================================
        Dim PathFile As String
        ' Holds a label for the current step; the outer catch passes its last value to
        ' VisualizzaErrori.
        Dim MessaggioErr As String = ""
        Dim Result As Integer
        Try
            MessaggioErr = "Test Esistenza '" & PathFileAperto & "'"
            ' An empty or blank path, or one that Dir cannot find, leaves quietly before the
            ' waiting panel is shown.
            If Trim(PathFileAperto) = "" Then Exit Sub
            If Dir(PathFileAperto) = "" Then Exit Sub

            MessaggioErr = "Impostazione PnlAttesa"
            PathFile = NomeFileDaPercorso(PathFileAperto, False)
            lblAttesaCaricamento.Text = "APERTURA IN CORSO.."
            lblAttesaDett.Text = PathFile
            PnlAttesa.Visible = True
            ' Lets the waiting panel repaint before the Office start, which may take a while.
            Application.DoEvents()

            MessaggioErr = "Lettura Estensione File"
            Dim StrEstensione As String = EstensioneFile(PathFileAperto, False)
            lblAttesaCaricamento.Text = "Lettura estensione file... - " + PathFileAperto
            ' UCase makes the match case-insensitive, so ".Docx" falls into the Word branch.
            Select Case UCase(StrEstensione)
                Case ".DOC", ".DOCX", ".RTF", ".DOT"

                    MessaggioErr = "Documento Word: Chiusura Excel"
                    ' Only one Office panel is kept at a time, so Excel is quit when its panel is
                    ' still visible.
                    If PnlExcel.Visible = True Then
                        QuitExcel()
                    End If
                    PnlWord.Visible = True
                    lblAttesaCaricamento.Text = PathFileAperto + " - Avvio Word - ShowApplication..."

                    MessaggioErr = "Documento Word: Apertura Word"
                    Try
                        ' The form size is converted from pixels to twips and then to Short. If
                        ' this throws, for example because a value exceeds the Short range of
                        ' 32767, the catch retries with a fixed 25380 by 14625 twips.
                        Result = ClsOffice.wrd_ShowApplication(CShort(VB6.PixelsToTwipsX(Me.Width)), CShort(VB6.PixelsToTwipsY(Me.Height)), True, True, True, PnlWord.Handle, False)
                    Catch ex As Exception
                        MessaggioErr = "Documento Word: Apertura Word con dimensioni fisse"
                        Result = ClsOffice.wrd_ShowApplication(25380, 14625, True, True, True, PnlWord.Handle, False)
                    End Try
                    lblAttesaCaricamento.Text = "Result: " & Result

                    ' A Result of zero is treated as success; only then is the document opened.
                    If Result = 0 Then
                        MessaggioErr = "Documento Word: Apertura Documento '" + PathFileAperto + "'"
                        lblAttesaCaricamento.Text = "Avvio Word - OpenDocument... - " + PathFileAperto
                        Result = ClsOffice.wrd_OpenDocument(PathFileAperto, False, True, True, True, PnlWord.Handle, "")
                        ' A nonzero Result is logged and shown to the user, but the method goes on
                        ' so the waiting panel is still hidden.
                        If Result <> 0 Then
                            ScriviLogErrori("Error " & Result & ":" & Err.Description, Err.Number, MessaggioErr, False, 0)
                            MsgBox("Error " & Result & ":" & vbCrLf & Err.Description, vbExclamation, ProcPerMsg)
                        End If
                    Else
                        ScriviLogErrori("Error " & Result & ":" & Err.Description, Err.Number, MessaggioErr, False, 0)
                        lblAttesaCaricamento.Text = "Error " & Result & ":" & vbCrLf & Err.Description
                        MsgBox("Error " & Result & ":" & vbCrLf & Err.Description, vbExclamation, ProcPerMsg)
                    End If

                Case ".XLS", ".XLSX"
                    MessaggioErr = "Documento Excel: Chiusura Word"
                    If PnlWord.Visible = True Then
                        QuitWord()
                    End If
                    PnlExcel.Visible = True

                    MessaggioErr = "Documento Excel: Apertura Excel"
                    Result = ClsOffice.xls_ShowApplication(CShort(VB6.PixelsToTwipsX(Me.Width)), CShort(VB6.PixelsToTwipsY(Me.Height)), False, True, True, 0, False, False)
                    If Result = 0 Then
                        Dim SWRO As Boolean
                        ' A TipoOffice of 2 sets SWRO to True and any other value sets it to
                        ' False; SWRO is the second argument of xls_OpenDocument.
                        Select Case TipoOffice
                            Case 2 : SWRO = True
                            Case Else : SWRO = False
                        End Select
                        MessaggioErr = "Documento Excel: Apertura Documento Excel"
                        Result = ClsOffice.xls_OpenDocument(PathFileAperto, SWRO, False, True, True, 0, False)
                        If Result <> 0 Then
                            ScriviLogErrori("Error " & Result & ":" & Err.Description, Err.Number, MessaggioErr, False, 0)
                            MsgBox("Error " & Result & ":" & vbCrLf & Err.Description, vbExclamation, ProcPerMsg)
                        End If
                    Else
                        ScriviLogErrori("Error " & Result & ":" & Err.Description, Err.Number, MessaggioErr, False, 0)
                        MsgBox("Error " & Result & ":" & vbCrLf & Err.Description, vbExclamation, ProcPerMsg)
                    End If

                ' Any other extension, including a file with none, is opened by Process.Start with
                ' the program the shell associates with it.
                Case Else
                    MessaggioErr = "Documento Generico: Apertura Documento"
                    'Questo codice mi permette di aprire un qualsiasi 
                    'documento in formato elettronico
                    Diagnostics.Process.Start(PathFileAperto)
            End Select
            ' Reached after every branch, including failed Office results, so the waiting panel
            ' never stays on screen.
            lblAttesaCaricamento.Text = "Fine di VisualizzaFile..."
            PnlAttesa.Visible = False
            lblAttesaDett.Text = ""
            Exit Sub
        Catch ex As Exception
            ' The error path also hides the panel and clears the detail label before reporting the
            ' step held in MessaggioErr.
            lblAttesaCaricamento.Text = "Accesso a gestione errori"
            PnlAttesa.Visible = False
            lblAttesaDett.Text = ""
            VisualizzaErrori(Me.Name, "VisualizzaFile", 0, MessaggioErr)
        End Try
    End Sub

#End Region

End Class
