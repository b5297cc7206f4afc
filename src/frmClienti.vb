''' <summary>
''' Lets the user pick a customer from a database-filled grid, filter it by description on Enter,
''' and hand back the chosen code and description. avvia clears the selection, shows the form
''' modally and returns selezione once it closes. Confirming by button or double-click fills both
''' values; cancelling or closing otherwise leaves them empty.
''' </summary>
Public Class frmClienti
    Dim selezione As New Selezionato

    Public Function avvia()
        selezione.Valore_1 = ""
        selezione.Valore_2 = ""
        Me.ShowDialog()
        avvia = selezione
    End Function

    Public Sub aggiornaDBG()
        ' Each call builds a new table, so reloading replaces the grid's rows and drops any
        ' filter.
        Dim adapter As New SqlClient.SqlDataAdapter(cmdLeggiClienti)
        Dim dt As New DataTable
        ' The connection opens before Try, so the Finally block closes it even when Fill fails.
        PRIRIMEXLibrary.Connessione.Cnn(0).Open()
        Try
            adapter.Fill(dt)
            DBGClienti.DataSource = dt
        Finally
            PRIRIMEXLibrary.Connessione.Cnn(0).Close()
        End Try
    End Sub

    Private Sub frmClienti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        aggiornaDBG()
    End Sub

    Private Sub TSDescrizione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TSDescrizione.KeyPress
        If e.KeyChar = vbCr Then
            Dim DT As DataTable = DBGClienti.DataSource
            DT.DefaultView.ApplyDefaultSort = False
            ' Doubled quotes keep apostrophes from breaking the filter: typing D'Amico gives
            ' Descrizione LIKE '*D''Amico*'.
            DT.DefaultView.RowFilter = "Descrizione LIKE '*" & TSDescrizione.Text.Replace("'", "''") & "*'"
        End If
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        selezione.Valore_1 = ""
        selezione.Valore_2 = ""
        Me.Close()
    End Sub

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        BottoneConferma()
    End Sub

    Private Sub BottoneConferma()
        If DBGClienti.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Cliente!", MsgBoxStyle.Information)
            frmAddBolla.BTSede.Text = ""
        Else
            selezione.Valore_1 = DBGClienti.CurrentRow.Cells("Codice").Value
            selezione.Valore_2 = DBGClienti.CurrentRow.Cells("Descrizione").Value
            frmAddBolla.BTSede.Text = ""
            Me.Close()
        End If
    End Sub

    Private Sub DBGClienti_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DBGClienti.DoubleClick
        BottoneConferma()
    End Sub
End Class
