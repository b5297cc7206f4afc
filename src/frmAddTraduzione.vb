' A modal dialog edits the English, German, Spanish and French translations of one term. avvia
' puts the term in txtDesc, sets whether the delete button shows, clears the four translation
' boxes, loads any saved translations and then opens the form modally. caricoDati sets the
' modifica flag, and confirm later uses it to choose between the update and insert commands. Each
' database step opens the shared first connection, runs one shared command and closes the
' connection again.
Imports System.Data.SqlClient
Imports PRIRIMEXLibrary
Public Class frmAddTraduzione
    'gestione delle traduzioni, nel caso esistano.
    'gestione nuova descrizione. 

    Dim modifica As Boolean

    ''' <summary>
    ''' The order matters: caricoDati reads the term from txtDesc, so the term must be set before
    ''' loading, and ShowDialog blocks until a button closes the form.
    ''' </summary>
    Public Sub avvia(ByVal Termine As String, ByVal cancellaVisibile As Boolean)
        txtDesc.Text = Termine
        btnCancella.Visible = cancellaVisibile
        pulisciCampi()
        caricoDati()
        Me.ShowDialog()

    End Sub

    Private Sub caricoDati()

        Connessione.Cnn(0).Open()
        Generale.cmdLegTermine.Parameters("@Desc").Value = txtDesc.Text
        Dim ReadData As SqlDataReader = Generale.cmdLegTermine.ExecuteReader
        ' Only the first matching row is read, and finding one switches confirm to update mode.
        If ReadData.Read Then
            txtDescEN.Text = ReadData("DescEN")
            txtDescDE.Text = ReadData("DescDE")
            txtDescSP.Text = ReadData("DescSP")
            txtDescFR.Text = ReadData("DescFR")
            modifica = True

        Else
            'possibilita solo inserimento
            modifica = False
            pulisciCampi()
        End If
        ' The reader is closed before the connection because the same connection is reused by the
        ' other commands.
        ReadData.Close()
        Connessione.Cnn(0).Close()

    End Sub


    Private Sub pulisciCampi()
        txtDescEN.Text = ""
        txtDescDE.Text = ""
        txtDescSP.Text = ""
        txtDescFR.Text = ""
    End Sub

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        ' Both branches bind the same five values from the text boxes.
        If modifica = True Then
            Connessione.Cnn(0).Open()
            Generale.cmdModTermine.Parameters("@Desc").Value = txtDesc.Text
            Generale.cmdModTermine.Parameters("@DescEN").Value = txtDescEN.Text
            Generale.cmdModTermine.Parameters("@DescDE").Value = txtDescDE.Text
            Generale.cmdModTermine.Parameters("@DescSP").Value = txtDescSP.Text
            Generale.cmdModTermine.Parameters("@DescFR").Value = txtDescFR.Text
            Generale.cmdModTermine.ExecuteNonQuery()
            Connessione.Cnn(0).Close()
            Me.Close()
        Else
            Connessione.Cnn(0).Open()
            Generale.cmdInsTermine.Parameters("@Desc").Value = txtDesc.Text
            Generale.cmdInsTermine.Parameters("@DescEN").Value = txtDescEN.Text
            Generale.cmdInsTermine.Parameters("@DescDE").Value = txtDescDE.Text
            Generale.cmdInsTermine.Parameters("@DescSP").Value = txtDescSP.Text
            Generale.cmdInsTermine.Parameters("@DescFR").Value = txtDescFR.Text
            Generale.cmdInsTermine.ExecuteNonQuery()
            Connessione.Cnn(0).Close()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The form closes without writing anything.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnCancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancella.Click
        Dim risposta As MsgBoxResult = MsgBox("Sei sicuro di cancellare la traduzione?", MsgBoxStyle.YesNo)

        ' Answering No leaves the form open and the translation unchanged.
        If risposta = MsgBoxResult.Yes Then
            Connessione.Cnn(0).Open()
            Generale.cmdDelTermine.Parameters("@Desc").Value = txtDesc.Text
            Generale.cmdDelTermine.ExecuteNonQuery()
            Connessione.Cnn(0).Close()
            Me.Close()
        End If
    End Sub
End Class
