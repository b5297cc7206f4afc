' A modal supplier picker. avvia clears the selection, shows the form and returns the selection
' after it closes. Loading fills the grid through Cnn(0). Pressing Enter in the description box
' filters the rows. Confirming copies the current row's Codice and Descrizione into the selection.
Imports System.Data.SqlClient
Imports PRIRIMEXLibrary.Connessione

Public Class frmFornitori
    Dim selezione As New Selezionato

    Public Function avvia()
        selezione.Valore_1 = ""
        selezione.Valore_2 = ""
        Me.ShowDialog()
        ' Both values stay empty if the dialog closes without a confirmation, since they were
        ' cleared before showing.
        avvia = selezione
    End Function

    Public Sub aggiornaDBG()
        ' Aggiorna la tabella
        Dim DA As New SqlDataAdapter(cmdLeggiFornitori)
        Dim DT As New DataTable
        ' The connection is closed in Finally so it is released even when Fill throws.
        Cnn(0).Open()
        Try
            DA.Fill(DT)
            Me.DBGFornitori.DataSource = DT
        Finally
            Cnn(0).Close()
        End Try
    End Sub

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        BottoneConferma()
    End Sub

    Private Sub BottoneConferma()
        ' There is no current row when the query or the filter returns nothing.
        If Me.DBGFornitori.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Articolo!", MsgBoxStyle.Information)
            Exit Sub
        End If
        selezione.Valore_1 = DBGFornitori.CurrentRow.Cells("Codice").Value
        selezione.Valore_2 = DBGFornitori.CurrentRow.Cells("Descrizione").Value

        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        selezione.Valore_1 = ""
        selezione.Valore_2 = ""
        Me.Close()
    End Sub

    Private Sub frmFornitori_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        aggiornaDBG()
    End Sub

    Private Sub TSDescrizione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TSDescrizione.KeyPress
        If e.KeyChar = vbCr Then
            Dim DT As DataTable
            DT = DBGFornitori.DataSource
            DT.DefaultView.ApplyDefaultSort = False
            ' Quotes are doubled so the text stays literal, e.g. O'Neil gives '*O''Neil*'.
            DT.DefaultView.RowFilter = "Descrizione LIKE '*" & Replace(TSDescrizione.Text, "'", "''") & "*'"
        End If
    End Sub

    Private Sub DBGFornitori_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DBGFornitori.DoubleClick
        BottoneConferma()
    End Sub

End Class
