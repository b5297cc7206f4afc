Imports System.Data.SqlClient
Imports PRIRIMEXLibrary

''' <summary>
''' The production lots (frmLottiOUT, frmADDLottoOUT, frmAssociaLotti), opened from the main
''' window's toolbar, on lots each test makes.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class TestLottiOUT

    ''' <summary>
    ''' Main window shared by every test, taken once in Prepara; all forms are reached through its
    ''' toolbar and menus.
    ''' </summary>
    Private principale As frmMain
    ''' <summary>
    ''' ID of the production type inserted in Prepara, read back as the highest ID; NuovoLottoOUT
    ''' selects it, and two tests change and restore its row.
    ''' </summary>
    Private Tipologia As Integer
    ''' <summary>
    ''' Article code inserted in Prepara; its base price 12.5 and its Italian and Latin names are
    ''' what SceltaDellArticoloColSuoPrezzoBase expects in the edit form.
    ''' </summary>
    Private Const Articolo As String = "TLOUT1"

    ''' <summary>
    ''' Runs once for the fixture, so the production type and article rows are shared by all tests
    ''' and each test makes its own lots on top of them.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub Prepara()
        principale = Avvio.FinestraPrincipale()
        Esegui("INSERT INTO TipologiaProduzione ( riga1, riga2, etichetta, temperatura ) VALUES ( 'Filetti', ' decongelati', 1, '-18 C' )")
        Tipologia = Valore("SELECT MAX(ID) FROM TipologiaProduzione")
        Esegui("INSERT INTO Articoli ( ID, Descrizione, Natura, BasePrice ) VALUES ( @p0, 'Filetto di orata', 22413313, 12.5 )", Articolo)
        Esegui("INSERT INTO Associa_Nomi_Articoli ( CodiceArticolo, NomeItaliano, NomeLatino ) VALUES ( @p0, 'Orata', 'Sparus aurata' )", Articolo)
    End Sub

    <SetUp>
    Public Sub Azzera()
        ' Clears what Dialoghi holds between tests, so handlers, answers and messages from one
        ' test cannot reach the next.
        Dialoghi.Azzera()
        ' The two list filters live on the shared main window; unchecking them here keeps a filter
        ' switched on by one test from hiding rows in another.
        principale.QuantitaResidueNulleToolStripMenuItem.Checked = False
        principale.StatoChiusoToolStripMenuItem.Checked = False
    End Sub

    ' ---------------------------------------------------------------- jobs

    <Test>
    Public Sub NuovoLottoDaUnLottoIN()
        Dim IN1 As String = NuovoLottoIN("Orata", 100)
        Dim OUT As String = NuovoLottoOUT(IN1, 40)

        ' The new code is expected to be eight digits followed by the two-digit current year, for
        ' example eight digits then 26 for a lot made in 2026.
        Assert.That(OUT, Does.Match("^[0-9]{8}" & Format(Now, "yy") & "$"))
        Assert.That(Valore("SELECT COUNT(*) FROM LottoOUT WHERE CodiceLotto = @p0", OUT), Iz.EqualTo(1))
        Assert.That(Valore("SELECT DescTipologiaProduzione FROM Lotto WHERE CodiceLotto = @p0", OUT), Iz.EqualTo("Filetti"))
        Assert.That(Valore("SELECT Sequenza FROM AssociazioneLotti WHERE CodiceLottoIN = @p0 AND CodiceLottoOUT = @p1", IN1, OUT), Iz.EqualTo(0))
        ' The draw from the incoming lot is stored as a negative movement with Stato 'I': taking
        ' 40 from the lot of 100 gives -40.
        Assert.That(CDec(Valore("SELECT Quantita FROM Movimento WHERE CodiceLottoIN = @p0 AND CodiceLottoOUT = @p1 AND Stato = 'I'", IN1, OUT)), Iz.EqualTo(-40D))
        ' 100 loaded minus the 40 drawn leaves 60 on the incoming lot.
        Assert.That(CDec(Valore("SELECT QuantitaResidua FROM LottoIN WHERE CodiceLotto = @p0", IN1)), Iz.EqualTo(60D))
        ' Nothing is weighed yet: the scales' movements give the lot its quantity.
        Assert.That(CDec(Valore("SELECT QuantitaResidua FROM LottoOUT WHERE CodiceLotto = @p0", OUT)), Iz.EqualTo(0D))
        ' Ingredient text comes from the incoming lot's Italian name, which NuovoLottoIN writes as
        ' the name, a space and the lot code.
        Assert.That(Ingredienti(OUT), Iz.EqualTo({"Orata " & IN1}))
    End Sub

    <Test>
    Public Sub ModificaDiUnLotto()
        Dim OUT As String = NuovoLottoOUT(NuovoLottoIN("Orata", 100), 40)
        ' Modifica opens the edit form, applies these changes, then confirms; the note is checked
        ' in LottoOUT and the price in Lotto.
        Modifica(OUT, Sub(f)
                          f.BTNote.Text = "da rivedere"
                          f.BTPrezzo.Text = "7"
                      End Sub)

        Assert.That(Valore("SELECT Note FROM LottoOUT WHERE CodiceLotto = @p0", OUT), Iz.EqualTo("da rivedere"))
        Assert.That(CDec(Valore("SELECT Prezzo FROM Lotto WHERE CodiceLotto = @p0", OUT)), Iz.EqualTo(7D))
    End Sub

    <Test>
    Public Sub CancellaUnaLavorazione()
        ' A is weighed at 40 so that B can be made from it as a processing step of 10.
        Dim A As String = LottoPesato(40)
        Dim B As String = NuovaLavorazione(A, 10, False)
        ' Queues the Yes answer for the deletion's confirmation question before the click that
        ' asks it.
        Dialoghi.Rispondi(DialogResult.Yes)
        Lotti(B).btnCancella.PerformClick()

        Assert.That(Valore("SELECT COUNT(*) FROM LottoOUT WHERE CodiceLotto = @p0", B), Iz.EqualTo(0))
        Assert.That(Valore("SELECT COUNT(*) FROM Movimento WHERE CodiceLottoOUT = @p0", B), Iz.EqualTo(0))
        Assert.That(Valore("SELECT COUNT(*) FROM Lotto WHERE CodiceLotto = @p0", B), Iz.EqualTo(0))
        ' Deleting B also removes its ingredient rows, not only the lot, its movements and the
        ' Lotto row checked above.
        Assert.That(Ingredienti(B), Iz.Empty)
        ' Without its processing step, the lot made from an incoming lot can go as well.
        Assert.That(Valore("SELECT COUNT(*) FROM AssociazioneLottiOUT WHERE CodiceLottoOUTAssociato = @p0", B), Iz.EqualTo(0))
        Dialoghi.Rispondi(DialogResult.Yes)
        Lotti(A).btnCancella.PerformClick()
        Assert.That(Valore("SELECT COUNT(*) FROM LottoOUT WHERE CodiceLotto = @p0", A), Iz.EqualTo(0))
    End Sub

    <Test>
    Public Sub NuovaLavorazioneDaUnLotto()
        ' A is weighed at 40, then B takes 15 of it without being weighed again.
        Dim A As String = LottoPesato(40)
        Dim B As String = NuovaLavorazione(A, 15, False)

        Assert.That(Valore("SELECT COUNT(*) FROM AssociazioneLottiOUT WHERE CodiceLottoOUT = @p0 AND CodiceLottoOUTAssociato = @p1", A, B), Iz.EqualTo(1))
        Assert.That(CDec(Valore("SELECT Quantita FROM LottoOUT WHERE CodiceLotto = @p0", A)), Iz.EqualTo(40D))
        ' The parent keeps its quantity of 40 but its residual drops by the 15 taken: 40 - 15 =
        ' 25.
        Assert.That(CDec(Valore("SELECT QuantitaResidua FROM LottoOUT WHERE CodiceLotto = @p0", A)), Iz.EqualTo(25D))
        Assert.That(CDec(Valore("SELECT Quantita FROM LottoOUT WHERE CodiceLotto = @p0", B)), Iz.EqualTo(15D))
        ' Without reweighing, the new lot starts with the 15 taken as both quantity and residual.
        Assert.That(CDec(Valore("SELECT QuantitaResidua FROM LottoOUT WHERE CodiceLotto = @p0", B)), Iz.EqualTo(15D))
    End Sub

    <Test>
    Public Sub AssociaUnAltroLottoIN()
        Dim IN1 As String = NuovoLottoIN("Orata", 100)
        Dim IN2 As String = NuovoLottoIN("Spigola", 50)
        Dim OUT As String = NuovoLottoOUT(IN1, 40)
        ' Adds IN2 through the association form, drawing 5 from it.
        AggiungiLottoIN(OUT, IN2, 5)

        ' Sequenza counts from zero in the order lots are added: IN1 took 0 at creation, so IN2
        ' gets 1.
        Assert.That(Valore("SELECT Sequenza FROM AssociazioneLotti WHERE CodiceLottoIN = @p0 AND CodiceLottoOUT = @p1", IN2, OUT), Iz.EqualTo(1))
        ' 50 loaded minus the 5 drawn leaves 45.
        Assert.That(CDec(Valore("SELECT QuantitaResidua FROM LottoIN WHERE CodiceLotto = @p0", IN2)), Iz.EqualTo(45D))
        Assert.That(Ingredienti(OUT), Iz.EqualTo({"Orata " & IN1, "Spigola " & IN2}))
    End Sub

    <Test>
    Public Sub LaTipologiaDiProduzioneDaLaTemperatura()
        ' Filled inside the edit form's handler, because the form is cancelled and nothing is
        ' saved to read back.
        Dim temperatura As String = ""
        Dim IN1 As String = NuovoLottoIN("Orata", 10)
        Dialoghi.Quando(Of frmScegliLottoIN)(Sub(f)
                                                 Scegli(f.DBGLottiIN, IN1)
                                                 f.btnConferma.PerformClick()
                                             End Sub)
        ' Confirms the quantity as the form proposes it; the lot is never saved here, so the value
        ' does not matter.
        Dialoghi.Quando(Of frmQuantita)(Sub(f) f.btnConferma.PerformClick())
        Dialoghi.Quando(Of frmADDLottoOUT)(Sub(f)
                                                f.BBTipologiaProduzione.SelectedValue = Tipologia
                                                ' Setting SelectedValue in code does not raise
                                                ' SelectionChangeCommitted, so the protected
                                                ' OnSelectionChangeCommitted is invoked by
                                                ' reflection to run the form's handler that fills
                                                ' the temperature from the chosen type.
                                                GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.BBTipologiaProduzione, {EventArgs.Empty})
                                                temperatura = f.BTTemperatura.Text
                                                ' Cancels the new lot, so the test leaves no
                                                ' production lot behind.
                                                f.btnAnnulla.PerformClick()
                                            End Sub)
        ' Nuovo needs no chosen lot, so the list is opened with an empty code.
        Lotti("").btnNuovo.PerformClick()

        Assert.That(temperatura, Iz.EqualTo("-18 C"))
    End Sub

    <Test>
    Public Sub LaListaDelleTipologieSiModifica()
        Dim tipologie As New List(Of String)
        Dim OUT As String = NuovoLottoOUT(NuovoLottoIN("Orata", 10), 5)
        ' With field editing switched on, the link in the edit form opens the editor for the list
        ' of production types.
        principale.mnuEditaCampi.Checked = True
        Dialoghi.Quando(Of frmADDLottoOUT)(Sub(f)
                                                ' LinkClicked is raised through the protected
                                                ' OnLinkClicked, since a LinkLabel has no method to
                                                ' click it from code; the editor opens as a dialog
                                                ' inside this call.
                                                GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.LinkLabel3, {New LinkLabelLinkClickedEventArgs(f.LinkLabel3.Links(0))})
                                                ' Runs after the editor has closed, so the combo
                                                ' shows the list as the editor left it.
                                                For Each elemento As BomboBox.Elemento In f.BBTipologiaProduzione.Items
                                                    tipologie.Add(elemento.Descrizione)
                                                Next
                                                f.btnAnnulla.PerformClick()
                                            End Sub)
        Dialoghi.Quando(Of frmModificaDesVar)(Sub(f)
                                                   ' The grid is found by name among the editor's child
                                                   ' controls, and its DataSource is taken as the
                                                   ' DataTable behind it.
                                                   Dim t As DataTable = CType(f.Controls.Find("DBGValori", True)(0), DataGridView).DataSource
                                                   ' Renames the last row of the table; Conferma then
                                                   ' writes the change, and the list in the edit form
                                                   ' must show it.
                                                   t.Rows(t.Rows.Count - 1)("riga1") = "Tranci"
                                                   CType(f.Controls.Find("btnConferma", True)(0), Button).PerformClick()
                                               End Sub)
        Lotti(OUT).btnModifica.PerformClick()
        ' Switched back by hand, since Azzera does not reset this menu.
        principale.mnuEditaCampi.Checked = False

        Assert.That(tipologie, Has.Member("Tranci"))
    End Sub

    <Test>
    Public Sub AiutoPerLaScadenza()
        Dim aiuto As Date
        Dim giorni As String = ""
        Dim OUT As String = NuovoLottoOUT(NuovoLottoIN("Orata", 10), 5)
        Dialoghi.Quando(Of frmADDLottoOUT)(Sub(f)
                                                ' Production day plus 10 in the days box gives the
                                                ' helper date 10 days later; setting the helper date
                                                ' 15 days after production turns the days box into
                                                ' 15.
                                                f.DTProduzione.Value = #3/1/2026#
                                                f.BTgg.Text = "10"
                                                f.btnAiutoDT.PerformClick()
                                                ' Only the date part is kept, so the time of day of
                                                ' the picker does not affect the comparison.
                                                aiuto = f.DTappoggio.Value.Date
                                                f.DTappoggio.Value = #3/16/2026#
                                                f.btnDTappoggio.PerformClick()
                                                giorni = f.BTgg.Text
                                                ' Cancels, so the lot's stored dates and days stay
                                                ' as they were.
                                                f.btnAnnulla.PerformClick()
                                            End Sub)
        Lotti(OUT).btnModifica.PerformClick()

        Assert.That(aiuto, Iz.EqualTo(#3/11/2026#))
        Assert.That(giorni, Iz.EqualTo("15"))
    End Sub

    <Test>
    Public Sub SceltaDellArticoloColSuoPrezzoBase()
        Dim campi As String() = Nothing
        Dim OUT As String = NuovoLottoOUT(NuovoLottoIN("Orata", 10), 5)
        ' The first handler for the edit form only opens the article search; the second, queued
        ' below, reads the fields once the article has been chosen.
        Dialoghi.Quando(Of frmADDLottoOUT)(Sub(f) f.btnCerca.PerformClick())
        Dialoghi.Quando(Of frmArticoli)(Sub(f)
                                             For Each riga As DataGridViewRow In f.DBGArticoli.Rows
                                                 ' Moves the current cell onto the row of the test's
                                                 ' article; Conferma then returns that article to the
                                                 ' edit form.
                                                 If CStr(riga.Cells("Codice").Value) = Articolo Then f.DBGArticoli.CurrentCell = riga.Cells("Codice")
                                             Next
                                             f.btnConferma.PerformClick()
                                         End Sub)
        Dialoghi.Quando(Of frmADDLottoOUT)(Sub(f)
                                                campi = {f.BTCodiceArticolo.Text, f.BBArticolo.Text, f.BTNomeItaliano.Text, f.BTNomeLatino.Text, f.BTPrezzo.Text, f.BTPrezzoEtichetta.Text}
                                                f.btnAnnulla.PerformClick()
                                            End Sub)
        Lotti(OUT).btnModifica.PerformClick()

        ' The article fills code, description and names, and its base price of 12.5 fills both
        ' price boxes, shown with a comma and four decimals.
        Assert.That(campi, Iz.EqualTo({Articolo, "Filetto di orata", "Orata", "Sparus aurata", "12,5000", "12,5000"}))
    End Sub

    <Test>
    Public Sub IlFiltroSullArticolo()
        Dim OUT As String = NuovoLottoOUT(NuovoLottoIN("Orata", 10), 5)
        Dim lista As frmLottiOUT = Lotti("")
        ' The text differs in case from the description, so a match shows the filter ignores case.
        lista.TSDescrizioneArticolo.Text = "filetto DI"
        ' Enter is sent through the protected OnKeyPress of the tool strip host, which raises the
        ' KeyPress event the list filters on.
        GetType(ToolStripControlHost).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lista.TSDescrizioneArticolo, {New KeyPressEventArgs(vbCr)})

        Assert.That(Codici(lista), Has.Member(OUT))
        lista.TSDescrizioneArticolo.Text = "nessun articolo"
        GetType(ToolStripControlHost).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lista.TSDescrizioneArticolo, {New KeyPressEventArgs(vbCr)})
        ' A text that matches no article leaves the grid with no rows.
        Assert.That(Codici(lista), Iz.Empty)
    End Sub

    <Test>
    Public Sub LaListaNascondeILottiSenzaResiduo()
        ' Never weighed, so its residual is 0, while the weighed lot has 8 left.
        Dim vuoto As String = NuovoLottoOUT(NuovoLottoIN("Orata", 10), 5)
        Dim pesato As String = LottoPesato(8)
        principale.QuantitaResidueNulleToolStripMenuItem.Checked = True

        Assert.That(Codici(Lotti("")), Has.Member(pesato).And.No.Member(vuoto))
    End Sub

    <Test>
    Public Sub LaListaNascondeILottiChiusi()
        ' Both lots are weighed so the residual filter plays no part; only the closed flag set
        ' below tells them apart.
        Dim chiuso As String = LottoPesato(8)
        Dim aperto As String = LottoPesato(8)
        Modifica(chiuso, Sub(f) f.chkChiuso.Checked = True)
        principale.StatoChiusoToolStripMenuItem.Checked = True

        Assert.That(Codici(Lotti("")), Has.No.Member(chiuso).And.Member(aperto))
    End Sub

    <Test>
    Public Sub IlResiduoScarsoSiColora()
        Dim A As String = LottoPesato(40)
        Dim pieno As String = LottoPesato(40)
        ' A keeps 40 - 37 = 3, which the list marks with the alarm colour; the full lot, untouched
        ' at 40, is not marked.
        NuovaLavorazione(A, 37, False)
        Dim lista As frmLottiOUT = Lotti(A)

        Assert.That(lista.DBGLottiOUT.CurrentRow.DefaultCellStyle.BackColor, Iz.EqualTo(GestioneProduzione.My.Settings.ColoreAllarme))
        Scegli(lista.DBGLottiOUT, pieno)
        Assert.That(lista.DBGLottiOUT.CurrentRow.DefaultCellStyle.BackColor, Iz.Not.EqualTo(GestioneProduzione.My.Settings.ColoreAllarme))
    End Sub

    <Test>
    Public Sub SchedaProdottoDelLotto()
        Dim IN1 As String = NuovoLottoIN("Orata", 100)
        Dim OUT As String = NuovoLottoOUT(IN1, 40)
        Dim intestazione As String = ""
        Dim righe As New List(Of String)
        ' Reads the heading and the first column of every row from the print form, then closes it
        ' so the call that opened it returns.
        Dialoghi.Quando(Of frmStampa)(Sub(f)
                                           intestazione = f.Intestazione
                                           For Each riga As DataRow In f.Tabella.Rows
                                               righe.Add(CStr(riga(0)))
                                           Next
                                           f.Close()
                                       End Sub)
        Lotti(OUT).ToolStripButton1.PerformClick()

        Assert.That(intestazione, Does.StartWith("Scheda prodotto - lotto " & OUT))
        ' The product sheet lists the single incoming lot the production lot was made from.
        Assert.That(righe, Iz.EqualTo({IN1}))
    End Sub

    ' ---------------------------------------------------------------- rules

    <Test>
    Public Sub UnaLavorazioneRipesataPartDaZero()
        Dim A As String = LottoPesato(40)
        ' Answers Yes to the reweighing question.
        Dim B As String = NuovaLavorazione(A, 15, True)

        ' The parent still loses the 15 taken, 40 - 15 = 25, even though the new lot is to be
        ' weighed again.
        Assert.That(CDec(Valore("SELECT QuantitaResidua FROM LottoOUT WHERE CodiceLotto = @p0", A)), Iz.EqualTo(25D))
        Assert.That(CDec(Valore("SELECT Quantita FROM LottoOUT WHERE CodiceLotto = @p0", B)), Iz.EqualTo(0D))
        ' The reweighed lot starts empty: no quantity and no movement until the scales give it
        ' one.
        Assert.That(Valore("SELECT COUNT(*) FROM Movimento WHERE CodiceLottoOUT = @p0", B), Iz.EqualTo(0))
    End Sub

    <Test>
    Public Sub UnLottoEsportatoSiModificaSoloInNoteEScadenzaDecongelato()
        Dim OUT As String = NuovoLottoOUT(NuovoLottoIN("Orata", 100), 40)
        ' Marking the lot's movements as exported locks it.
        Esegui("UPDATE Movimento SET Esportata = 1 WHERE CodiceLottoOUT = @p0", OUT)
        Modifica(OUT, Sub(f)
                          f.BTNote.Text = "esportato"
                          f.BTPrezzo.Text = "9"
                      End Sub)

        Assert.That(Dialoghi.Messaggi, Has.Some.StartsWith("Il lotto non può subire modifiche"))
        Assert.That(Valore("SELECT Note FROM LottoOUT WHERE CodiceLotto = @p0", OUT), Iz.EqualTo("esportato"))
        ' The price stays at the 5 set when the lot was made, while the note is still saved.
        Assert.That(CDec(Valore("SELECT Prezzo FROM LottoOUT WHERE CodiceLotto = @p0", OUT)), Iz.EqualTo(5D))
    End Sub

    <Test>
    Public Sub UnLottoEsportatoNonSiCancella()
        Dim OUT As String = NuovoLottoOUT(NuovoLottoIN("Orata", 100), 40)
        ' No answer is queued: the lot stays whether or not a confirmation is asked.
        Esegui("UPDATE Movimento SET Esportata = 1 WHERE CodiceLottoOUT = @p0", OUT)
        Lotti(OUT).btnCancella.PerformClick()

        Assert.That(Dialoghi.Messaggi, Has.Some.StartsWith("Il lotto non può subire modifiche"))
        Assert.That(Valore("SELECT COUNT(*) FROM LottoOUT WHERE CodiceLotto = @p0", OUT), Iz.EqualTo(1))
    End Sub

    <Test>
    Public Sub UnLottoConLavorazioniNonSiCancella()
        Dim A As String = LottoPesato(40)
        ' B made from A is the processing step that keeps A from being deleted.
        NuovaLavorazione(A, 10, False)
        Lotti(A).btnCancella.PerformClick()

        Assert.That(Dialoghi.Messaggi, Has.Some.EqualTo("Il lotto presenta sottolavorazioni e non può essere cancellato!"))
        Assert.That(Valore("SELECT COUNT(*) FROM LottoOUT WHERE CodiceLotto = @p0", A), Iz.EqualTo(1))
    End Sub

    <Test>
    Public Sub UnLottoInBollaNonSiCancella()
        Dim B As String = NuovaLavorazione(LottoPesato(40), 10, False)
        ' A delivery-note movement for B with no note header; the next free code comes from the
        ' program's own counter.
        Esegui("INSERT INTO MovimentoBolla ( Codice, CodiceTestataBolla, CodiceLottoOUT, Quantita, PrezzoUnitario, Colli, Confezioni ) VALUES ( @p0, NULL, @p1, 2, 5, 1, 1 )", Generale.assegnaProgressivo("MovimentoBolla"), B)
        ' Even after Yes is answered, the movement in the note keeps the lot.
        Dialoghi.Rispondi(DialogResult.Yes)
        Lotti(B).btnCancella.PerformClick()

        Assert.That(Dialoghi.Messaggi, Has.Some.EqualTo("Inpossibile eliminare il Lotto: esistono movimenti in bolla associati!"))
        Assert.That(Valore("SELECT COUNT(*) FROM LottoOUT WHERE CodiceLotto = @p0", B), Iz.EqualTo(1))
    End Sub

    <Test>
    Public Sub GliIngredientiSeguonoLOrdineDeiLottiIN()
        Dim IN1 As String = NuovoLottoIN("Orata", 100)
        Dim OUT As String = NuovoLottoOUT(IN1, 40)
        Dim IN2 As String = NuovoLottoIN("Spigola", 50)
        AggiungiLottoIN(OUT, IN2, 5)
        ' Moves IN2 up one place in the association form; both forms are then cancelled, yet the
        ' assertion shows the order is already stored.
        Associa(OUT, Sub(f)
                         Scegli(f.DBGLottiIN, IN2)
                         f.btnSu.PerformClick()
                     End Sub)
        ' The forms are queued in the order they will appear: the association form's action first,
        ' then its closing, then the edit form's.
        Dialoghi.Quando(Of frmAssociaLotti)(Sub(f) f.btnAnnulla.PerformClick())
        Dialoghi.Quando(Of frmADDLottoOUT)(Sub(f) f.btnAnnulla.PerformClick())
        Lotti(OUT).btnModifica.PerformClick()

        Assert.That(Ingredienti(OUT), Iz.EqualTo({"Spigola " & IN2, "Orata " & IN1}))
    End Sub

    <Test>
    Public Sub TogliereUnLottoINNeRendeLaQuantita()
        Dim IN1 As String = NuovoLottoIN("Orata", 100)
        Dim OUT As String = NuovoLottoOUT(IN1, 40)
        Dim IN2 As String = NuovoLottoIN("Spigola", 50)
        AggiungiLottoIN(OUT, IN2, 5)
        Associa(OUT, Sub(f)
                         Scegli(f.DBGLottiIN, IN1)
                         ' Removing IN1 asks for confirmation; the Yes queued below answers it.
                         f.btnRimuovi.PerformClick()
                     End Sub)
        Dialoghi.Rispondi(DialogResult.Yes)
        Dialoghi.Quando(Of frmAssociaLotti)(Sub(f) f.btnAnnulla.PerformClick())
        Dialoghi.Quando(Of frmADDLottoOUT)(Sub(f) f.btnAnnulla.PerformClick())
        Lotti(OUT).btnModifica.PerformClick()

        ' The 40 drawn for the lot returns to IN1, bringing it back to 100.
        Assert.That(CDec(Valore("SELECT QuantitaResidua FROM LottoIN WHERE CodiceLotto = @p0", IN1)), Iz.EqualTo(100D))
        ' The remaining lot moves up to fill the gap: IN2 goes from Sequenza 1 to 0.
        Assert.That(Valore("SELECT Sequenza FROM AssociazioneLotti WHERE CodiceLottoIN = @p0 AND CodiceLottoOUT = @p1", IN2, OUT), Iz.EqualTo(0))
        Assert.That(Ingredienti(OUT), Iz.EqualTo({"Spigola " & IN2}))
    End Sub

    <Test>
    Public Sub GliIngredientiSeguonoLaCatenaDelleLavorazioni()
        Dim IN1 As String = NuovoLottoIN("Orata", 100)
        Dim A As String = NuovoLottoOUT(IN1, 40)
        Dim IN2 As String = NuovoLottoIN("Spigola", 50)
        AggiungiLottoIN(A, IN2, 5)
        ' A draws 40 from IN1 and 5 from IN2, then is weighed at 40 so it has stock to pass on.
        Pesa(A, 40)
        ' B takes 20 from A and C takes 5 from B; C's ingredients are read two steps down the
        ' chain.
        Dim C As String = NuovaLavorazione(NuovaLavorazione(A, 20, False), 5, False)

        Assert.That(Ingredienti(C), Iz.EqualTo({"Orata " & IN1, "Spigola " & IN2}))
    End Sub

    <Test>
    Public Sub UnaTipologiaSenzaEtichettaNonFermaIlLotto()
        ' Changes the shared production type, so the Finally below puts its label flag back for
        ' the other tests.
        Esegui("UPDATE TipologiaProduzione SET etichetta = NULL WHERE ID = @p0", Tipologia)
        Try
            Dim OUT As String = NuovoLottoOUT(NuovoLottoIN("Orata", 100), 40)
            Modifica(OUT, Sub(f) f.BTNote.Text = "senza etichetta")

            Assert.That(Dialoghi.Messaggi, Iz.Empty)
            Assert.That(Valore("SELECT Note FROM LottoOUT WHERE CodiceLotto = @p0", OUT), Iz.EqualTo("senza etichetta"))
            ' With no label on the type, the lot is saved with Etichetta 0 and no message is
            ' shown.
            Assert.That(Valore("SELECT Etichetta FROM Lotto WHERE CodiceLotto = @p0", OUT), Iz.EqualTo(0))
        Finally
            Esegui("UPDATE TipologiaProduzione SET etichetta = 1 WHERE ID = @p0", Tipologia)
        End Try
    End Sub

    <Test>
    Public Sub UnaCancellazioneFallitaTornaIndietro()
        Dim OUT As String = NuovoLottoOUT(NuovoLottoIN("Orata", 100), 40)
        ' The program's shared command is saved here and put back in the Finally, because every
        ' later deletion uses it.
        Dim testo As String = Generale.cmdCancellaIngredienti.CommandText
        ' Replaces the ingredient deletion with a statement this test expects to fail, so the
        ' deletion breaks halfway.
        Generale.cmdCancellaIngredienti.CommandText = "DELETE FROM Manca WHERE CodiceLotto = @CodiceLotto"
        Try
            Dialoghi.Rispondi(DialogResult.Yes)
            Lotti(OUT).btnCancella.PerformClick()
        Finally
            Generale.cmdCancellaIngredienti.CommandText = testo
        End Try

        Assert.That(Valore("SELECT COUNT(*) FROM LottoOUT WHERE CodiceLotto = @p0", OUT), Iz.EqualTo(1))
        ' After the failure the shared connection is closed again, so later helpers can open it
        ' without error.
        Assert.That(Connessione.Cnn(0).State, Iz.EqualTo(ConnectionState.Closed))
    End Sub

    ' ---------------------------------------------------------------- how the tests drive the forms

    ''' <summary>
    ''' The list of production lots, opened from the toolbar, with the row of Codice chosen.
    ''' </summary>
    Private Function Lotti(ByVal Codice As String) As frmLottiOUT
        ' Opens the list from the main toolbar; the list is the project's default form instance,
        ' so the same form is returned on every call.
        principale.ToolStripButton11.PerformClick()
        Dim lista As frmLottiOUT = GestioneProduzione.My.MyProject.Forms.frmLottiOUT
        ' Reloads the grid, so lots written straight to the database since the form was last shown
        ' appear.
        lista.aggiornaDBG()
        Scegli(lista.DBGLottiOUT, Codice)
        Return lista
    End Function

    ''' <summary>
    ''' Makes the row with the given code current; with no matching row the current cell stays where
    ''' it was.
    ''' </summary>
    Private Sub Scegli(ByVal griglia As DataGridView, ByVal Codice As String)
        For Each riga As DataGridViewRow In griglia.Rows
            If CStr(riga.Cells("CodiceLotto").Value) = Codice Then griglia.CurrentCell = riga.Cells("CodiceLotto")
        Next
    End Sub

    ''' <summary>
    ''' The codes in grid order, as the current filters leave them.
    ''' </summary>
    Private Function Codici(ByVal lista As frmLottiOUT) As List(Of String)
        Dim elenco As New List(Of String)
        For Each riga As DataGridViewRow In lista.DBGLottiOUT.Rows
            elenco.Add(CStr(riga.Cells("CodiceLotto").Value))
        Next
        Return elenco
    End Function

    ''' <summary>
    ''' "Nuovo" on the list: the incoming lot, the quantity, then the new lot with the test's
    ''' production type, article and price.
    ''' </summary>
    Private Function NuovoLottoOUT(ByVal LottoIN As String, ByVal Quantita As Decimal) As String
        ' Filled from inside the edit form's handler, because the form closes before the click on
        ' Nuovo returns.
        Dim codice As String = ""
        ' The handlers are registered before the click because each form is modal and opens inside
        ' that click.
        Dialoghi.Quando(Of frmScegliLottoIN)(Sub(f)
                                                 Scegli(f.DBGLottiIN, LottoIN)
                                                 f.btnConferma.PerformClick()
                                             End Sub)
        Dialoghi.Quando(Of frmQuantita)(Sub(f)
                                            f.BTQuantita.Text = Quantita.ToString
                                            f.btnConferma.PerformClick()
                                        End Sub)
        Dialoghi.Quando(Of frmADDLottoOUT)(Sub(f)
                                                ' The code is read as the form proposes it, before
                                                ' Conferma saves the lot under it.
                                                codice = f.BTCodiceLotto.Text
                                                f.BBTipologiaProduzione.SelectedValue = Tipologia
                                                ' Sets the article through the library's own
                                                ' BomboBox setter, by its code.
                                                f.BBArticolo.PRIRIMEX_SetValoreBomboBox(Articolo)
                                                f.BTPrezzo.Text = "5"
                                                Try
                                                    f.btnConferma.PerformClick()
                                                Finally
                                                    ' If Conferma leaves the form open, it is closed
                                                    ' here so that the modal call returns and the test
                                                    ' does not hang.
                                                    If f.Visible Then f.Close()
                                                End Try
                                            End Sub)
        Lotti("").btnNuovo.PerformClick()
        Return codice
    End Function

    Private Function NuovaLavorazione(ByVal Da As String, ByVal Quantita As Decimal, ByVal Ripesa As Boolean) As String
        Dim codice As String = ""
        Dialoghi.Quando(Of frmQuantita)(Sub(f)
                                            f.BTQuantita.Text = Quantita.ToString
                                            f.btnConferma.PerformClick()
                                        End Sub)
        Dialoghi.Quando(Of frmADDLottoOUT)(Sub(f)
                                               codice = f.BTCodiceLotto.Text
                                               f.btnConferma.PerformClick()
                                           End Sub)
        ' Queues the answer to the question whether the new lot is to be weighed again; Yes makes
        ' it start from zero.
        Dialoghi.Rispondi(If(Ripesa, DialogResult.Yes, DialogResult.No))
        ' The new processing step is made from the lot chosen in the list.
        Lotti(Da).btnNuovaLavorazione.PerformClick()
        Return codice
    End Function

    ''' <summary>
    ''' "Modifica" on the lot: the change, then Conferma.
    ''' </summary>
    Private Sub Modifica(ByVal Codice As String, ByVal cambia As Action(Of frmADDLottoOUT))
        ' The changes run first, then Conferma; the Finally closes the form if it stayed open.
        Dialoghi.Quando(Of frmADDLottoOUT)(Sub(f)
                                               cambia(f)
                                               Try
                                                   f.btnConferma.PerformClick()
                                               Finally
                                                   If f.Visible Then f.Close()
                                               End Try
                                           End Sub)
        Lotti(Codice).btnModifica.PerformClick()
    End Sub

    ''' <summary>
    ''' Queues the lot's edit form opening frmAssociaLotti, then what to do there.
    ''' </summary>
    Private Sub Associa(ByVal Codice As String, ByVal azione As Action(Of frmAssociaLotti))
        ' Only queues the handlers; the caller must then open the lot's edit form, which is when
        ' they run.
        Dialoghi.Quando(Of frmADDLottoOUT)(Sub(f) f.btnAssocia.PerformClick())
        Dialoghi.Quando(Of frmAssociaLotti)(azione)
    End Sub

    Private Sub AggiungiLottoIN(ByVal OUT As String, ByVal LottoIN As String, ByVal Quantita As Decimal)
        ' Aggiungi in the association form opens the incoming lot chooser and then the quantity
        ' form, queued below.
        Associa(OUT, Sub(f) f.btnAggiungi.PerformClick())
        Dialoghi.Quando(Of frmScegliLottoIN)(Sub(f)
                                                 Scegli(f.DBGLottiIN, LottoIN)
                                                 f.btnConferma.PerformClick()
                                             End Sub)
        Dialoghi.Quando(Of frmQuantita)(Sub(f)
                                            f.BTQuantita.Text = Quantita.ToString
                                            f.btnConferma.PerformClick()
                                        End Sub)
        ' Both forms are cancelled; the association has already been stored by then.
        Dialoghi.Quando(Of frmAssociaLotti)(Sub(f) f.btnAnnulla.PerformClick())
        Dialoghi.Quando(Of frmADDLottoOUT)(Sub(f) f.btnAnnulla.PerformClick())
        Lotti(OUT).btnModifica.PerformClick()
    End Sub

    ' ---------------------------------------------------------------- data

    ''' <summary>
    ''' An incoming lot written with the program's own commands, as frmAddLottoIN writes it: the lot
    ''' and its loading movement.
    ''' </summary>
    Private Function NuovoLottoIN(ByVal Nome As String, ByVal Quantita As Decimal) As String
        ' The code is IN followed by the program's next value of its lot counter.
        Dim codice As String = "IN" & Generale.assegnaProgressivo("CodiceLotto")
        ' The program's commands run on the shared connection, so it is opened around each one and
        ' closed straight after.
        Connessione.Cnn(0).Open()
        For Each p As SqlParameter In Generale.cmdAggiungiLottoIN.Parameters
            ' Gives every parameter a value by its type, today for dates, empty text for VarChar
            ' and zero otherwise, before the ones that matter are set.
            p.Value = If(p.SqlDbType = SqlDbType.DateTime, CObj(Today), If(p.SqlDbType = SqlDbType.VarChar, CObj(""), CObj(0)))
        Next
        Generale.cmdAggiungiLottoIN.Parameters("@CodiceLotto").Value = codice
        Generale.cmdAggiungiLottoIN.Parameters("@Articolo").Value = Nome
        ' The Italian name includes the lot code, so each ingredient line can be traced to its
        ' incoming lot.
        Generale.cmdAggiungiLottoIN.Parameters("@NomeItaliano").Value = Nome & " " & codice
        Generale.cmdAggiungiLottoIN.Parameters("@NomeLatino").Value = Nome
        Generale.cmdAggiungiLottoIN.Parameters("@Quantita").Value = Quantita
        Generale.cmdAggiungiLottoIN.ExecuteNonQuery()
        ' Closed before Movimento, which opens the same connection itself.
        Connessione.Cnn(0).Close()
        ' Loading movement: an incoming lot with no production lot, so Movimento stores it with
        ' Stato I.
        Movimento(codice, "", Quantita)
        ' The residual is set after the loading movement exists.
        Generale.settaQuantitaResiduaLottoIN(codice)
        Return codice
    End Function

    ''' <summary>
    ''' A production lot from a new incoming lot, with Quantita weighed in.
    ''' </summary>
    Private Function LottoPesato(ByVal Quantita As Decimal) As String
        Dim codice As String = NuovoLottoOUT(NuovoLottoIN("Orata", 100), Quantita)
        ' Weighing gives the lot a quantity, so it has stock for processing steps and the list
        ' filters.
        Pesa(codice, Quantita)
        Return codice
    End Function

    ''' <summary>
    ''' What loading the scales' data writes for a lot: a movement of the lot alone.
    ''' </summary>
    Private Sub Pesa(ByVal Codice As String, ByVal Quantita As Decimal)
        ' A movement with no incoming lot is stored with Stato M, as a weighing.
        Movimento("", Codice, Quantita)
        ' The production lot's quantities are recomputed after the movement is written.
        Generale.aggiornaQuantitaLottoOUT(Codice)
    End Sub

    Private Sub Movimento(ByVal LottoIN As String, ByVal LottoOUT As String, ByVal Quantita As Decimal)
        Dim codice As Long = Generale.assegnaProgressivo("Movimento")
        Connessione.Cnn(0).Open()
        With Generale.cmdAggiungiMovimento
            .Parameters("@Codice").Value = codice
            .Parameters("@CodiceLottoIN").Value = LottoIN
            .Parameters("@CodiceLottoOUT").Value = LottoOUT
            .Parameters("@Quantita").Value = Quantita
            .Parameters("@Data").Value = Now
            .Parameters("@Stato").Value = If(LottoIN = "", "M", "I")
            .Parameters("@CodBolla").Value = Convert.DBNull
            .Parameters("@Reso").Value = 0
            .ExecuteNonQuery()
        End With
        Connessione.Cnn(0).Close()
    End Sub

    Private Function Ingredienti(ByVal Codice As String) As List(Of String)
        Dim elenco As New List(Of String)
        ' A separate connection built from the same connection string leaves the shared
        ' connection's state untouched, which UnaCancellazioneFallitaTornaIndietro checks.
        Using cnn As New SqlConnection(Connessione.Cnn(0).ConnectionString)
            ' Ordered by Sequenza, so the list follows the order of the lot's incoming lots.
            Dim cmd As New SqlCommand("SELECT Italiano FROM Ingredienti WHERE CodiceLotto = @p0 ORDER BY Sequenza", cnn)
            cmd.Parameters.AddWithValue("@p0", Codice)
            cnn.Open()
            Using rs As SqlDataReader = cmd.ExecuteReader
                While rs.Read
                    elenco.Add(CStr(rs(0)))
                End While
            End Using
        End Using
        Return elenco
    End Function

End Class
