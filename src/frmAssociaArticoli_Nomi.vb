' Form that links an article code to an Italian and a Latin name and saves that link to the
' database. Two lookup forms fill the text boxes, and saving opens connection 0 of
' PRIRIMEXLibrary.Connessione.Cnn. It then checks whether the article already has an association
' and runs either the update or the insert command. The fields are cleared only when that command
' succeeds.
Imports System.Data.SqlClient

Public Class frmAssociaArticoli_Nomi

    Private Sub btnCercaArticolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCercaArticolo.Click
        Dim selArticolo As Generale.Selezionato

        ' Clearing the reference before calling avvia relies on VB default form instances, so the
        ' lookup opens fresh rather than reusing one left from an earlier search.
        frmArticoli = Nothing

        selArticolo = frmArticoli.avvia("ALL")

        ' A lookup that returns a blank code or description leaves the current text untouched.
        If selArticolo.Valore_1 <> "" And selArticolo.Valore_2 <> "" Then
            BTCodiceArticolo.Text = selArticolo.Valore_1
            BTDescrizioneArticolo.Text = selArticolo.Valore_2
        End If
    End Sub

    Private Sub btnCercaNomeItaliano_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCercaNomeItaliano.Click
        Dim selNome As Generale.Selezionato

        frmNomi = Nothing

        ' Both name buttons open the same lookup, because one selection returns the pair: Valore_1
        ' holds the Italian name and Valore_2 the Latin name.
        selNome = frmNomi.avvia()

        If selNome.Valore_1 <> "" And selNome.Valore_2 <> "" Then
            BTNomeItaliano.Text = selNome.Valore_1
            BTNomeLatino.Text = selNome.Valore_2
        End If
    End Sub

    Private Sub btnCercaNomeLatino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCercaNomeLatino.Click
        Dim selNome As Generale.Selezionato

        frmNomi = Nothing

        selNome = frmNomi.avvia()

        If selNome.Valore_1 <> "" And selNome.Valore_2 <> "" Then
            BTNomeItaliano.Text = selNome.Valore_1
            BTNomeLatino.Text = selNome.Valore_2
        End If
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnAssocia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssocia.Click
        Dim drArticoli As SqlDataReader

        ' The association commands run on this connection, which the Finally block closes even if
        ' the lookup query throws.
        PRIRIMEXLibrary.Connessione.Cnn(0).Open()
        Try
            cmdCercaAssociazioneArticoloNomi.Parameters("@CodiceArticolo").Value = BTCodiceArticolo.Text
            drArticoli = cmdCercaAssociazioneArticoloNomi.ExecuteReader

            ' A row for this article code means an association already exists, so it is updated;
            ' no row means a new one is inserted.
            If drArticoli.Read() Then
                If Not drArticoli Is Nothing Then
                    With drArticoli
                        Try
                            cmdModificaAssociazioneNomiArticolo.Parameters("@NomeItaliano").Value = BTNomeItaliano.Text
                            cmdModificaAssociazioneNomiArticolo.Parameters("@NomeLatino").Value = BTNomeLatino.Text
                            cmdModificaAssociazioneNomiArticolo.Parameters("@CodiceArticolo").Value = BTCodiceArticolo.Text

                            cmdModificaAssociazioneNomiArticolo.ExecuteNonQuery()

                            pulisciCampi()
                        Catch ex As Exception
                            ' On failure the fields keep their values, so the user can correct
                            ' them and try again.
                            MsgBox("Associazione non riuscita!")
                        End Try
                    End With
                End If
            Else
                Try
                    cmdNuovaAssociazioneNomiArticolo.Parameters("@CodiceArticolo").Value = BTCodiceArticolo.Text
                    cmdNuovaAssociazioneNomiArticolo.Parameters("@NomeItaliano").Value = BTNomeItaliano.Text
                    cmdNuovaAssociazioneNomiArticolo.Parameters("@NomeLatino").Value = BTNomeLatino.Text

                    cmdNuovaAssociazioneNomiArticolo.ExecuteNonQuery()

                    pulisciCampi()
                Catch ex As Exception
                    MsgBox("Associazione non riuscita!")
                End Try
            End If

            ' This runs after either branch because save errors are caught inside them.
            drArticoli.Close()
        Finally
            PRIRIMEXLibrary.Connessione.Cnn(0).Close()
        End Try
    End Sub

    ''' <summary>
    ''' Called only after a successful update or insert.
    ''' </summary>
    Private Sub pulisciCampi()
        BTCodiceArticolo.Text = ""
        BTDescrizioneArticolo.Text = ""
        BTNomeItaliano.Text = ""
        BTNomeLatino.Text = ""
    End Sub
End Class
