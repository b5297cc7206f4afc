''' <summary>
''' Asks how many labels to print for lot Codice: the number that replaces the label's P88 token.
''' Returns it, or 0 when the user cancels.
''' </summary>
Public Class frmQuantitaColli

    Private Colli As Long

    Public Function avvia(ByVal Codice As String) As Long
        lblLotto.Text = "Lotto " & Codice
        BTColli.Text = "1"
        Me.ShowDialog()
        Return Colli
    End Function

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        If Not IsNumeric(BTColli.Text) OrElse CDec(BTColli.Text) < 1 OrElse CDec(BTColli.Text) <> Int(CDec(BTColli.Text)) Then
            MsgBox("Inserire un numero intero maggiore di zero!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Colli = CLng(BTColli.Text)
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Colli = 0
        Me.Close()
    End Sub

End Class
