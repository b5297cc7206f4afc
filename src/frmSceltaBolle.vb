Imports PRIRIMEXLibrary.Connessione

''' <summary>
''' Picks the notes to confirm to the carrier among those not yet shipped (of the current year when
''' the FiltroBolle setting is on): every selected row counts.
''' </summary>
Public Class frmSceltaBolle

    Dim ListaBolle As New List(Of Integer)

    ''' <summary>
    ''' The Codice of the chosen notes; an empty list when the window is closed without confirming.
    ''' </summary>
    Public Function avvia() As List(Of Integer)
        ListaBolle.Clear()
        Me.ShowDialog()
        Return ListaBolle
    End Function

    Private Sub frmSceltaBolle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dta As SqlClient.SqlDataAdapter
        Dim dt As New DataTable

        If My.Settings.FiltroBolle Then
            dta = New SqlClient.SqlDataAdapter(cmdLeggiTestateBollaFiltrateXConf)
        Else
            dta = New SqlClient.SqlDataAdapter(cmdLeggiTestateBollaXConf)
        End If
        Cnn(0).Open()
        dta.Fill(dt)
        Cnn(0).Close()

        DBGBolle.DataSource = dt
        DBGBolle.Columns.Item("Codice").Visible = False
        DBGBolle.ClearSelection()
    End Sub

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        ListaBolle.Clear()
        For Each riga As DataGridViewRow In DBGBolle.SelectedRows
            ListaBolle.Add(riga.Cells("Codice").Value)
        Next
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ListaBolle.Clear()
        Me.Close()
    End Sub

End Class
