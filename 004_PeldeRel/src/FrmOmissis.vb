''' <summary>
''' Dialog that collects the text for a bookmark field. Before showing it, the caller sets
''' TipoSegnalibro, NomeSegnalibro and ValoreOmissisDefault. Load clears the outputs, then
''' DisegnaForm lays out one or two text boxes according to the type. Confirm copies the boxes into
''' ValoreCampo and ValoreOmissis, raises ConfermaInserimento and closes; Cancel just closes.
''' FormClosing clears the inputs, so the caller reads the outputs after the dialog closes and must
''' set the inputs again before each showing.
''' </summary>
Public Class FrmOmissis
    Public TipoSegnalibro As Integer         ' Tipo 1 = Originale - Tipo 2 = Copia 
    Public NomeSegnalibro As String          ' Segnalibro Sottolineato
    Public ValoreCampo As String             ' Campo che viene inserito nel Campo NORMALE
    Public ValoreOmissis As String           ' Campo che viene inserito nel campo Omissis o Come sostituzione nella Copia
    Public ConfermaInserimento As Boolean    ' Flag in caso di Ok o Annulla
    ''' <summary>
    ''' Replaced with "Omissis" when blank, and cleared again when the form closes.
    ''' </summary>
    Public ValoreOmissisDefault As String    ' Valore di Default del campo Omissis

    Private Sub FrmOmissis_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Outputs are reset on every load, so a result confirmed on an earlier showing is not
            ' returned when this showing is cancelled.
            ConfermaInserimento = False
            ValoreCampo = ""
            ValoreOmissis = ""

            DisegnaForm()

        Catch ex As Exception
            ModPeldeRel.VisualizzaErrori(Me.Name, "FrmOmissis_Load", 0, "")
        End Try
    End Sub

    Private Sub DisegnaForm()
        Try
            LblNomeCampo.Text = "Nome campo: " & NomeSegnalibro
            ' Types 1, 2 and 3 show only the first box at height 170. Any other value, including
            ' the 0 left by FormClosing, gives the two-box layout at height 220.
            If TipoSegnalibro = 1 Then
                LblTitolo.Text = "Inserimento Campo per Originale"
                LblDescr1.Text = "Testo Da Visualizzare nell'Originale:"
                TxtValore1.Text = ""
                TxtValore2.Text = ""
                LblDescr2.Visible = False
                TxtValore2.Visible = False
                Me.Height = 170
            ElseIf TipoSegnalibro = 2 Then
                LblTitolo.Text = "Inserimento Campo per Copie"
                LblDescr1.Text = "Testo Da Visualizzare nella Copia:"
                TxtValore1.Text = ""
                TxtValore2.Text = ""
                LblDescr2.Visible = False
                TxtValore2.Visible = False
                Me.Height = 170
            ElseIf TipoSegnalibro = 3 Then
                LblTitolo.Text = "Inserimento Campo per Impegni"
                LblDescr1.Text = "Testo Da Visualizzare se ci sono Impegni:"
                TxtValore1.Text = ""
                TxtValore2.Text = ""
                LblDescr2.Visible = False
                TxtValore2.Visible = False
                Me.Height = 170
            Else
                LblTitolo.Text = "Inserimento Campo Omissis"
                LblDescr1.Text = "Testo Da Visualizzare nell'Originale:"
                LblDescr2.Text = "Testo Da Visualizzare nella Copia:"
                TxtValore1.Text = ""
                ' Trim makes a whitespace-only default count as blank, so "  " becomes "Omissis".
                If Trim(ValoreOmissisDefault) = "" Then
                    ValoreOmissisDefault = "Omissis"
                End If
                TxtValore2.Text = ValoreOmissisDefault
                LblDescr2.Visible = True
                TxtValore2.Visible = True
                Me.Height = 220
            End If
        Catch ex As Exception
            ModPeldeRel.VisualizzaErrori(Me.Name, "DisegnaForm", 0, "")
        End Try
    End Sub

    Private Sub cmdAnnulla_Click(sender As Object, e As EventArgs) Handles cmdAnnulla.Click
        Try
            Me.Close()
        Catch ex As Exception
            ModPeldeRel.VisualizzaErrori(Me.Name, "cmdAnnulla_Click", 0, "")
        End Try
    End Sub

    Private Sub cmdConferma_Click(sender As Object, e As EventArgs) Handles cmdConferma.Click
        Try
            ' The caller should trust ValoreCampo and ValoreOmissis only when this flag is True.
            ConfermaInserimento = True
            ValoreCampo = TxtValore1.Text
            ' In the single-box layouts TxtValore2 is hidden and emptied, so ValoreOmissis comes
            ' back as an empty string.
            ValoreOmissis = TxtValore2.Text
            Me.Close()
        Catch ex As Exception
            ModPeldeRel.VisualizzaErrori(Me.Name, "cmdConferma_Click", 0, "")
        End Try
    End Sub

    Private Sub FrmOmissis_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Runs on both confirm and cancel, so the inputs never carry over to the next showing.
            TipoSegnalibro = 0
            NomeSegnalibro = ""
            ValoreOmissisDefault = ""
        Catch ex As Exception
            ModPeldeRel.VisualizzaErrori(Me.Name, "FrmOmissis_FormClosing", 0, "")
        End Try
    End Sub

    Private Sub FrmOmissis_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' The window is looked up by its title, so this step depends on Me.Text at the moment
            ' the form is shown.
            SetForegroundWindow(FindWindow(vbNullString, Me.Text))
            TxtValore1.Focus()
        Catch ex As Exception
#If Not DEBUG Then
            ModPeldeRel.ScriviLogErrori(Err.Description, Err.Number, "Form: " & Me.Name & " - Routine FrmOmissis_Shown", True, 0)
#End If
        End Try
    End Sub
End Class
