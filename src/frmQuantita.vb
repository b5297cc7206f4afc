Imports Generale

''' <summary>
''' Asks how much to draw from lot Codice (TipoLotto "IN" or "OUT"), showing its residual. Returns
''' the quantity, or 0 when the user cancels.
''' </summary>
Public Class frmQuantita

    Private Quantita As Decimal
    ''' <summary>
    ''' The residual is read once, in avvia, and btnConferma checks the typed quantity against this
    ''' value.
    ''' </summary>
    Private Residua As Decimal

    Public Function avvia(ByVal Codice As String, ByVal TipoLotto As String) As Decimal
        Residua = calcolaQuantitaResidua(Codice, TipoLotto)
        lblLotto.Text = "Lotto " & Codice & " - quantità residua: " & formattaDecimal(Residua)
        ' The box proposes the whole residual, so confirming at once takes everything left in the
        ' lot.
        BTQuantita.Text = formattaDecimal(Residua)
        Me.ShowDialog()
        Return Quantita
    End Function

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        ' OrElse keeps CDec away from non-numeric text. With Residua 12.5, entering 12.5 is
        ' accepted, while 13 and 0 are rejected.
        If Not IsNumeric(BTQuantita.Text) OrElse CDec(BTQuantita.Text) <= 0 Then
            MsgBox("Inserire una quantità maggiore di zero!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If CDec(BTQuantita.Text) > Residua Then
            MsgBox("La quantità supera la quantità residua del lotto!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Quantita = CDec(BTQuantita.Text)
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' A cancel gives 0, which the confirm checks never accept, so callers can tell a cancel
        ' from a real quantity.
        Quantita = 0
        Me.Close()
    End Sub

End Class
