Imports PRIRIMEXLibrary.Connessione
Public Class frmNomi
    ''' <summary>
    ''' Shared by avvia, which resets it, and by the confirm handler, which fills it. It is the
    ''' object avvia returns.
    ''' </summary>
    Private selezione As New Selezionato

    ''' <summary>
    ''' Shows the Nomi list and returns the chosen pair: Valore_1 the Italian name, Valore_2 the
    ''' Latin one; both empty when the window closes without a choice.
    ''' </summary>
    Public Function avvia()
        ' These are cleared on every call, so a cancel after an earlier choice returns empty
        ' values rather than the old pair.
        selezione.Valore_1 = ""
        selezione.Valore_2 = ""
        ' ShowDialog blocks until Close; Load runs inside it and fills the grid.
        Me.ShowDialog()
        Return selezione
    End Function

    Private Sub frmNomi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dTbl As New System.Data.DataTable
        Dim DBa As New System.Data.SqlClient.SqlDataAdapter(cmdLeggiNomi)

        Cnn(0).Open()
        DBa.Fill(dTbl)
        DBGNomi.DataSource = dTbl
        Cnn(0).Close()
    End Sub

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click, DBGNomi.DoubleClick
        If DBGNomi.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Nome!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' ToString turns a DBNull cell into "", so a name missing from the database comes back as
        ' an empty string.
        selezione.Valore_1 = DBGNomi.CurrentRow.Cells.Item("NomeItaliano").Value.ToString
        selezione.Valore_2 = DBGNomi.CurrentRow.Cells.Item("NomeLatino").Value.ToString
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub TSNome_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TSNome.KeyPress
        If e.KeyChar = Chr(13) Then
            ' The filter applies only on Enter. Quotes are doubled to keep the literal valid, e.g.
            ' d'oro becomes 'd''oro'; the * wildcards match anywhere, and empty text shows every
            ' row.
            CType(DBGNomi.DataSource, DataTable).DefaultView.RowFilter = "NomeItaliano LIKE '*" & TSNome.Text.Replace("'", "''") & "*'"
        End If
    End Sub
End Class
