Imports PRIRIMEXLibrary.Connessione

''' <summary>
''' The customer orders with the lines of the chosen one; Convalida opens frmConvalidaOrdine on it.
''' </summary>
Public Class frmOrdini
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This only maximizes the form; unlike frmMovimenti, the grids are not reloaded on every
    ''' activation.
    ''' </summary>
    Private Sub frmOrdini_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Reloads only the headers. Callers must follow it with caricaRigheOrdine, as Load does, or
    ''' the lines grid keeps showing the old order.
    ''' </summary>
    Public Sub aggiornaDBG()
        Dim dta As New SqlClient.SqlDataAdapter(cmdLeggiTestateOrdini)
        Dim dta2 As New DataTable

        Cnn(0).Open()
        dta.Fill(dta2)
        DBGOrdini.DataSource = dta2
        Cnn(0).Close()

        ' "IDOrdineT" is hidden but stays in the query: the other handlers read it from the
        ' current row.
        DBGOrdini.Columns.Item("IDOrdineT").Visible = False
    End Sub

    Private Sub DBGOrdini_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DBGOrdini.Click
        caricaRigheOrdine()
    End Sub

    ''' <summary>
    ''' The lines grid is cleared first, so with no current order it stays empty instead of showing
    ''' another order's lines.
    ''' </summary>
    Public Sub caricaRigheOrdine()
        Dim dta As New SqlClient.SqlDataAdapter(cmdLeggiRigheTestataOrdine)
        Dim dta2 As New DataTable

        DBGRigheOrdine.DataSource = Nothing

        If (DBGOrdini.CurrentRow Is Nothing) Then
            Exit Sub
        End If

        Cnn(0).Open()
        ' The adapter wraps this same command object, so a parameter set after the adapter is
        ' built is still the one Fill uses.
        cmdLeggiRigheTestataOrdine.Parameters.Item("@IDOrdineT").Value = DBGOrdini.CurrentRow.Cells("IDOrdineT").Value
        dta.Fill(dta2)
        DBGRigheOrdine.DataSource = dta2
        Cnn(0).Close()

        ' These columns are hidden after binding because the grid creates them from the table on
        ' each new DataSource.
        DBGRigheOrdine.Columns.Item("IDOrdineD").Visible = False
        DBGRigheOrdine.Columns.Item("IDOrdineT").Visible = False
    End Sub

    Private Sub btnConvalida_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConvalida.Click
        If (DBGOrdini.CurrentRow Is Nothing) Then
            MsgBox("Devi selezionare un ordine!", MsgBoxStyle.Information)
            Exit Sub
        End If

        frmConvalidaOrdine = Nothing
        ' After validation only the lines are reloaded; the headers grid keeps the data it loaded
        ' before the call.
        frmConvalidaOrdine.avvia(DBGOrdini.CurrentRow.Cells("IDOrdineT").Value)
        caricaRigheOrdine()
    End Sub

    Private Sub frmOrdini_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The headers load first, so the grid has a current row for caricaRigheOrdine to read.
        aggiornaDBG()
        caricaRigheOrdine()
    End Sub
End Class
