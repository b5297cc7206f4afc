''' <summary>
''' Asks the price of the goods passed into production. Returns it, or 0 when the user cancels.
''' </summary>
Public Class frmPrezzo

    Private Prezzo As Decimal

    Public Function avvia() As Decimal
        BTPrezzo.Text = "0"
        Me.ShowDialog()
        Return Prezzo
    End Function

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        If Not IsNumeric(BTPrezzo.Text) OrElse CDec(BTPrezzo.Text) < 0 Then
            MsgBox("Inserire un prezzo valido!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Prezzo = CDec(BTPrezzo.Text)
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Prezzo = 0
        Me.Close()
    End Sub

End Class
