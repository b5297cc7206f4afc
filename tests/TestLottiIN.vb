Imports System.IO
Imports System.Reflection

''' <summary>
''' The jobs of the incoming lots, each run from the list that the main window's toolbar opens,
''' then the rules they rest on. Every test makes its own lots through the editor.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class TestLottiIN

    ''' <summary>
    ''' File where label printing writes, relative to the test's working directory.
    ''' </summary>
    Private Const ETICHETTA As String = "spool/LPT1/Etichetta_finale.prn"
    ''' <summary>
    ''' The lot list, taken afresh in every SetUp.
    ''' </summary>
    Private Lista As frmLottiIN

    <OneTimeSetUp>
    Public Sub Anagrafiche()
        Avvio.FinestraPrincipale()
        ' Deleting before inserting lets the fixture run again on the same database.
        Esegui("DELETE FROM Articoli WHERE ID IN ('T-ORATA', 'T-SPIGOLA')")
        Esegui("INSERT INTO Articoli (ID, Descrizione, Natura) VALUES ('T-ORATA', 'Orata test', 22413314), ('T-SPIGOLA', 'Spigola test', 22413314)")
        Esegui("DELETE FROM Fornitori WHERE ID = 'T-F1'")
        Esegui("INSERT INTO Fornitori (ID, Descrizione) VALUES ('T-F1', 'Pescheria test')")
    End Sub

    <SetUp>
    Public Sub ApriLista()
        Dialoghi.Azzera()
        ' Opens the list through the toolbar button, then keeps its default instance for the
        ' helpers.
        Avvio.FinestraPrincipale().ToolStripButton9.PerformClick()
        Lista = GestioneProduzione.My.MyProject.Forms.frmLottiIN
    End Sub

    ''' <summary>A new lot of the article through the editor; returns its code.</summary>
    Private Function NuovoLotto(ByVal quantita As String, Optional ByVal altro As Action(Of frmAddLottoIN) = Nothing) As String
        ' The code is read from the editor before confirming, because the handler runs inside the
        ' click on btnNuovo. The optional altro sets extra fields just before confirmation.
        Dim codice As String = ""
        Dialoghi.Quando(Of frmAddLottoIN)(Sub(f)
                                              codice = f.BTCodiceLotto.Text
                                              f.BBArticolo.PRIRIMEX_SetValoreBomboBox("T-ORATA")
                                              f.BTQuantita.Text = quantita
                                              If altro IsNot Nothing Then altro(f)
                                              f.btnConferma.PerformClick()
                                          End Sub)
        Lista.btnNuovo.PerformClick()
        Return codice
    End Function

    Private Sub Seleziona(ByVal codice As String)
        Lista.aggiornaDBG()
        For Each riga As DataGridViewRow In Lista.DBGLottiIN.Rows
            ' Stops at the first matching row; if the lot never appears, the test fails with its
            ' code in the message.
            If riga.Cells("CodiceLotto").Value = codice Then Lista.DBGLottiIN.CurrentCell = riga.Cells("CodiceLotto") : Return
        Next
        Assert.Fail("lotto " & codice & " non in lista")
    End Sub

    Private Function Residuo(ByVal codice As String) As Decimal
        Return CDec(Valore("SELECT QuantitaResidua FROM LottoIN WHERE CodiceLotto = '" & codice & "'"))
    End Function

    Private Shared Function Spool() As String
        ' Polls up to 50 times at 100 ms, about 5 seconds. If the file never appears it returns
        ' Nothing and the caller's Contain assertion fails.
        For i As Integer = 1 To 50
            If File.Exists(ETICHETTA) Then Return File.ReadAllText(ETICHETTA)
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Runs a job on the dialog, then closes the dialog.
    ''' </summary>
    Private Shared Sub Dopo(Of T As Form)(ByVal lavoro As Action(Of T))
        Dialoghi.Quando(Of T)(Sub(f)
                                  lavoro(f)
                                  f.Close()
                              End Sub)
    End Sub

    <Test>
    Public Sub NuovoLottoConCodiceDalContatoreEMovimentoDiEntrata()
        Dim contatore As Long = CLng(Valore("SELECT CodiceLotto FROM Progressivo WHERE Codice = 1"))
        Dim codice As String = NuovoLotto("100")
        ' The code is the next counter value padded to 8 digits, followed by the year's last two
        ' digits. A counter of 41 gives "00000042" and then the year.
        Assert.That(codice, Iz.EqualTo((contatore + 1).ToString.PadLeft(8, "0"c) & Format(Now, "yy")))
        ' The incoming Stato 'I' movement has an empty CodiceLottoOUT and the full quantity.
        Assert.That(CDec(Valore("SELECT Quantita FROM Movimento WHERE CodiceLottoIN = '" & codice & "' AND CodiceLottoOUT = '' AND Stato = 'I'")), Iz.EqualTo(100D))
        Assert.That(Residuo(codice), Iz.EqualTo(100D))
        Assert.That(Valore("SELECT Articolo FROM LottoIN WHERE CodiceLotto = '" & codice & "'"), Iz.EqualTo("Orata test"))
    End Sub

    <Test>
    Public Sub NuovoDaCopiaIlLottoSottoUnNuovoCodice()
        Dim origine As String = NuovoLotto("40", Sub(f) f.BTNote.Text = "da copiare")
        Seleziona(origine)
        Dim copia As String = ""
        Dialoghi.Quando(Of frmAddLottoIN)(Sub(f)
                                              copia = f.BTCodiceLotto.Text
                                              ' The copy arrives with the original's fields
                                              ' already filled but under a new code.
                                              Assert.That(f.BTNote.Text, Iz.EqualTo("da copiare"))
                                              f.btnConferma.PerformClick()
                                          End Sub)
        Lista.btnNuovoDa.PerformClick()
        Assert.That(copia, Iz.Not.EqualTo(origine))
        Assert.That(Valore("SELECT Note FROM LottoIN WHERE CodiceLotto = '" & copia & "'"), Iz.EqualTo("da copiare"))
        Assert.That(Residuo(copia), Iz.EqualTo(40D))
    End Sub

    <Test>
    Public Sub ModificaCambiaPesoEMovimentoEOffreLEtichetta()
        Dim codice As String = NuovoLotto("100")
        Seleziona(codice)
        ' Removes any older label so that Spool can only read the one printed here.
        File.Delete(ETICHETTA)
        Dialoghi.Quando(Of frmAddLottoIN)(Sub(f)
                                              f.BTQuantita.Text = "80"
                                              f.btnConferma.PerformClick()
                                          End Sub)
        ' Yes answers the offer to print a label after the edit.
        Dialoghi.Rispondi(DialogResult.Yes)
        Dialoghi.Quando(Of frmQuantitaColli)(Sub(f)
                                                 f.BTColli.Text = "2"
                                                 f.btnConferma.PerformClick()
                                             End Sub)
        Lista.btnModifica.PerformClick()
        Assert.That(CDec(Valore("SELECT Quantita FROM Movimento WHERE CodiceLottoIN = '" & codice & "' AND Stato = 'I'")), Iz.EqualTo(80D))
        Assert.That(Residuo(codice), Iz.EqualTo(80D))
        ' The label carries the lot code and "P" followed by the package count typed in: 2 gives
        ' P2.
        Assert.That(Spool(), Does.Contain(codice).And.Contain("P2"))
    End Sub

    <Test>
    Public Sub ModificaLimitataQuandoIMovimentiSonoEsportati()
        Dim codice As String = NuovoLotto("100")
        ' Marking the movements exported makes the editor limit what it saves.
        Esegui("UPDATE Movimento SET Esportata = 1 WHERE CodiceLottoIN = '" & codice & "'")
        Seleziona(codice)
        Dialoghi.Quando(Of frmAddLottoIN)(Sub(f)
                                              f.BTQuantita.Text = "50"
                                              f.BTNote.Text = "solo note"
                                              f.btnConferma.PerformClick()
                                          End Sub)
        ' OK acknowledges the warning; No then declines the label.
        Dialoghi.Rispondi(DialogResult.OK)
        Dialoghi.Rispondi(DialogResult.No)
        Lista.btnModifica.PerformClick()
        Assert.That(Dialoghi.Messaggi(0), Does.Contain("Verranno modificati solo"))
        Assert.That(Valore("SELECT Note FROM LottoIN WHERE CodiceLotto = '" & codice & "'"), Iz.EqualTo("solo note"))
        ' Notes are saved, but the quantity stays at 100 despite the 50 typed in.
        Assert.That(CDec(Valore("SELECT Quantita FROM LottoIN WHERE CodiceLotto = '" & codice & "'")), Iz.EqualTo(100D))
    End Sub

    <Test>
    Public Sub CancellaTogliLottoEMovimenti()
        Dim codice As String = NuovoLotto("10")
        Seleziona(codice)
        ' Yes answers the delete confirmation.
        Dialoghi.Rispondi(DialogResult.Yes)
        Lista.btnCancella.PerformClick()
        Assert.That(Valore("SELECT COUNT(*) FROM LottoIN WHERE CodiceLotto = '" & codice & "'"), Iz.EqualTo(0))
        Assert.That(Valore("SELECT COUNT(*) FROM Movimento WHERE CodiceLottoIN = '" & codice & "'"), Iz.EqualTo(0))
    End Sub

    <Test>
    Public Sub NuovaLavorazionePrelevaDalLottoInUnNuovoLotto()
        Dim origine As String = NuovoLotto("100")
        Seleziona(origine)
        Dim nuovo As String = ""
        Dialoghi.Quando(Of frmQuantita)(Sub(f)
                                            f.BTQuantita.Text = "30"
                                            f.btnConferma.PerformClick()
                                        End Sub)
        Dialoghi.Quando(Of frmAddLottoIN)(Sub(f)
                                              nuovo = f.BTCodiceLotto.Text
                                              f.btnConferma.PerformClick()
                                          End Sub)
        ' Takes 30 from the selected lot into a new lot: the new lot has 30, the origin 100-30 =
        ' 70, and an association row links them.
        Lista.btnNuovaLavorazione.PerformClick()
        Assert.That(Residuo(nuovo), Iz.EqualTo(30D))
        Assert.That(Residuo(origine), Iz.EqualTo(70D))
        Assert.That(Valore("SELECT COUNT(*) FROM AssociazioneLottiIN WHERE CodiceLottoIN = '" & origine & "' AND CodiceLottoINAssociato = '" & nuovo & "'"), Iz.EqualTo(1))
    End Sub

    ''' <summary>
    ''' Only the first sale asks whether to go into production and asks for a price; later sales ask
    ''' just for the quantity.
    ''' </summary>
    Private Sub VenditaDiretta(ByVal quantita As String, ByVal primaVolta As Boolean)
        If primaVolta Then Dialoghi.Rispondi(DialogResult.Yes)
        Dialoghi.Quando(Of frmQuantita)(Sub(f)
                                            f.BTQuantita.Text = quantita
                                            f.btnConferma.PerformClick()
                                        End Sub)
        If primaVolta Then Dialoghi.Quando(Of frmPrezzo)(Sub(f)
                                                             f.BTPrezzo.Text = "5"
                                                             f.btnConferma.PerformClick()
                                                         End Sub)
        Lista.Button1.PerformClick()
    End Sub

    <Test>
    Public Sub VenditaDirettaPassaInProduzioneConLoStessoCodice()
        Dim codice As String = NuovoLotto("100")
        Seleziona(codice)
        VenditaDiretta("20", True)
        Assert.That(CDec(Valore("SELECT Prezzo FROM LottoOUT WHERE CodiceLotto = '" & codice & "'")), Iz.EqualTo(5D))
        ' The lot goes into production under its own code. One movement takes -20 from the
        ' incoming side, and a Stato 'M' movement loads +20 into the produced lot.
        Assert.That(CDec(Valore("SELECT Quantita FROM Movimento WHERE CodiceLottoIN = '" & codice & "' AND CodiceLottoOUT = '" & codice & "'")), Iz.EqualTo(-20D))
        Assert.That(CDec(Valore("SELECT Quantita FROM Movimento WHERE CodiceLottoIN = '' AND CodiceLottoOUT = '" & codice & "' AND Stato = 'M'")), Iz.EqualTo(20D))
        Assert.That(Residuo(codice), Iz.EqualTo(80D))
    End Sub

    <Test>
    Public Sub VenditaDirettaSuccessivaAggiungeAlLottoInProduzione()
        Dim codice As String = NuovoLotto("100")
        Seleziona(codice)
        VenditaDiretta("20", True)
        Seleziona(codice)
        VenditaDiretta("10", False)
        ' The second sale adds to the same movement (-20-10 = -30) rather than writing a new one.
        ' Residual: 100-30 = 70.
        Assert.That(CDec(Valore("SELECT Quantita FROM Movimento WHERE CodiceLottoIN = '" & codice & "' AND CodiceLottoOUT = '" & codice & "'")), Iz.EqualTo(-30D))
        Assert.That(CDec(Valore("SELECT SUM(Quantita) FROM Movimento WHERE CodiceLottoIN = '' AND CodiceLottoOUT = '" & codice & "'")), Iz.EqualTo(30D))
        Assert.That(Residuo(codice), Iz.EqualTo(70D))
    End Sub

    <Test>
    Public Sub EtichettaScriveNelloSpoolIDatiDelLotto()
        Dim codice As String = NuovoLotto("12", Sub(f)
                                                   f.DTArrivo.Value = New Date(2026, 3, 2)
                                                   f.BTgg.Text = "10"
                                                   f.BBStatoFisico.Text = "Congelato"
                                                   f.chkAbilitaDataCongelamento.Checked = True
                                                   f.DTCongelamento.Value = New Date(2026, 2, 20)
                                               End Sub)
        Seleziona(codice)
        ' Removes the previous label so Spool waits for this one.
        File.Delete(ETICHETTA)
        Dialoghi.Quando(Of frmQuantitaColli)(Sub(f)
                                                 f.BTColli.Text = "3"
                                                 f.btnConferma.PerformClick()
                                             End Sub)
        Lista.btnEtichetta.PerformClick()
        Dim testo As String = Spool()
        ' The label starts with the template file's text and then adds the lot data. The
        ' description is upper-cased, the expiry is arrival plus BTgg days (ten here), and the
        ' package count is printed as P3.
        Assert.That(testo, Does.StartWith(File.ReadAllText("Etichette/Etichetta_1.prn")))
        Assert.That(testo, Does.Contain("ORATA TEST").And.Contain("Lotto: " & codice).And.Contain("Scadenza : 12-03-2026").And.Contain("Congelato il : 20-02-2026").And.Contain("P3"))
    End Sub

    <Test>
    Public Sub FiltroArticoloConInvio()
        NuovoLotto("5")
        NuovoLotto("5", Sub(f) f.BBArticolo.PRIRIMEX_SetValoreBomboBox("T-SPIGOLA"))
        Lista.aggiornaDBG()
        ' Lowercase "spigola" must still match "Spigola test".
        Lista.TSDescrizioneArticolo.Text = "spigola"
        ' The private KeyPress handler is called through reflection with Enter (vbCr) as the key,
        ' which is what applies the filter.
        Lista.GetType().GetMethod("TSDescrizioneArticolo_KeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Lista, {Nothing, New KeyPressEventArgs(vbCr)})
        Assert.That(Lista.DBGLottiIN.Rows.Count, Iz.GreaterThan(0))
        For Each riga As DataGridViewRow In Lista.DBGLottiIN.Rows
            Assert.That(riga.Cells("Articolo").Value, Iz.EqualTo("Spigola test"))
        Next
    End Sub

    <Test>
    Public Sub FiltriDelMenuNascondonoLottiChiusiEVuoti()
        Dim chiuso As String = NuovoLotto("5", Sub(f) f.chkChiuso.Checked = True)
        Dim vuoto As String = NuovoLotto("0")
        Dim principale As frmMain = Avvio.FinestraPrincipale()
        ' Each click toggles a filter on; the Finally toggles both back off.
        principale.StatoChiusoToolStripMenuItem.PerformClick()
        principale.QuantitaResidueNulleToolStripMenuItem.PerformClick()
        Try
            Lista.aggiornaDBG()
            Dim codici As New List(Of String)
            For Each riga As DataGridViewRow In Lista.DBGLottiIN.Rows
                codici.Add(riga.Cells("CodiceLotto").Value)
            Next
            Assert.That(codici, Has.No.Member(chiuso).And.No.Member(vuoto))
        Finally
            principale.StatoChiusoToolStripMenuItem.PerformClick()
            principale.QuantitaResidueNulleToolStripMenuItem.PerformClick()
        End Try
        ' Both items must end unchecked, or later list tests would see filtered rows.
        Assert.That(principale.StatoChiusoToolStripMenuItem.Checked Or principale.QuantitaResidueNulleToolStripMenuItem.Checked, Iz.False)
    End Sub

    <Test>
    Public Sub ValoriCombiModificatiDalCollegamento()
        Dim principale As frmMain = Avvio.FinestraPrincipale()
        ' Turns on editing of the combo values; the Finally turns it off again.
        principale.mnuEditaCampi.PerformClick()
        Dim voci As New List(Of String)
        Dopo(Of frmAddLottoIN)(Sub(f)
                                   Dim collegamento As MethodInfo = f.GetType().GetMethod("LinkLabel1_LinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance)
                                   ' The private link handler is called through reflection, which
                                   ' opens the value editor answered by the handler below.
                                   collegamento.Invoke(f, {Nothing, Nothing})
                                   For Each voce As Object In f.BBFinitura.Items
                                       voci.Add(voce.ToString)
                                   Next
                               End Sub)
        Dialoghi.Quando(Of PRIRIMEXLibrary.frmModificaDesVar)(Sub(d)
                                                                  ' The library form's grid and button are reached by
                                                                  ' name through Controls.Find, searching child
                                                                  ' controls.
                                                                  Dim t As DataTable = CType(d.Controls.Find("DBGValori", True)(0), DataGridView).DataSource
                                                                  ' Renames the last row of the value table, so the
                                                                  ' new description reaches the editor's Finitura
                                                                  ' combo.
                                                                  t.Rows(t.Rows.Count - 1)("Descrizione") = "Sfilettato test"
                                                                  CType(d.Controls.Find("btnConferma", True)(0), Button).PerformClick()
                                                              End Sub)
        Try
            Lista.btnNuovo.PerformClick()
        Finally
            principale.mnuEditaCampi.PerformClick()
        End Try
        Assert.That(voci, Has.Member("Sfilettato test"))
        ' The value is stored under the Finitura key.
        Assert.That(Valore("SELECT Chiave FROM Desvar WHERE Descrizione = 'Sfilettato test'"), Iz.EqualTo("Finitura"))
    End Sub

    <Test>
    Public Sub SceltaArticoloDallElenco()
        Dim codice As String = ""
        Dopo(Of frmAddLottoIN)(Sub(f)
                                   ' Opens the article list, which the next handler answers by
                                   ' choosing T-SPIGOLA. The code and description it fills in are
                                   ' then read back.
                                   f.btnCerca.PerformClick()
                                   codice = f.BTCodiceArticolo.Text & "|" & f.BBArticolo.Text
                               End Sub)
        Dialoghi.Quando(Of frmArticoli)(Sub(a)
                                            For Each riga As DataGridViewRow In a.DBGArticoli.Rows
                                                If riga.Cells("Codice").Value = "T-SPIGOLA" Then a.DBGArticoli.CurrentCell = riga.Cells("Codice")
                                            Next
                                            a.btnConferma.PerformClick()
                                        End Sub)
        Lista.btnNuovo.PerformClick()
        Assert.That(codice, Iz.EqualTo("T-SPIGOLA|Spigola test"))
    End Sub

    <Test>
    Public Sub SceltaFornitoreDallElenco()
        Dim codice As String = ""
        Dopo(Of frmAddLottoIN)(Sub(f)
                                   ' Opens the supplier list, answered by the next handler with
                                   ' T-F1.
                                   f.Button1.PerformClick()
                                   codice = f.BTCodiceFornitore.Text & "|" & f.BBFornitore.Text
                               End Sub)
        Dialoghi.Quando(Of frmFornitori)(Sub(a)
                                             For Each riga As DataGridViewRow In a.DBGFornitori.Rows
                                                 If riga.Cells("Codice").Value = "T-F1" Then a.DBGFornitori.CurrentCell = riga.Cells("Codice")
                                             Next
                                             a.btnConferma.PerformClick()
                                         End Sub)
        Lista.btnNuovo.PerformClick()
        Assert.That(codice, Iz.EqualTo("T-F1|Pescheria test"))
    End Sub

    <Test>
    Public Sub StampaDeiLottiScelti()
        Dim primo As String = NuovoLotto("7")
        Dim secondo As String = NuovoLotto("8")
        Dim stampati As New List(Of String)
        Dialoghi.Quando(Of frmScegliLottoINXStampa)(Sub(s)
                                                        For Each riga As DataGridViewRow In s.DBGLottiIN.Rows
                                                            ' Selects exactly the two new lots.
                                                            riga.Selected = riga.Cells("CodiceLotto").Value = primo Or riga.Cells("CodiceLotto").Value = secondo
                                                        Next
                                                        s.btnConferma.PerformClick()
                                                    End Sub)
        Dialoghi.Quando(Of frmStampa)(Sub(s)
                                          For Each riga As DataRow In s.Tabella.Rows
                                              stampati.Add(riga("CodiceLotto"))
                                          Next
                                          s.Close()
                                      End Sub)
        Lista.btnStampaLottiIN.PerformClick()
        ' Iz.EqualTo on lists checks order too: the first lot must print first.
        Assert.That(stampati, Iz.EqualTo({primo, secondo}))
    End Sub

    ' ---- the rules ----

    <Test>
    Public Sub IlResiduoTieneContoDeiMovimentiDopoLaModifica()
        Dim codice As String = NuovoLotto("100")
        ' A movement of -15 added straight to the lot, outside the editor.
        Esegui("INSERT INTO Movimento (Codice, CodiceLottoIN, CodiceLottoOUT, Quantita, Data, Stato, Reso) VALUES (999000, '" & codice & "', '', -15, GETDATE(), 'M', 0)")
        Seleziona(codice)
        Dialoghi.Quando(Of frmAddLottoIN)(Sub(f)
                                              f.BTQuantita.Text = "120"
                                              f.btnConferma.PerformClick()
                                          End Sub)
        ' No declines the label offer after saving.
        Dialoghi.Rispondi(DialogResult.No)
        Lista.btnModifica.PerformClick()
        ' The residual is recomputed from the new quantity and the existing movements: 120-15 =
        ' 105, not 120.
        Assert.That(Residuo(codice), Iz.EqualTo(105D))
    End Sub

    <Test>
    Public Sub CancellaRifiutataSeIMovimentiSonoEsportati()
        Dim codice As String = NuovoLotto("10")
        Esegui("UPDATE Movimento SET Esportata = 1 WHERE CodiceLottoIN = '" & codice & "'")
        Seleziona(codice)
        Lista.btnCancella.PerformClick()
        ' No confirmation answer is queued, and the lot must still exist.
        Assert.That(Dialoghi.Messaggi, Has.Member("Il lotto non può subire modifiche in quanto i suoi movimenti sono gia esportati!"))
        Assert.That(Valore("SELECT COUNT(*) FROM LottoIN WHERE CodiceLotto = '" & codice & "'"), Iz.EqualTo(1))
    End Sub

    <Test>
    Public Sub CancellaRifiutataSeHaSottolavorazioni()
        Dim codice As String = NuovoLotto("10")
        ' An association to another lot counts as sub-processing and blocks deletion.
        Esegui("INSERT INTO AssociazioneLottiIN (CodiceLottoIN, CodiceLottoINAssociato) VALUES ('" & codice & "', 'altro')")
        Seleziona(codice)
        Lista.btnCancella.PerformClick()
        Assert.That(Dialoghi.Messaggi, Has.Member("Il lotto presenta sottolavorazioni e non può essere cancellato!"))
        Assert.That(Valore("SELECT COUNT(*) FROM LottoIN WHERE CodiceLotto = '" & codice & "'"), Iz.EqualTo(1))
    End Sub

    <Test>
    Public Sub CancellaRifiutataSeUsatoInProduzione()
        Dim codice As String = NuovoLotto("10")
        ' A link to a produced lot blocks deletion even after Yes is answered.
        Esegui("INSERT INTO AssociazioneLotti (CodiceLottoIN, CodiceLottoOUT, Sequenza) VALUES ('" & codice & "', 'prodotto', 1)")
        Seleziona(codice)
        Dialoghi.Rispondi(DialogResult.Yes)
        Lista.btnCancella.PerformClick()
        Assert.That(Dialoghi.Messaggi, Has.Member("Il lotto è già usato per una produzione: non si può cancellare!"))
        Assert.That(Valore("SELECT COUNT(*) FROM LottoIN WHERE CodiceLotto = '" & codice & "'"), Iz.EqualTo(1))
    End Sub

    <Test>
    Public Sub LaScadenzaMostrataEArrivoPiuIGiorni()
        Dim codice As String = NuovoLotto("1", Sub(f)
                                                  f.DTArrivo.Value = New Date(2026, 1, 25)
                                                  f.BTgg.Text = "10"
                                              End Sub)
        Seleziona(codice)
        ' The expiry column is arrival plus BTgg days. Ten days from the 25th of a 31-day month
        ' lands on the 4th of the next month.
        Assert.That(Lista.DBGLottiIN.CurrentRow.Cells("DataScadenza").Value, Iz.EqualTo(New Date(2026, 2, 4)))
    End Sub

    <Test>
    Public Sub UnaTagliaMancanteNonBloccaLeEtichetteSeguenti()
        Dim codice As String = NuovoLotto("5")
        ' A NULL size makes label printing throw.
        Esegui("UPDATE LottoIN SET Taglia = NULL WHERE CodiceLotto = '" & codice & "'")
        Seleziona(codice)
        Dialoghi.Quando(Of frmQuantitaColli)(Sub(f)
                                                 f.BTColli.Text = "1"
                                                 f.btnConferma.PerformClick()
                                             End Sub)
        Assert.Catch(Sub() Lista.btnEtichetta.PerformClick())

        ' Even after the failure Cnn(1) must be closed, so the next label can open it.
        Assert.That(PRIRIMEXLibrary.Connessione.Cnn(1).State, Iz.EqualTo(ConnectionState.Closed))
    End Sub

End Class
