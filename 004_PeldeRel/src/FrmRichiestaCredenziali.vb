''' <summary>
''' Shows a credentials form whose Username and Password fields callers read after it closes; only
''' confirming fills them.
''' </summary>
Public Class FrmRichiestaCredenziali
    Public Username As String
    Public Password As String

    Private Sub btnConferma_Click(sender As Object, e As EventArgs) Handles btnConferma.Click
        Username = TxtUsername.Text
        Password = txtPsw.Text
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without copying the text boxes, so both fields keep earlier values, or Nothing if
    ''' never confirmed.
    ''' </summary>
    Private Sub cmdEsci_Click(sender As Object, e As EventArgs) Handles cmdEsci.Click
        Me.Close()
    End Sub
End Class
