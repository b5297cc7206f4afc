Imports PRIRIMEXLibrary.Connessione

''' <summary>
''' Asks the language a note is printed in: "Default", or one of the languages of the Traduzioni
''' table, named by the suffix of its column (DescEN gives "EN").
''' </summary>
Public Class frmScegliLingua

    Dim Lingua As String

    ''' <summary>
    ''' Closing without confirming gives "Default".
    ''' </summary>
    Public Function avvia() As String
        Lingua = "Default"
        Me.ShowDialog()
        Return Lingua
    End Function

    Private Sub frmScegliLingua_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dtr As SqlClient.SqlDataReader

        LBLingue.Items.Add("Default")
        ' The columns come back even when no term matches.
        Cnn(0).Open()
        cmdLegTermine.Parameters.Item("@Desc").Value = ""
        dtr = cmdLegTermine.ExecuteReader
        For i As Integer = 0 To dtr.FieldCount - 1
            If dtr.GetName(i).Length > 4 And dtr.GetName(i).StartsWith("Desc") Then LBLingue.Items.Add(dtr.GetName(i).Substring(4))
        Next
        dtr.Close()
        Cnn(0).Close()
        LBLingue.SelectedIndex = 0
    End Sub

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        Lingua = LBLingue.SelectedItem
        Me.Close()
    End Sub

    Private Sub LBLingue_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LBLingue.DoubleClick
        btnConferma.PerformClick()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Lingua = "Default"
        Me.Close()
    End Sub

End Class
