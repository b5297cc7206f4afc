Imports System.Data.SqlClient

''' <summary>
''' Lists the rows of a BomboBox's PRIRIMEX_SQLfrmModifica and saves what the user adds, changes and
''' deletes in the grid. New rows take the box's PRIRIMEX_Chiave in their Chiave column; the
''' PRIRIMEX_MascheraModifica column is filled by the database and is not edited.
''' </summary>
Public Class frmModificaDesVar

    Private adattatore As SqlDataAdapter
    Private tabella As New DataTable

    Public Sub avvia(ByVal Box As BomboBox)
        adattatore = New SqlDataAdapter(Box.PRIRIMEX_SQLfrmModifica, Connessione.Cnn(0).ConnectionString)
        Dim costruttore As New SqlCommandBuilder(adattatore)
        adattatore.Fill(tabella)
        If tabella.Columns.Contains("Chiave") Then tabella.Columns("Chiave").DefaultValue = Box.PRIRIMEX_Chiave
        ' Mono's grid mishandles its own new row (an empty extra row, then exceptions), so the grid
        ' adds none: the new value goes in this empty row, dropped on saving if left empty.
        tabella.Rows.Add(tabella.NewRow())
        DBGValori.DataSource = tabella
        If tabella.Columns.Contains(Box.PRIRIMEX_MascheraModifica) Then DBGValori.Columns(Box.PRIRIMEX_MascheraModifica).ReadOnly = True
        Me.ShowDialog()
    End Sub

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        Try
            DBGValori.EndEdit()
            BindingContext(tabella).EndCurrentEdit()
            ' The empty row is the added one that still holds only its columns' defaults.
            For Each nuova As DataRow In tabella.Select("", "", DataViewRowState.Added)
                Dim vuota As Boolean = True
                For Each c As DataColumn In tabella.Columns
                    If Not Object.Equals(nuova(c), c.DefaultValue) Then vuota = False
                Next
                If vuota Then nuova.Delete()
            Next
            adattatore.Update(tabella)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

End Class
