' Shows a checklist of documents and returns the IDs the user ticks, in one of two modes. Before
' showing the form, the caller fills the public fields with pipe-delimited lists whose entries
' line up by position. If SelezioneFilePathDaConvertire is non-empty, the form works in conversion
' mode and its result goes to ResultIDDocFileDaConvertire. Otherwise it works in signing mode and
' its result goes to ResultSelezionePathFileFirmati. Closing clears every input field but keeps
' the result fields, so the caller can read a result after the form closes.
Imports System.ComponentModel


Public Class frmSelezioneFileFirma

    Public SelezioneFilePathDaFirmare As String
    Public SelezioneFileDescrDaFirmare As String
    Public SelezioneFileIDDaFirmare As String
    Public SelezioneFileTipoDaFirmare As String

    ''' <summary>
    ''' Despite its name, this field ends up holding the chosen document IDs (column 3), joined by
    ''' "|". An empty string means the user cancelled or made no selection.
    ''' </summary>
    Public ResultSelezionePathFileFirmati As String

    Public SelezioneFilePathDaConvertire As String
    Public SelezioneFileDescrDaConvertire As String
    Public SelezioneFileIDDaConvertire As String
    Public SelezioneFileTipoDaConvertire As String

    ''' <summary>
    ''' Used only in conversion mode; when set, the row whose ID equals this value is the only one
    ''' left ticked.
    ''' </summary>
    Public SelezioneFileIDDaCheccare As String

    Public ResultIDDocFileDaConvertire As String
    ''' <summary>
    ''' Runs on every activation, not only the first, so keyboard focus goes back to the list each
    ''' time the form regains focus.
    ''' </summary>
    Private Sub frmSelezioneFileFirma_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Try
            ListFileDoc.Focus()
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "frmSelezioneFileFirma_Activated", 0, "")
        End Try

    End Sub

    Private Sub frmSelezioneFileFirma_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim TxtAll As String
        Dim myArray_Path() As String
        Dim myArray_Desc() As String
        Dim myArray_ID() As String
        Dim myArray_Tipo() As String
        Dim Ind As Integer

        Dim TmpPathFile As String
        Dim TmpTipoEstFile As String

        Dim PassoEseguito As String = ""
        Try


            Me.ListFileDoc.SmallImageList = ImageList1

            ' Both results are reset here because the click handlers append to them rather than
            ' replace them.
            ResultSelezionePathFileFirmati = ""
            ResultIDDocFileDaConvertire = ""

            ' A non-empty conversion path list picks the mode, and the signing fields are ignored.
            ' The description and ID lists must have at least as many "|" entries as the path
            ' list, because the loop below indexes them by the path position.
            If SelezioneFilePathDaConvertire <> "" Then
                Me.Label1.Text = "Selezionare i documenti da convertire in Pdf:"
                Me.cmdConferma.Visible = False
                Me.cmdLanciaConversione.Visible = True
                Me.cmdLanciaConversione.Enabled = True

                PassoEseguito = "Caricamento Lista File"
                TxtAll = SelezioneFilePathDaConvertire
                myArray_Path = Split(TxtAll, "|", , CompareMethod.Text)

                TxtAll = SelezioneFileDescrDaConvertire
                myArray_Desc = Split(TxtAll, "|", , CompareMethod.Text)

                TxtAll = SelezioneFileIDDaConvertire
                myArray_ID = Split(TxtAll, "|", , CompareMethod.Text)

                TxtAll = SelezioneFileTipoDaConvertire
                myArray_Tipo = Split(TxtAll, "|", , CompareMethod.Text)
            Else
                Me.cmdConferma.Visible = True

                PassoEseguito = "Caricamento Lista File"
                TxtAll = SelezioneFilePathDaFirmare
                myArray_Path = Split(TxtAll, "|", , CompareMethod.Text)

                TxtAll = SelezioneFileDescrDaFirmare
                myArray_Desc = Split(TxtAll, "|", , CompareMethod.Text)

                TxtAll = SelezioneFileIDDaFirmare
                myArray_ID = Split(TxtAll, "|", , CompareMethod.Text)

                TxtAll = SelezioneFileTipoDaFirmare
                myArray_Tipo = Split(TxtAll, "|", , CompareMethod.Text)

            End If

            Me.ListFileDoc.Items.Clear()

            ' Each row gets the description as its text, the file name in column 1, the full path
            ' in column 2 and the ID in column 3. The Items(Ind) lookups rely on the Clear above
            ' so that the row index equals the array index.
            For Ind = 0 To UBound(myArray_Path)
                'estraggo il tipo del file in base all'estensione del file 

                TmpTipoEstFile = "altrofile"
                TmpPathFile = EstensioneFile(myArray_Path(Ind), True)
                ' The resulting string is used as an image key in ImageList1, so it has to match
                ' the key names there exactly, including "Tim eStamp".
                Select Case UCase(TmpPathFile)
                    Case ".PDF"
                        TmpTipoEstFile = "Pdf"
                    Case ".DOC", ".RTF"
                        TmpTipoEstFile = "Word"
                    Case ".XLS"
                        TmpTipoEstFile = "Excel"
                    Case ".XML"
                        TmpTipoEstFile = "Xml"
                    Case ".HTM", ".HTML"
                        TmpTipoEstFile = "Htm"
                    Case ".GIF", ".JPG", ".TIF", ".BMP"
                        TmpTipoEstFile = "Image"
                    Case ".MSG", ".EML"
                        TmpTipoEstFile = "Mail"
                    Case ".M7M"
                        TmpTipoEstFile = "Tim eStamp"
                    Case Else
                        ' Catches any extension starting with ".P7". For example, ".P7M" gives
                        ' Right 4 ".P7M" and Left 3 ".P7", and so does ".P7S".
                        If Strings.Left(Trim(Strings.Right(UCase(TmpPathFile), 4)), 3) = ".P7" Then
                            TmpTipoEstFile = "DigitalSign"
                        End If
                End Select

                Me.ListFileDoc.Items.Add("", myArray_Desc(Ind), TmpTipoEstFile)
                Me.ListFileDoc.Items(Ind).SubItems.Add(NomeFileDaPercorso(myArray_Path(Ind), False))
                Me.ListFileDoc.Items(Ind).SubItems.Add(myArray_Path(Ind))
                Me.ListFileDoc.Items(Ind).SubItems.Add(myArray_ID(Ind))
                ' Ticking the row raises ItemChecked, which turns cmdConferma on as soon as the
                ' first row is added.
                Me.ListFileDoc.Items(Ind).Checked = True
            Next
            If SelezioneFilePathDaConvertire <> "" Then
                If SelezioneFileIDDaCheccare <> "" Then
                    For Ind = 0 To Me.ListFileDoc.Items.Count - 1
                        ' The string on the right is converted to a number for the comparison, so
                        ' "12" and "012" both match an ID of 12. Every other row is unticked.
                        If Val(SelezioneFileIDDaCheccare) = Me.ListFileDoc.Items(Ind).SubItems(3).Text Then
                            Me.ListFileDoc.Items(Ind).Checked = True
                        Else
                            Me.ListFileDoc.Items(Ind).Checked = False
                        End If
                    Next
                End If

            End If

            ' Selecting and focusing the first row gives keyboard navigation a starting point.
            If Me.ListFileDoc.Items.Count > 0 Then
                PassoEseguito = "Selezione Primo File della Lista"
                Me.ListFileDoc.Items(0).Selected = True
                Me.ListFileDoc.Items(0).Focused = True
            End If
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "frmSelezioneFileFirma_Load", 0, PassoEseguito)
        End Try

    End Sub

    Private Sub cmdConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConferma.Click
        Try

            ' Rows are visited in list order, so the IDs come back in the order they were shown.
            For Ind As Integer = 0 To Me.ListFileDoc.Items.Count - 1
                If Me.ListFileDoc.Items(Ind).Checked Then

                    If ResultSelezionePathFileFirmati = "" Then
                        ResultSelezionePathFileFirmati = Me.ListFileDoc.Items(Ind).SubItems(3).Text
                    Else
                        ResultSelezionePathFileFirmati = ResultSelezionePathFileFirmati & "|" & Me.ListFileDoc.Items(Ind).SubItems(3).Text

                    End If
                End If
            Next

            ' Closing fires the Closing handler, which clears the inputs but leaves this result
            ' for the caller to read.
            Me.Close()
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "cmdConferma_Click", 0, "")
        End Try

    End Sub

    Private Sub cmdEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEsci.Click
        Try
            ' Clearing the result lets the caller treat an empty string as a cancel.
            ResultSelezionePathFileFirmati = ""

            Me.Close()
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "cmdEsci_Click", 0, "")
        End Try

    End Sub

    ''' <summary>
    ''' Re-scans all rows on each change and enables confirmation only while at least one row is
    ''' ticked. It stops at the first ticked row it finds.
    ''' </summary>
    Private Sub ListFileDoc_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles ListFileDoc.ItemChecked
        Dim i As Integer = 0
        Dim appflag As Boolean = False

        Try
            appflag = False
            For i = 0 To Me.ListFileDoc.Items.Count - 1
                If Me.ListFileDoc.Items(i).Checked Then
                    appflag = True
                    Exit For
                End If
            Next
            If appflag Then
                Me.cmdConferma.Enabled = True
            Else
                Me.cmdConferma.Enabled = False
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same gathering as cmdConferma_Click, but it writes to the conversion result. Unticked rows
    ''' are left out, so with no row ticked the result stays "".
    ''' </summary>
    Private Sub cmdLanciaConversione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLanciaConversione.Click
        Try

            For Ind As Integer = 0 To Me.ListFileDoc.Items.Count - 1
                If Me.ListFileDoc.Items(Ind).Checked Then
                    If ResultIDDocFileDaConvertire = "" Then
                        ResultIDDocFileDaConvertire = Me.ListFileDoc.Items(Ind).SubItems(3).Text
                    Else
                        ResultIDDocFileDaConvertire = ResultIDDocFileDaConvertire & "|" & Me.ListFileDoc.Items(Ind).SubItems(3).Text

                    End If
                End If
            Next

            Me.Close()
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "cmdLanciaConversione_Click", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the inputs so the same instance cannot reuse a previous list. The caller must fill
    ''' them again before each show.
    ''' </summary>
    Private Sub frmSelezioneFileFirma_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        SelezioneFilePathDaConvertire = ""
        SelezioneFileDescrDaConvertire = ""
        SelezioneFileIDDaConvertire = ""
        SelezioneFileTipoDaConvertire = ""
        SelezioneFilePathDaFirmare = ""
        SelezioneFileDescrDaFirmare = ""
        SelezioneFileIDDaFirmare = ""
        SelezioneFileTipoDaFirmare = ""
        SelezioneFileIDDaCheccare = ""

    End Sub

    ''' <summary>
    ''' Ticks every row. Each change raises ItemChecked, which keeps cmdConferma enabled.
    ''' </summary>
    Private Sub btnST_Click(sender As Object, e As EventArgs) Handles btnST.Click
        For I As Integer = 0 To Me.ListFileDoc.Items.Count - 1
            Me.ListFileDoc.Items(I).Checked = True
        Next I
    End Sub

    ''' <summary>
    ''' Unticks every row. The last change leaves cmdConferma disabled through ItemChecked.
    ''' </summary>
    Private Sub btnDT_Click(sender As Object, e As EventArgs) Handles btnDT.Click
        For I As Integer = 0 To Me.ListFileDoc.Items.Count - 1
            Me.ListFileDoc.Items(I).Checked = False
        Next I
    End Sub

End Class
