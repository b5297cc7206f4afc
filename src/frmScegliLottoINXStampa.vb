Imports PRIRIMEXLibrary.Connessione

''' <summary>
''' Lists the incoming lots for the user to choose the ones to print (several rows may be
''' selected). avvia returns a table of the chosen rows, with the columns of cmdLeggiLottiIN, or
''' Nothing when the user cancels.
''' </summary>
Public Class frmScegliLottoINXStampa

    Private scelti As DataTable

    Public Function avvia() As DataTable
        scelti = Nothing
        Me.ShowDialog()
        Return scelti
    End Function

    Private Sub frmScegliLottoINXStampa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DT As New DataTable
        Cnn(0).Open()
        Dim DA As New SqlClient.SqlDataAdapter(cmdLeggiLottiIN)
        DA.Fill(DT)
        Cnn(0).Close()
        DBGLottiIN.DataSource = DT
    End Sub

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        If DBGLottiIN.SelectedRows.Count = 0 Then
            MsgBox("Devi selezionare almeno un Lotto!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The chosen rows are copied in the order the grid shows them.
        scelti = DirectCast(DBGLottiIN.DataSource, DataTable).Clone()
        For Each riga As DataGridViewRow In DBGLottiIN.Rows
            If riga.Selected Then scelti.ImportRow(DirectCast(riga.DataBoundItem, DataRowView).Row)
        Next
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        scelti = Nothing
        Me.Close()
    End Sub

    Private Sub TSDescrizioneArticolo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TSDescrizioneArticolo.KeyPress
        If e.KeyChar = vbCr Then
            DirectCast(DBGLottiIN.DataSource, DataTable).DefaultView.RowFilter = "Articolo LIKE '*" & TSDescrizioneArticolo.Text.Replace("'", "''") & "*'"
        End If
    End Sub

End Class
