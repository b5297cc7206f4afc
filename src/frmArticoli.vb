' Shows a modal grid of articles read from the database and returns the code and description the
' user picks. avvia clears the result, stores the kind and blocks on ShowDialog. The Load handler
' then fills the grid with the query chosen by that kind. Confirming, by button or double-click,
' copies the current row into selezione before closing. Closing without confirming leaves both
' values empty.
Imports System.Data
Imports System.Data.SqlClient
Imports PRIRIMEXLibrary.Connessione
Imports Generale
Public Class frmArticoli
    Private selezione As New Selezionato
    Private tipo As String

    Public Function avvia(ByVal tipo As String)
        selezione.Valore_1 = ""
        selezione.Valore_2 = ""
        Me.tipo = tipo
        Me.ShowDialog()
        Return selezione
    End Function

    Public Sub aggiornaDBG()
        Dim dTbl As New System.Data.DataTable
        Dim DBa As SqlClient.SqlDataAdapter

        ' "IN" and "OUT" pick their own commands; any other kind, including empty, uses the
        ' general article query.
        If tipo = "IN" Then
            DBa = New System.Data.SqlClient.SqlDataAdapter(cmdLeggiArticoliIN)
        ElseIf tipo = "OUT" Then
            DBa = New System.Data.SqlClient.SqlDataAdapter(cmdLeggiArticoliOUT)
        Else
            DBa = New System.Data.SqlClient.SqlDataAdapter(CmdLeggiArticoli)
        End If

        Cnn(0).Open()
        DBa.Fill(dTbl)
        DBGArticoli.DataSource = dTbl
        Cnn(0).Close()
    End Sub

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        BottoneConferma()
    End Sub

    Private Sub BottoneConferma()
        If DBGArticoli.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Articolo!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Cells are read by column name, so every query must return Codice and Descrizione
        ' columns.
        selezione.Valore_1 = CStr(DBGArticoli.CurrentRow.Cells.Item("Codice").Value)
        selezione.Valore_2 = CStr(DBGArticoli.CurrentRow.Cells.Item("Descrizione").Value)
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        selezione.Valore_1 = ""
        selezione.Valore_2 = ""
        Me.Close()
    End Sub

    Private Sub frmArticoli_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        aggiornaDBG()
    End Sub

    Private Sub TSDescrizione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TSDescrizione.KeyPress
        If e.KeyChar = Chr(13) Then
            Dim tabella As DataTable

            ' Relies on DataSource still being the DataTable bound in aggiornaDBG.
            tabella = DBGArticoli.DataSource
            tabella.DefaultView.ApplyDefaultSort = False
            ' Quotes are doubled so typed text stays inside the literal: l'olio becomes LIKE
            ' '*l''olio*'.
            tabella.DefaultView.RowFilter = "Descrizione LIKE '*" & TSDescrizione.Text.Replace("'", "''") & "*'"
        End If
    End Sub

    Private Sub DBGArticoli_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DBGArticoli.DoubleClick
        BottoneConferma()
    End Sub
End Class
