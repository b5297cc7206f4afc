''' <summary>
''' The manual movements of incoming and production lots, run from the lists that the main window's
''' toolbar opens, then the refusals of frmAddMovimenti.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class TestMovimenti

    ''' <summary>
    ''' Each test here starts from a lot LOTTO_IN with 10 in stock and a lot LOTTO_OUT with none,
    ''' works the movement lists through the main window's toolbar, and checks the result in the
    ''' database. Prepara resets the data before every test. Apri opens a list and keeps it in
    ''' Lista. Compila queues how the next frmAddMovimenti is to be filled, and only then is the
    ''' list button that opens it clicked. Seleziona moves the grid cursor onto a movement so that
    ''' btnModifica and btnCancella act on it. Residuo, Dati.Valore and Dialoghi.Messaggi give what
    ''' the assertions compare.
    ''' </summary>
    Private Const LOTTO_IN As String = "9100000001"
    Private Const LOTTO_OUT As String = "9100000002"
    ''' <summary>
    ''' Second incoming lot, created only by UnMovimentoSpostatoSuUnAltroLotto; Prepara also clears
    ''' it so that its movements and row do not survive into the next run.
    ''' </summary>
    Private Const LOTTO_IN_2 As String = "9100000003"
    ''' <summary>
    ''' The frmMovimenti instance set by Apri; Seleziona and the tests click its buttons and read
    ''' its grid, so Apri must run first.
    ''' </summary>
    Private Lista As frmMovimenti

    <SetUp>
    Public Sub Prepara()
        ' Messages and queued handlers left by the previous test would otherwise shift the lists
        ' that Dialoghi.Messaggi is compared against.
        Dialoghi.Azzera()
        Avvio.FinestraPrincipale()
        ' Movements go before the lots they point to, and the three codes are cleared whether or
        ' not an earlier run left them behind.
        Dati.Esegui("DELETE FROM Movimento WHERE CodiceLottoIN IN ('" & LOTTO_IN & "', '" & LOTTO_IN_2 & "') OR CodiceLottoOUT = '" & LOTTO_OUT & "'")
        Dati.Esegui("DELETE FROM LottoIN WHERE CodiceLotto IN ('" & LOTTO_IN & "', '" & LOTTO_IN_2 & "')")
        Dati.Esegui("DELETE FROM LottoOUT WHERE CodiceLotto = '" & LOTTO_OUT & "'")
        ' LOTTO_IN gets 10 in both Quantita and QuantitaResidua, so every expected residual below
        ' is 10 plus loads minus unloads, for example 10 - 3 + 2 = 9.
        Dati.Esegui("INSERT INTO LottoIN (CodiceLotto, Quantita, QuantitaResidua, DataArrivo, DataScadenza, Articolo, CodiceArticolo, NomeItaliano, NomeLatino, NomeVariante, CodiceFornitore, DDTFornitore, LottoFornitore, Prezzo, Colli, Note, Congelatore, Additivi, Chiuso) " &
                    "VALUES ('" & LOTTO_IN & "', 10, 10, GETDATE(), 10, 'Orata', 'T-ORATA', '', '', '', '', '', '', 0, 0, '', '', '', 0)")
        ' The 'I' movement of 10 goes with the lot's initial quantity; the checks on manual
        ' movements filter on Stato = 'M', so this row never enters their sums or counts.
        Dati.Esegui("INSERT INTO Movimento (Codice, CodiceLottoIN, CodiceLottoOUT, Quantita, Stato) VALUES (-91, '" & LOTTO_IN & "', '', 10, 'I')")
        ' LOTTO_OUT starts from 0 and 0, so CaricoEScaricoDiUnLottoOUT can read its loads and
        ' unloads straight off the two columns.
        Dati.Esegui("INSERT INTO LottoOUT (CodiceLotto, Quantita, QuantitaResidua) VALUES ('" & LOTTO_OUT & "', 0, 0)")
    End Sub

    Private Sub Apri(ByVal tipo As String)
        ' Any value other than "IN" opens the production list through ToolStripButton13.
        If tipo = "IN" Then Avvio.FinestraPrincipale().ToolStripButton10.PerformClick() Else Avvio.FinestraPrincipale().ToolStripButton13.PerformClick()
        ' The list is read back from the project's default form instance after the click, not
        ' created here.
        Lista = GestioneProduzione.My.MyProject.Forms.frmMovimenti
    End Sub

    ''' <summary>Fills the movement dialog and confirms; a refused dialog is closed.</summary>
    Private Sub Compila(ByVal lotto As String, ByVal quantita As String, ByVal carico As Boolean)
        ' Only registers the handler; the list button clicked next is what brings up
        ' frmAddMovimenti, so the handler is always queued before that click.
        Dialoghi.Quando(Of frmAddMovimenti)(Sub(f)
                                                ' Nothing keeps whatever code the dialog already
                                                ' shows, which is how the modify tests leave the
                                                ' selected movement's lot unchanged.
                                                If lotto IsNot Nothing Then f.BTCodiceLotto.Text = lotto
                                                f.BTQuantitaPrelevata.Text = quantita
                                                ' False selects rbtScarico, so the unloads are the
                                                ' negative quantities that Seleziona and the SQL
                                                ' checks look for.
                                                If carico Then f.rbtCarico.Checked = True Else f.rbtScarico.Checked = True
                                                f.btnConferma.PerformClick()
                                                ' A dialog still visible after btnConferma refused
                                                ' the data; closing it lets the list button return
                                                ' so the test can go on and check the collected
                                                ' message.
                                                If f.Visible Then f.Close()
                                            End Sub)
    End Sub

    Private Sub Seleziona(ByVal quantita As Decimal)
        Lista.aggiornaDBG()
        ' Rows are matched on both lot and quantity, since LOTTO_IN can have more than one
        ' movement in the list.
        For Each riga As DataGridViewRow In Lista.DBGMovimenti.Rows
            ' Setting CurrentCell is what makes the row current for the list's buttons; the loop
            ' stops at the first match.
            If riga.Cells("CodiceLottoIN").Value = LOTTO_IN AndAlso riga.Cells("Quantita").Value = quantita Then Lista.DBGMovimenti.CurrentCell = riga.Cells("Codice") : Return
        Next
        ' Reached only when no row matched, so a missing movement fails the test here instead of
        ' letting a later click act on the wrong row.
        Assert.Fail("movimento di " & quantita & " non in lista")
    End Sub

    Private Function Residuo(ByVal tabella As String, ByVal lotto As String) As Decimal
        ' Dati.Valore returns the single column of the one matching row, which CDec turns into a
        ' number for comparisons such as 9 or 6.
        Return CDec(Dati.Valore("SELECT QuantitaResidua FROM " & tabella & " WHERE CodiceLotto = '" & lotto & "'"))
    End Function

    <Test>
    Public Sub CaricoEScaricoDiUnLottoIN()
        Apri("IN")
        ' An unload of 3 followed by a load of 2 on LOTTO_IN.
        Compila(LOTTO_IN, "3", False)
        Lista.btnNuovo.PerformClick()
        Compila(LOTTO_IN, "2", True)
        Lista.btnNuovo.PerformClick()
        Assert.That(Residuo("LottoIN", LOTTO_IN), Iz.EqualTo(9))
        ' Only the unload is negative, so the sum of the manual movements below zero is exactly
        ' -3.
        Assert.That(Dati.Valore("SELECT SUM(Quantita) FROM Movimento WHERE CodiceLottoIN = '" & LOTTO_IN & "' AND Quantita < 0 AND Stato = 'M'"), Iz.EqualTo(-3))
        Lista.aggiornaDBG()
        ' aggiornaDBG reloads the grid from the database first; after these two saves the list
        ' holds two rows for LOTTO_IN.
        Assert.That(Lista.DBGMovimenti.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Cells("CodiceLottoIN").Value = LOTTO_IN), Iz.EqualTo(2))
    End Sub

    <Test>
    Public Sub CaricoEScaricoDiUnLottoOUT()
        Apri("OUT")
        Compila(LOTTO_OUT, "5", True)
        Lista.btnNuovo.PerformClick()
        Compila(LOTTO_OUT, "2", False)
        Lista.btnNuovo.PerformClick()
        ' The load of 5 raises Quantita as well, while the unload of 2 does not, so Quantita stays
        ' 5.
        Assert.That(Dati.Valore("SELECT Quantita FROM LottoOUT WHERE CodiceLotto = '" & LOTTO_OUT & "'"), Iz.EqualTo(5))
        ' Residual: 0 + 5 - 2 = 3.
        Assert.That(Residuo("LottoOUT", LOTTO_OUT), Iz.EqualTo(3))
    End Sub

    <Test>
    Public Sub ModificaDiUnMovimento()
        Apri("IN")
        Compila(LOTTO_IN, "3", False)
        Lista.btnNuovo.PerformClick()
        Seleziona(-3)
        ' Changes only the amount of the selected -3 movement, to an unload of 4.
        Compila(Nothing, "4", False)
        Lista.btnModifica.PerformClick()
        ' The movement is rewritten, not duplicated: the single manual row now holds -4.
        Assert.That(Dati.Valore("SELECT Quantita FROM Movimento WHERE CodiceLottoIN = '" & LOTTO_IN & "' AND Stato = 'M'"), Iz.EqualTo(-4))
        ' The residual is 10 - 4 = 6, so the earlier -3 was first given back (7 + 3 - 4).
        Assert.That(Residuo("LottoIN", LOTTO_IN), Iz.EqualTo(6))
    End Sub

    <Test>
    Public Sub UnMovimentoSpostatoSuUnAltroLotto()
        ' LOTTO_IN_2 is made with 2 in stock and its own 'I' movement of 2, the same shape Prepara
        ' gives LOTTO_IN.
        Dati.Esegui("INSERT INTO LottoIN (CodiceLotto, Quantita, QuantitaResidua, DataArrivo, DataScadenza, Articolo, CodiceArticolo, Chiuso) VALUES ('" & LOTTO_IN_2 & "', 2, 2, GETDATE(), 10, 'Orata', 'T-ORATA', 0)")
        Dati.Esegui("INSERT INTO Movimento (Codice, CodiceLottoIN, CodiceLottoOUT, Quantita, Stato) VALUES (-93, '" & LOTTO_IN_2 & "', '', 2, 'I')")
        Apri("IN")
        Compila(LOTTO_IN, "3", False)
        Lista.btnNuovo.PerformClick()
        ' The other lot holds 2: the 3 the movement took from the first lot do not count there.
        Seleziona(-3)
        ' 4 exceeds the 2 that LOTTO_IN_2 holds, so this move is refused with the message checked
        ' below.
        Compila(LOTTO_IN_2, "4", False)
        Lista.btnModifica.PerformClick()
        Seleziona(-3)
        ' 1 fits into 2, so this move is saved.
        Compila(LOTTO_IN_2, "1", False)
        Lista.btnModifica.PerformClick()

        ' Only the refused attempt produced a message; the accepted one adds none.
        Assert.That(Dialoghi.Messaggi, Iz.EqualTo(New String() {"Quantità elevata: non ce ne a sufficienza!"}))
        ' LOTTO_IN gets its 3 back when the movement leaves it: 7 + 3 = 10.
        Assert.That(Residuo("LottoIN", LOTTO_IN), Iz.EqualTo(10))
        ' LOTTO_IN_2 goes from 2 to 2 - 1 = 1.
        Assert.That(Residuo("LottoIN", LOTTO_IN_2), Iz.EqualTo(1))
    End Sub

    <Test>
    Public Sub CancellazioneDiUnMovimento()
        Apri("IN")
        Compila(LOTTO_IN, "3", False)
        Lista.btnNuovo.PerformClick()
        Seleziona(-3)
        ' Queues Yes as the answer to the confirmation that the delete asks for, before the click
        ' that asks it.
        Dialoghi.Rispondi(DialogResult.Yes)
        Lista.btnCancella.PerformClick()
        Assert.That(Dati.Valore("SELECT COUNT(*) FROM Movimento WHERE CodiceLottoIN = '" & LOTTO_IN & "' AND Stato = 'M'"), Iz.EqualTo(0))
        ' With the only manual movement gone, the residual is back to Prepara's 10.
        Assert.That(Residuo("LottoIN", LOTTO_IN), Iz.EqualTo(10))
    End Sub

    <Test>
    Public Sub IRifiutiDelMovimento()
        Apri("IN")
        ' An empty quantity, a lot code that does not exist, and 11 against a stock of 10: each is
        ' refused by a different check.
        Compila(LOTTO_IN, "", False)
        Lista.btnNuovo.PerformClick()
        Compila("9100000999", "1", False)
        Lista.btnNuovo.PerformClick()
        Compila(LOTTO_IN, "11", False)
        Lista.btnNuovo.PerformClick()
        ' The messages come in the order the three attempts were made, one per refusal.
        Assert.That(Dialoghi.Messaggi, Iz.EqualTo(New String() {"Quantita è un campo obbligatorio!", "Il codice del lotto è sbagliato!", "Quantità elevata: non ce ne a sufficienza!"}))
        ' No refused attempt left a manual movement, not even one on the unknown lot code.
        Assert.That(Dati.Valore("SELECT COUNT(*) FROM Movimento WHERE Stato = 'M' AND CodiceLottoIN IN ('" & LOTTO_IN & "', '9100000999')"), Iz.EqualTo(0))
    End Sub

    <Test>
    Public Sub UnMovimentoEsportatoNonSiModificaNeSiCancella()
        Apri("IN")
        Compila(LOTTO_IN, "3", False)
        Lista.btnNuovo.PerformClick()
        ' Setting Esportata directly in the database marks the saved movement as exported without
        ' going through the export screens.
        Dati.Esegui("UPDATE Movimento SET Esportata = 1 WHERE CodiceLottoIN = '" & LOTTO_IN & "' AND Stato = 'M'")
        Seleziona(-3)
        ' Compila closes the dialog itself if the modify is refused, so the next Seleziona can
        ' run.
        Compila(Nothing, "1", False)
        Lista.btnModifica.PerformClick()
        Seleziona(-3)
        ' No answer is queued with Rispondi here; the exported check refuses the delete and
        ' produces the second message.
        Lista.btnCancella.PerformClick()
        Assert.That(Dialoghi.Messaggi, Iz.EqualTo(New String() {"Non posso apportare modifiche al lotto in quanto è già stato esportato!", "Non posso apportare modifiche al lotto in quanto è già stato esportato!"}))
        ' Both refusals left the movement unchanged at -3.
        Assert.That(Dati.Valore("SELECT Quantita FROM Movimento WHERE CodiceLottoIN = '" & LOTTO_IN & "' AND Stato = 'M'"), Iz.EqualTo(-3))
    End Sub

    <Test>
    Public Sub InvioSulCodiceApreIlLottoInSolaLettura()
        Dim aperto As String = Nothing
        ' Starts True so the assertion can only pass if the frmAddLottoIN handler actually ran and
        ' read a hidden btnConferma.
        Dim modificabile As Boolean = True
        Apri("IN")
        Dialoghi.Quando(Of frmAddMovimenti)(Sub(f)
                                                f.BTCodiceLotto.Text = LOTTO_IN
                                                ' OnKeyPress is protected on Control, so it is
                                                ' called through reflection on the text box to
                                                ' deliver Enter (character 13) as if typed.
                                                GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.BTCodiceLotto, {New KeyPressEventArgs(ChrW(13))})
                                                f.Close()
                                            End Sub)
        ' Queued together with the frmAddMovimenti handler, both before btnNuovo is clicked,
        ' because the lot form opens from inside the movement dialog.
        Dialoghi.Quando(Of frmAddLottoIN)(Sub(f)
                                              aperto = f.BTCodiceLotto.Text
                                              ' A hidden confirm button is the sign that the lot
                                              ' was opened read-only.
                                              modificabile = f.btnConferma.Visible
                                              f.Close()
                                          End Sub)
        Lista.btnNuovo.PerformClick()
        Assert.That(aperto, Iz.EqualTo(LOTTO_IN))
        ' False only if the lot form was shown with btnConferma hidden.
        Assert.That(modificabile, Iz.False)
    End Sub

End Class
