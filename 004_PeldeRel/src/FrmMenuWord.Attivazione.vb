' Each time the form is activated it calls AttivaExcel and reports any exception through
' VisualizzaErrori.
Partial Public Class FrmMenuWord
    Inherits System.Windows.Forms.Form

    Private Sub FrmMenuWord_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            AttivaExcel()
        Catch ex As Exception
            ' The exception is caught, so activation never fails because of it.
            VisualizzaErrori(Me.Name, "FrmMenuWord_Activated", 0L, "")
        End Try
    End Sub

End Class
