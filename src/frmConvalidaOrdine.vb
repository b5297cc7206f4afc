Public Class frmConvalidaOrdine

    Private Sub frmConvalidaOrdine_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any close, by OK or the window box, saves edits, the row still being edited included.
        ' GetChanges returns Nothing when nothing changed, so Update is skipped.
        Me.MovimentoOrdineBindingSource.EndEdit()
        If Not Me.DBGestioneProduzioneDataSet.MovimentoOrdine Is Nothing AndAlso Not Me.DBGestioneProduzioneDataSet.MovimentoOrdine.GetChanges() Is Nothing Then
            Me.MovimentoOrdineTableAdapter.Update(Me.DBGestioneProduzioneDataSet.MovimentoOrdine)
            Me.DBGestioneProduzioneDataSet.MovimentoOrdine.AcceptChanges()
        End If
    End Sub

    Public Sub avvia(ByVal IDOrdineT As Integer)
        ' Only the movement lines of the given order are loaded, before the dialog opens.
        Me.MovimentoOrdineTableAdapter.Fill(Me.DBGestioneProduzioneDataSet.MovimentoOrdine, IDOrdineT)
        Me.ArticoliTableAdapter.Fill(Me.DBGestioneProduzioneDataSet.Articoli)
        Me.ShowDialog()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
