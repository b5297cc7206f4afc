Imports GestioneProduzione.Generale
Imports System.Data.SqlClient

Public Class frmDatiBilancia
    Private contatore As Long = 0

	''' <summary>
	''' Set the key before ShowDialog, because Load reads it to fill the grid.
	''' </summary>
	Public Sub avvia(ByVal contatore As Long)
		Me.contatore = contatore
		Me.ShowDialog()
	End Sub

	Dim da As SqlClient.SqlDataAdapter  '- per aggiornare il datagrid
	Dim cb As SqlClient.SqlCommandBuilder
	Dim Tabella As New DataTable
	Public Sub aggiornaDBG()
		da = Nothing
		cb = Nothing
		Tabella.Clear()

		cmdLeggiTracciabilita.Parameters("@ID").Value = contatore

		da = New SqlClient.SqlDataAdapter(cmdLeggiTracciabilita)
		cb = New SqlClient.SqlCommandBuilder(da)
		' The command builder needs a key column in the query result, so ID stays in the query and
		' is only hidden in the grid.
		da.UpdateCommand = cb.GetUpdateCommand
		PRIRIMEXLibrary.Connessione.Cnn(0).Open()
		Try
			da.Fill(Tabella)			'carico il datatable
			DBGDatiBilancia.DataSource = Tabella.DefaultView 'imposto il datatable come sorgente del datagrid
		Finally
			PRIRIMEXLibrary.Connessione.Cnn(0).Close()
		End Try

		DBGDatiBilancia.Columns("ID").Visible = False


	End Sub
	Private Sub frmDatiBilancia_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
		Me.WindowState = FormWindowState.Maximized
	End Sub


	Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
		' Commits the cell still being edited, and then its row, so that Update sends it too.
		DBGDatiBilancia.EndEdit()
		Me.BindingContext(DBGDatiBilancia.DataSource).EndCurrentEdit()
		da.Update(Tabella)
		Me.Close()

	End Sub
	Private Sub frmDatiBilancia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

		aggiornaDBG()


	End Sub

End Class
