Imports System.Data.SqlClient
Imports PRIRIMEXLibrary.Connessione

''' <summary>
''' The incoming lots associated with a production lot, in their Sequenza order. Adding a lot draws
''' the chosen quantity from it with an "I" movement of the pair, removing it drops the pair's
''' movements, and moving it changes the order of the ingredients. After each change the incoming
''' lot's residual and the production lot's ingredients are computed again.
''' </summary>
Public Class frmAssociaLotti
    Private CodiceLotto As String

    ''' <summary>
    ''' The dialog must be opened through avvia, since Load reads CodiceLotto to fill the grid.
    ''' ShowDialog blocks the caller until the form closes.
    ''' </summary>
    Public Sub avvia(ByVal CodiceLotto As String)
        Me.CodiceLotto = CodiceLotto
        Me.Text = "Lotti in ingresso associati al lotto " & CodiceLotto
        Me.ShowDialog()
    End Sub

    Private Sub frmAssociaLotti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The first load passes an empty code, so no row is picked out by code.
        aggiornaDBG("")
    End Sub

    ''' <summary>
    ''' Reloads the list and selects the row of LottoIN, if given.
    ''' </summary>
    Private Sub aggiornaDBG(ByVal LottoIN As String)
        ' Reads use Cnn(1), which stays apart from Cnn(0), the connection the buttons below run
        ' their transactions on.
        Dim Dt As New DataTable
        Cnn(1).Open()
        cmdLottiINAssociati.Parameters("@CodiceLottoOUT").Value = CodiceLotto
        Dim Dad As New SqlDataAdapter(cmdLottiINAssociati)
        Dad.Fill(Dt)
        Cnn(1).Close()
        DBGLottiIN.DataSource = Dt

        ' Each row's code is compared as text. A matching row becomes current by setting its
        ' CodiceLotto cell, and the grid scrolls it into view.
        For Each riga As DataGridViewRow In DBGLottiIN.Rows
            If riga.Cells("CodiceLotto").Value.ToString = LottoIN Then DBGLottiIN.CurrentCell = riga.Cells("CodiceLotto")
        Next
    End Sub

    Private Sub btnAggiungi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiungi.Click
        Dim LottoIN As String
        Dim Quantita As Decimal

        ' Setting the default form instance to Nothing disposes it, so avvia runs on a fresh form
        ' with no earlier choice. An empty answer means no lot was picked.
        frmScegliLottoIN = Nothing
        LottoIN = frmScegliLottoIN.avvia()
        If LottoIN = "" Then Exit Sub

        ' The check comes before the quantity is asked, so nothing is typed for a pair whose
        ' movements can no longer change.
        If possoModificareMovimento("", LottoIN, CodiceLotto) = False Then
            MsgBox("L'associazione non può subire modifiche in quanto i suoi movimenti sono gia esportati!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        frmQuantita = Nothing
        ' A zero quantity ends the action before any connection is opened.
        Quantita = frmQuantita.avvia(LottoIN, "IN")
        If Quantita = 0 Then Exit Sub

        Try
            Cnn(0).Open()
            ' Every command run on Cnn(0) while this transaction is open is given it. SqlClient
            ' refuses to execute a command on a connection with a pending transaction unless the
            ' command carries that transaction.
            TransactionReadCommitted = Cnn(0).BeginTransaction(IsolationLevel.ReadCommitted)

            ' A lot already associated keeps its place; a new one goes after the last.
            cmdLeggiSequenzaAssociazione.Transaction = TransactionReadCommitted
            cmdLeggiSequenzaAssociazione.Parameters("@CodiceLottoIN").Value = LottoIN
            cmdLeggiSequenzaAssociazione.Parameters("@CodiceLottoOUT").Value = CodiceLotto
            ' ExecuteScalar gives Nothing when no row matches. This tells an unassociated pair
            ' apart from one that sits at Sequenza 0.
            If cmdLeggiSequenzaAssociazione.ExecuteScalar Is Nothing Then
                cmdTrovaUltimaSequenzaAssociazione.Transaction = TransactionReadCommitted
                cmdTrovaUltimaSequenzaAssociazione.Parameters("@CodiceLottoOUT").Value = CodiceLotto

                cmdAggiungiAssociazione.Transaction = TransactionReadCommitted
                cmdAggiungiAssociazione.Parameters("@CodiceLottoIN").Value = LottoIN
                cmdAggiungiAssociazione.Parameters("@CodiceLottoOUT").Value = CodiceLotto
                ' If the last Sequenza is 2, the new lot takes 3. Both reads and the insert share
                ' the transaction.
                cmdAggiungiAssociazione.Parameters("@Sequenza").Value = cmdTrovaUltimaSequenzaAssociazione.ExecuteScalar + 1
                cmdAggiungiAssociazione.ExecuteNonQuery()
            End If

            ' The quantity drawn is added to the pair's movement, or written as a new one when the
            ' pair has none.
            cmdAggiornaMovimentoAssociazione.Transaction = TransactionReadCommitted
            ' The quantity is stored negative, as a draw from the incoming lot: choosing 5 writes
            ' -5, and a pair already at -3 is left at -8.
            cmdAggiornaMovimentoAssociazione.Parameters("@Quantita").Value = formattaDecimal(Quantita * -1)
            cmdAggiornaMovimentoAssociazione.Parameters("@CodiceLottoIN").Value = LottoIN
            cmdAggiornaMovimentoAssociazione.Parameters("@CodiceLottoOUT").Value = CodiceLotto
            ' ExecuteNonQuery returns the number of rows changed, so 0 means the pair had no
            ' movement yet.
            If cmdAggiornaMovimentoAssociazione.ExecuteNonQuery() = 0 Then
                cmdAggiungiMovimento.Transaction = TransactionReadCommitted
                ' The code comes from the Movimento counter. The movement is dated now, carries no
                ' delivery note (@CodBolla is DBNull) and has @Reso 0.
                cmdAggiungiMovimento.Parameters("@Codice").Value = assegnaProgressivo("Movimento")
                cmdAggiungiMovimento.Parameters("@CodiceLottoIN").Value = LottoIN
                cmdAggiungiMovimento.Parameters("@CodiceLottoOUT").Value = CodiceLotto
                cmdAggiungiMovimento.Parameters("@Quantita").Value = formattaDecimal(Quantita * -1)
                cmdAggiungiMovimento.Parameters("@Data").Value = Now
                cmdAggiungiMovimento.Parameters("@Stato").Value = "I"
                cmdAggiungiMovimento.Parameters("@CodBolla").Value = Convert.DBNull
                cmdAggiungiMovimento.Parameters("@Reso").Value = 0
                cmdAggiungiMovimento.ExecuteNonQuery()
            End If

            TransactionReadCommitted.Commit()
        Catch ex As Exception
            ' Any failure shows its message and undoes every step since BeginTransaction. A
            ' Rollback that throws, for example after the connection broke, is ignored so that the
            ' Finally still closes Cnn(0).
            MsgBox("Errore nell'associazione del lotto: " & ex.Message)
            Try
                TransactionReadCommitted.Rollback()
            Catch
            End Try
        Finally
            If Cnn(0).State = ConnectionState.Open Then Cnn(0).Close()
        End Try

        ' These recalculations run after Cnn(0) is closed, whether the transaction committed or
        ' rolled back. The grid then reloads with LottoIN selected.
        settaQuantitaResiduaLottoIN(LottoIN)
        aggiornaIngredienti(CodiceLotto)
        aggiornaDBG(LottoIN)
    End Sub

    Private Sub btnRimuovi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRimuovi.Click
        If DBGLottiIN.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Lotto!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The code is taken from the selected row before anything changes, because aggiornaDBG
        ' replaces the grid's data afterwards.
        Dim LottoIN As String = CStr(DBGLottiIN.CurrentRow.Cells("CodiceLotto").Value)

        If possoModificareMovimento("", LottoIN, CodiceLotto) = False Then
            MsgBox("L'associazione non può subire modifiche in quanto i suoi movimenti sono gia esportati!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Only an explicit Yes goes on. The export check has already been passed at this point.
        If MsgBox("Vuoi davvero eliminare l'associazione con il Lotto " & LottoIN & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        Try
            Cnn(0).Open()
            TransactionReadCommitted = Cnn(0).BeginTransaction(IsolationLevel.ReadCommitted)

            cmdLeggiSequenzaAssociazione.Transaction = TransactionReadCommitted
            cmdLeggiSequenzaAssociazione.Parameters("@CodiceLottoIN").Value = LottoIN
            cmdLeggiSequenzaAssociazione.Parameters("@CodiceLottoOUT").Value = CodiceLotto
            ' Sequenza is read before the delete, while the row still exists, and it is the
            ' reference from which the later lots move up: removing B from 0 A, 1 B, 2 C leaves 0
            ' A, 1 C.
            Dim Sequenza As Integer = cmdLeggiSequenzaAssociazione.ExecuteScalar

            ' The association goes first, then the lots after it move up one place.
            cmdCancellaAssociazione.Transaction = TransactionReadCommitted
            cmdCancellaAssociazione.Parameters("@CodiceLottoIN").Value = LottoIN
            cmdCancellaAssociazione.Parameters("@CodiceLottoOUT").Value = CodiceLotto
            cmdCancellaAssociazione.ExecuteNonQuery()

            cmdMeno1SequenzaAssociazioni.Transaction = TransactionReadCommitted
            cmdMeno1SequenzaAssociazioni.Parameters("@CodiceLottoOUT").Value = CodiceLotto
            cmdMeno1SequenzaAssociazioni.Parameters("@Rif").Value = Sequenza
            cmdMeno1SequenzaAssociazioni.ExecuteNonQuery()

            ' The pair's movements go in the same transaction, so a failure keeps both the
            ' association and its draw.
            cmdCancellaMovimentoAssociazione.Transaction = TransactionReadCommitted
            cmdCancellaMovimentoAssociazione.Parameters("@CodiceLottoIN").Value = LottoIN
            cmdCancellaMovimentoAssociazione.Parameters("@CodiceLottoOUT").Value = CodiceLotto
            cmdCancellaMovimentoAssociazione.ExecuteNonQuery()

            TransactionReadCommitted.Commit()
        Catch ex As Exception
            MsgBox("Errore nella cancellazione dell'associazione: " & ex.Message)
            Try
                TransactionReadCommitted.Rollback()
            Catch
            End Try
        Finally
            If Cnn(0).State = ConnectionState.Open Then Cnn(0).Close()
        End Try

        ' The removed lot's residual is recalculated from the movements now left. The grid reloads
        ' with nothing selected, because the lot is no longer listed.
        settaQuantitaResiduaLottoIN(LottoIN)
        aggiornaIngredienti(CodiceLotto)
        aggiornaDBG("")
    End Sub

    Private Sub btnSu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSu.Click
        ' With no row selected there is nothing to move. spostaSu refreshes the grid itself.
        If DBGLottiIN.CurrentRow Is Nothing Then Exit Sub
        spostaSu(CStr(DBGLottiIN.CurrentRow.Cells("CodiceLotto").Value))
    End Sub

    ''' <summary>
    ''' Moving a lot down is moving the lot below it up.
    ''' </summary>
    Private Sub btnGiu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGiu.Click
        ' The last row has no lot below it. After spostaSu reselects the lot it lifted,
        ' aggiornaDBG selects the original lot again, so repeated clicks keep moving it down.
        If DBGLottiIN.CurrentRow Is Nothing OrElse DBGLottiIN.CurrentRow.Index = DBGLottiIN.Rows.Count - 1 Then Exit Sub
        Dim LottoIN As String = CStr(DBGLottiIN.CurrentRow.Cells("CodiceLotto").Value)
        spostaSu(CStr(DBGLottiIN.Rows(DBGLottiIN.CurrentRow.Index + 1).Cells("CodiceLotto").Value))
        aggiornaDBG(LottoIN)
    End Sub

    ''' <summary>
    ''' Moves LottoIN one place up: the lots from the place above shift down to open a gap, LottoIN
    ''' takes it, and the gap it leaves is closed. With 0 A, 1 B, 2 C, moving C up gives 0 A, 1 C, 2 B.
    ''' </summary>
    Private Sub spostaSu(ByVal LottoIN As String)
        Try
            Cnn(0).Open()
            TransactionReadCommitted = Cnn(0).BeginTransaction(IsolationLevel.ReadCommitted)

            cmdLeggiSequenzaAssociazione.Transaction = TransactionReadCommitted
            cmdLeggiSequenzaAssociazione.Parameters("@CodiceLottoIN").Value = LottoIN
            cmdLeggiSequenzaAssociazione.Parameters("@CodiceLottoOUT").Value = CodiceLotto
            Dim Sequenza As Integer = cmdLeggiSequenzaAssociazione.ExecuteScalar

            ' A lot already at Sequenza 0 stays where it is. The empty transaction is still
            ' committed and the ingredients are still recomputed.
            If Sequenza > 0 Then
                ' In the example, C is at 2: Piu1 from 1 puts B at 2 and C at 3, Modifica sets C
                ' to 1, and Meno1 from 3 closes the hole C left at Sequenza + 1.
                cmdPiu1SequenzaAssociazioni.Transaction = TransactionReadCommitted
                cmdPiu1SequenzaAssociazioni.Parameters("@CodiceLottoOUT").Value = CodiceLotto
                cmdPiu1SequenzaAssociazioni.Parameters("@Rif").Value = Sequenza - 1
                cmdPiu1SequenzaAssociazioni.ExecuteNonQuery()

                cmdModificaAssociazione.Transaction = TransactionReadCommitted
                cmdModificaAssociazione.Parameters("@Sequenza").Value = Sequenza - 1
                cmdModificaAssociazione.Parameters("@CodiceLottoIN").Value = LottoIN
                cmdModificaAssociazione.Parameters("@CodiceLottoOUT").Value = CodiceLotto
                cmdModificaAssociazione.ExecuteNonQuery()

                cmdMeno1SequenzaAssociazioni.Transaction = TransactionReadCommitted
                cmdMeno1SequenzaAssociazioni.Parameters("@CodiceLottoOUT").Value = CodiceLotto
                cmdMeno1SequenzaAssociazioni.Parameters("@Rif").Value = Sequenza + 1
                cmdMeno1SequenzaAssociazioni.ExecuteNonQuery()
            End If

            TransactionReadCommitted.Commit()
        Catch ex As Exception
            MsgBox("Errore nello spostamento dell'associazione: " & ex.Message)
            Try
                TransactionReadCommitted.Rollback()
            Catch
            End Try
        Finally
            If Cnn(0).State = ConnectionState.Open Then Cnn(0).Close()
        End Try

        ' Only the ingredients are recomputed, because moving a lot changes its order and not the
        ' quantities drawn.
        aggiornaIngredienti(CodiceLotto)
        aggiornaDBG(LottoIN)
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' Closing the dialog returns control to the caller of avvia.
        Me.Close()
    End Sub

End Class
