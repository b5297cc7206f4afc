Imports System.Linq
Imports GestioneProduzione.My

''' <summary>
''' Delivery notes from the main window's "Gestione Bolle": customer B7C1 (sites 01 and 02, 10% off)
''' with its own price for B7-ART1 (10 less 10% and 5%), B7-ART2 at its base price of 10.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class TestBolle

    ''' <summary>
    ''' Runs once for the fixture and inserts the master data that every test shares: two articles
    ''' with base prices 20 and 10, customer B7C1 with ScontoTip1 of 10, CliFor rows for B7C1 and
    ''' for B7F1 (the confirmation tests later move a note onto B7F1), two sites of B7C1, and a
    ''' customer price for B7-ART1 only.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub Anagrafiche()
        Dati.Esegui("INSERT INTO Articoli (ID, Descrizione, Natura, BasePrice) VALUES ('B7-ART1', 'Articolo B7 uno', 22413313, 20), ('B7-ART2', 'Articolo B7 due', 22413313, 10)")
        Dati.Esegui("INSERT INTO Clienti (ID, Descrizione, Citta, ScontoTip1, ScontoTip2) VALUES ('B7C1', 'Cliente B7', 'Trieste', 10, 0)")
        Dati.Esegui("INSERT INTO DBExport.dbo.CliFor (TipoUtente, ID, Descrizione) VALUES (3211264, 'B7C1', 'Cliente B7'), (3211265, 'B7F1', 'Fornitore B7')")
        Dati.Esegui("INSERT INTO SediClienti (ID, Sede, Descrizione, Indirizzo, Cap, Citta, Provincia) VALUES ('B7C1', '01', 'Negozio', 'Riva 1', '34100', 'Trieste', 'TS'), ('B7C1', '02', 'Magazzino', 'Molo 2', '34100', 'Muggia', 'TS')")
        ' Worked price for B7-ART1: 10 less 10% is 9, less 5% is 8.55, the value the price test
        ' expects. B7-ART2 has no row here, so it falls back to its base price of 10 less the
        ' customer's ScontoTip1 of 10%, which gives 9.
        Dati.Esegui("INSERT INTO ArtCli (IDArticolo, IDCliente, PrzTipico, Sconto1, Sconto2) VALUES ('B7-ART1', 'B7C1', 10, 10, 5)")
    End Sub

    ''' <summary>
    ''' Each test starts from the main window with Dialoghi reset. Several tests compare
    ''' Dialoghi.Messaggi as a whole list, so messages left over from an earlier test would break
    ''' them.
    ''' </summary>
    <SetUp>
    Public Sub Prepara()
        Avvio.FinestraPrincipale()
        Dialoghi.Azzera()
    End Sub

    ''' <summary>
    ''' A production lot of the article, loaded with quantita through a Stato 'M' movement.
    ''' </summary>
    Private Function nuovoLotto(ByVal articolo As String, ByVal quantita As Integer, ByVal pezzi As Integer, ByVal colli As Integer) As String
        ' The prefix and the progressive keep the lots of this fixture distinct from each other
        ' and from lots made elsewhere.
        Dim codice As String = "B7-" & Generale.assegnaProgressivo("CodiceLotto")
        ' Quantita and QuantitaResidua both start at quantita. Pezzi and Colli are the counters
        ' that delivery lines reduce: a line with 2 colli and 20 confezioni on a lot of 50 pieces
        ' and 10 packages leaves 30 and 8.
        Dati.Esegui("INSERT INTO LottoOUT (CodiceLotto, CodiceArticolo, Articolo, DataProduzione, Quantita, QuantitaResidua, Pezzi, Colli) VALUES ('" & codice & "', '" & articolo & "', (SELECT Descrizione FROM Articoli WHERE ID = '" & articolo & "'), GETDATE(), " & quantita & ", " & quantita & ", " & pezzi & ", " & colli & ")")
        ' A Stato 'M' movement with an empty CodiceLottoIN and a positive quantity loads the lot.
        ' The delivery lines then add negative Stato 'B' movements against it.
        Dati.Esegui("INSERT INTO Movimento (Codice, CodiceLottoIN, CodiceLottoOUT, Quantita, Data, Stato) VALUES (" & Generale.assegnaProgressivo("Movimento") & ", '', '" & codice & "', " & quantita & ", GETDATE(), 'M')")
        Return codice
    End Function

    ''' <summary>
    ''' Fills one line of the open editor and saves it. The lot is set only when one is given, so a
    ''' test can pass Nothing to check the missing-lot refusal. The arguments come in the same order
    ''' as the rows of nuovaBolla: lot, quantity, colli, confezioni.
    ''' </summary>
    Private Sub riga(ByVal f As frmAddBolla, ByVal lotto As String, ByVal quantita As String, ByVal colli As String, ByVal confezioni As String)
        If lotto IsNot Nothing Then f.CBLotto.SelectedValue = lotto
        f.BTQuantita.Text = quantita
        f.BTColli.Text = colli
        f.BTConfezioni.Text = confezioni
        f.btnSalvaRiga.PerformClick()
    End Sub

    ''' <summary>
    ''' A note of B7C1, site 01, dated data, with a line for every (lot, quantity, packages, pieces).
    ''' </summary>
    Private Function nuovaBolla(ByVal data As Date, ByVal ParamArray righe()() As String) As Integer
        ' Filled inside the handler, which runs only once the editor opens at the avvia call
        ' below. Until then it stays 0. The label text is converted to Integer implicitly.
        Dim codice As Integer
        Dialoghi.Quando(Of frmAddBolla)(Sub(f)
                                                                 codice = f.lblCodice.Text
                                                                 f.DTData.Value = data
                                                                 ' The customer and site are typed straight into the
                                                                 ' text boxes, skipping the customer search that the
                                                                 ' first test goes through.
                                                                 f.BTCliente.Text = "B7C1"
                                                                 f.BTSede.Text = "01"
                                                                 ' Each row is one line; with no rows the note is
                                                                 ' saved with a header only, as the
                                                                 ' confirmation-refusal tests need.
                                                                 For Each r In righe
                                                                     riga(f, r(0), r(1), r(2), r(3))
                                                                 Next
                                                                 f.btnSalva.PerformClick()
                                                             End Sub)
        ' Clearing the My.Forms default instance makes the next access build a fresh editor, so
        ' nothing typed into an earlier note carries over.
        MyProject.Forms.frmAddBolla = Nothing
        MyProject.Forms.frmAddBolla.avvia("", True)
        ' Returns the code the editor showed, which is the key of TestataBolla and of the note's
        ' lines and movements.
        Return codice
    End Function

    ''' <summary>
    ''' Moves the grid's current cell to the row whose colonna value matches. Both sides are
    ''' compared as strings, so an Integer code matches a cell of any type. If several rows match,
    ''' the last one wins; if none match, the current cell stays where it was. The cell is taken
    ''' from the visibile column because a DataGridView refuses a hidden cell as current.
    ''' </summary>
    Private Sub scegli(ByVal griglia As DataGridView, ByVal colonna As String, ByVal valore As Object, ByVal visibile As String)
        For Each r As DataGridViewRow In griglia.Rows
            If r.Cells(colonna).Value.ToString = valore.ToString Then griglia.CurrentCell = r.Cells(visibile)
        Next
    End Sub

    ''' <summary>
    ''' The list of notes opened from the toolbar, with note codice selected.
    ''' </summary>
    Private Function apriBolle(Optional ByVal codice As Integer = 0) As frmBolle
        ' Opens the note list through the toolbar button, as a user would, then takes the form's
        ' default instance.
        Avvio.FinestraPrincipale().ToolStripButton12.PerformClick()
        Dim bolle As frmBolle = MyProject.Forms.frmBolle
        ' Reloads the grid so that notes saved since the list last loaded are present before
        ' selecting.
        bolle.aggiornaDBG()
        ' With the default codice of 0, the selection moves only if some row has code 0.
        scegli(bolle.DBGBolle, "Codice", codice, "Data")
        Return bolle
    End Function

    ''' <summary>
    ''' Reads one column of a LottoOUT row; the tests use it for QuantitaResidua, Pezzi and Colli.
    ''' </summary>
    Private Function lotto(ByVal codice As String, ByVal colonna As String) As Object
        Return Dati.Valore("SELECT " & colonna & " FROM LottoOUT WHERE CodiceLotto = '" & codice & "'")
    End Function

    <Test>
    Public Sub UnaNuovaBollaConDueRigheScaricaILotti()
        Dim lotto1 As String = nuovoLotto("B7-ART1", 100, 50, 10)
        Dim lotto2 As String = nuovoLotto("B7-ART2", 40, 20, 4)
        Dim codice As Integer
        Dim bolle As frmBolle = apriBolle()
        ' The handlers must be registered before btnNuovo is clicked, because both dialogs open
        ' during that click. The customer search opens frmClienti, which the next handler answers;
        ' site 02 is then chosen from the combo.
        Dialoghi.Quando(Of frmAddBolla)(Sub(f)
                                                                 codice = f.lblCodice.Text
                                                                 f.btnCercaCliente.PerformClick()
                                                                 f.CBSedi.SelectedValue = "02"
                                                                 f.BBTipoBolla.Text = "DDT"
                                                                 riga(f, lotto1, "10", "2", "20")
                                                                 riga(f, lotto2, "5", "1", "4")
                                                                 f.btnSalva.PerformClick()
                                                             End Sub)
        Dialoghi.Quando(Of frmClienti)(Sub(f)
                                           scegli(f.DBGClienti, "Codice", "B7C1", "Codice")
                                           f.btnConferma.PerformClick()
                                       End Sub)
        bolle.btnNuovo.PerformClick()

        ' Header checks: B7C1, the site picked in the combo (02, not 01) and the note type typed
        ' in.
        Assert.That(Dati.Valore("SELECT Cliente + '/' + Sede + '/' + TipoBolla FROM TestataBolla WHERE Codice = " & codice), Iz.EqualTo("B7C1/02/DDT"))
        Assert.That(Dati.Valore("SELECT COUNT(*) FROM MovimentoBolla WHERE CodiceTestataBolla = " & codice), Iz.EqualTo(2))
        ' Each line writes a Stato 'B' movement with the quantity negated: -10 and -5 sum to -15.
        Assert.That(Dati.Valore("SELECT SUM(Quantita) FROM Movimento WHERE Stato = 'B' AND CodBolla = " & codice), Iz.EqualTo(-15))
        ' Lot 1 traced: 100-10 = 90 residual, 50-20 = 30 pieces, 10-2 = 8 packages. Lot 2: 40-5 =
        ' 35, 20-4 = 16, 4-1 = 3.
        Assert.That({lotto(lotto1, "QuantitaResidua"), lotto(lotto1, "Pezzi"), lotto(lotto1, "Colli")}, Iz.EqualTo({90, 30, 8}))
        Assert.That({lotto(lotto2, "QuantitaResidua"), lotto(lotto2, "Pezzi"), lotto(lotto2, "Colli")}, Iz.EqualTo({35, 16, 3}))
        ' The list grid has to show the new note once the editor is closed.
        Assert.That(bolle.DBGBolle.Rows.Cast(Of DataGridViewRow).Any(Function(r) r.Cells("Codice").Value = codice), Iz.True)
    End Sub

    <Test>
    Public Sub LaModificaDiUnaRigaCambiaIlLottoDellaDifferenza()
        Dim lotto1 As String = nuovoLotto("B7-ART1", 100, 50, 10)
        ' The note starts with one line taking 10 quantity, 20 confezioni and 2 colli from the
        ' lot.
        Dim codice As Integer = nuovaBolla(Today, {lotto1, "10", "2", "20"})
        Dim bolle As frmBolle = apriBolle(codice)
        Dialoghi.Quando(Of frmAddBolla)(Sub(f)
                                                                 f.BTNote.Text = "Consegna al mattino"
                                                                 ' Saving a line on the same lot replaces the
                                                                 ' existing line rather than adding a second. The
                                                                 ' assertions below read single values for the line
                                                                 ' and its movement.
                                                                 riga(f, lotto1, "25", "3", "30")
                                                                 f.btnSalva.PerformClick()
                                                             End Sub)
        ' btnModifica opens the editor on the note that apriBolle(codice) selected.
        bolle.btnModifica.PerformClick()

        Assert.That(Dati.Valore("SELECT Note FROM TestataBolla WHERE Codice = " & codice), Iz.EqualTo("Consegna al mattino"))
        Assert.That(Dati.Valore("SELECT Quantita FROM MovimentoBolla WHERE CodiceTestataBolla = " & codice), Iz.EqualTo(25))
        Assert.That(Dati.Valore("SELECT Quantita FROM Movimento WHERE Stato = 'B' AND CodBolla = " & codice), Iz.EqualTo(-25))
        ' Only the difference moves the lot: the first save took 10/20/2 and the edit takes
        ' 15/10/1 more. That leaves 100-25 = 75 residual, 50-30 = 20 pieces and 10-3 = 7 packages.
        Assert.That({lotto(lotto1, "QuantitaResidua"), lotto(lotto1, "Pezzi"), lotto(lotto1, "Colli")}, Iz.EqualTo({75, 20, 7}))
    End Sub

    <Test>
    Public Sub LaConfermaDaIlNumeroAllaBollaDelFornitore()
        Dim codice As Integer = nuovaBolla(Today, {nuovoLotto("B7-ART1", 100, 50, 10), "10", "2", "20"})
        ' The editor only fills customers, so SQL moves the note onto B7F1. It gets an empty site
        ' and the TipoUtente that B7F1's CliFor row carries.
        Dati.Esegui("UPDATE TestataBolla SET Cliente = 'B7F1', Sede = '', TipoUtente = 3211265 WHERE Codice = " & codice)
        Dim bolle As frmBolle = apriBolle(codice)
        Dialoghi.Quando(Of frmAddBolla)(Sub(f)
                                            f.btnConfermaBolla.PerformClick()
                                            f.Close()
                                        End Sub)
        ' Queued answer Yes for the question that confirming asks.
        Dialoghi.Rispondi(DialogResult.Yes)
        bolle.btnModifica.PerformClick()

        Dim numero As Object = Dati.Valore("SELECT NumeroBolla FROM TestataBolla WHERE Codice = " & codice)
        ' Confirmation must have written a number. The final message must quote that same number,
        ' and the customer and type must be left as set.
        Assert.That(numero, Iz.Not.InstanceOf(Of DBNull))
        Assert.That(Dialoghi.Messaggi.Last, Iz.EqualTo("Bolla confermata con il numero " & numero))
        Assert.That(Dati.Valore("SELECT Cliente + '/' + CAST(TipoUtente AS varchar(10)) FROM TestataBolla WHERE Codice = " & codice), Iz.EqualTo("B7F1/3211265"))
    End Sub

    <Test>
    Public Sub UnaBollaConfermataNonSiModificaNeSiCancella()
        Dim codice As Integer = nuovaBolla(Today)
        ' A non-null NumeroBolla marks the note as confirmed.
        Dati.Esegui("UPDATE TestataBolla SET NumeroBolla = 1, Cliente = 'B7F1', Sede = '', TipoUtente = 3211265 WHERE Codice = " & codice)
        Dim bolle As frmBolle = apriBolle(codice)
        ' The handler closes the editor in case it opens, so the test cannot hang on a modal form.
        Dialoghi.Quando(Of frmAddBolla)(Sub(f) f.Close())
        bolle.btnModifica.PerformClick()
        bolle.btnCancella.PerformClick()

        ' Exactly these two messages, in this order: one for the modify attempt and one for the
        ' delete attempt. The count check then shows the note was not deleted.
        Assert.That(Dialoghi.Messaggi, Iz.EqualTo({"La bolla è gia stata confermata, non può essere modificata!", "La bolla è gia stata confermata, non può essere cancellata!"}))
        Assert.That(Dati.Valore("SELECT COUNT(*) FROM TestataBolla WHERE Codice = " & codice), Iz.EqualTo(1))
    End Sub

    <Test>
    Public Sub ConIlControlloDisabilitatoUnaBollaConfermataSiModifica()
        Dim codice As Integer = nuovaBolla(Today)
        Dim aperta As Boolean = False
        Dati.Esegui("UPDATE TestataBolla SET NumeroBolla = 1 WHERE Codice = " & codice)
        Dim bolle As frmBolle = apriBolle(codice)
        ' The menu item toggles the check on confirmed notes off. The Finally toggles it back so
        ' later tests run with the check on.
        Avvio.FinestraPrincipale().mnuDisabilitaControlloModifiche.PerformClick()
        Try
            Dialoghi.Quando(Of frmAddBolla)(Sub(f)
                                                ' True only if the editor actually opened on the
                                                ' confirmed note, shown by its number 1.
                                                aperta = (f.lblNumeroBolla.Text = "1")
                                                f.Close()
                                            End Sub)
            bolle.btnModifica.PerformClick()
        Finally
            Avvio.FinestraPrincipale().mnuDisabilitaControlloModifiche.PerformClick()
        End Try

        Assert.That(aperta, Iz.True)
    End Sub

    <Test>
    Public Sub LaCancellazioneRestituisceAiLottiQuantoLeRigheAvevanoPreso()
        Dim lotto1 As String = nuovoLotto("B7-ART1", 100, 50, 10)
        Dim lotto2 As String = nuovoLotto("B7-ART2", 40, 20, 4)
        Dim codice As Integer = nuovaBolla(Today, {lotto1, "10", "2", "20"}, {lotto2, "5", "1", "4"})
        Dim bolle As frmBolle = apriBolle(codice)
        ' Yes answers the delete confirmation question.
        Dialoghi.Rispondi(DialogResult.Yes)
        bolle.btnCancella.PerformClick()

        Assert.That(Dialoghi.Messaggi.Last, Iz.EqualTo("Operazione completata!"))
        ' Deletion removes the header, the lines and every movement of the note.
        Assert.That(Dati.Valore("SELECT COUNT(*) FROM TestataBolla WHERE Codice = " & codice), Iz.EqualTo(0))
        Assert.That(Dati.Valore("SELECT COUNT(*) FROM MovimentoBolla WHERE CodiceTestataBolla = " & codice), Iz.EqualTo(0))
        Assert.That(Dati.Valore("SELECT COUNT(*) FROM Movimento WHERE CodBolla = " & codice), Iz.EqualTo(0))
        ' Both lots get back exactly what their lines took: 100/50/10 and 40/20/4.
        Assert.That({lotto(lotto1, "QuantitaResidua"), lotto(lotto1, "Pezzi"), lotto(lotto1, "Colli")}, Iz.EqualTo({100, 50, 10}))
        Assert.That({lotto(lotto2, "QuantitaResidua"), lotto(lotto2, "Pezzi"), lotto(lotto2, "Colli")}, Iz.EqualTo({40, 20, 4}))
    End Sub

    <Test>
    Public Sub LEliminazioneDiUnaRigaRestituisceIlSuoLotto()
        Dim lotto1 As String = nuovoLotto("B7-ART1", 100, 50, 10)
        Dim lotto2 As String = nuovoLotto("B7-ART2", 40, 20, 4)
        Dim codice As Integer = nuovaBolla(Today, {lotto1, "10", "2", "20"}, {lotto2, "5", "1", "4"})
        Dim bolle As frmBolle = apriBolle(codice)
        Dialoghi.Quando(Of frmAddBolla)(Sub(f)
                                                                 ' The line is found by its hidden lot column, but
                                                                 ' the current cell is set on the visible Articolo
                                                                 ' column.
                                                                 scegli(f.DBGRighe, "CodiceLottoOUT", lotto1, "Articolo")
                                                                 f.btnEliminaRiga.PerformClick()
                                                                 f.btnSalva.PerformClick()
                                                             End Sub)
        ' Yes answers the question that removing or saving the line asks.
        Dialoghi.Rispondi(DialogResult.Yes)
        bolle.btnModifica.PerformClick()

        ' Only lot 2's line and its single movement remain, and lot 1 is fully restored.
        Assert.That(Dati.Valore("SELECT CodiceLottoOUT FROM MovimentoBolla WHERE CodiceTestataBolla = " & codice), Iz.EqualTo(lotto2))
        Assert.That(Dati.Valore("SELECT COUNT(*) FROM Movimento WHERE CodBolla = " & codice), Iz.EqualTo(1))
        Assert.That({lotto(lotto1, "QuantitaResidua"), lotto(lotto1, "Pezzi"), lotto(lotto1, "Colli")}, Iz.EqualTo({100, 50, 10}))
    End Sub

    <Test>
    Public Sub LaStampaConESenzaDettagliNellaLinguaScelta()
        Dim codice As Integer = nuovaBolla(Today, {nuovoLotto("B7-ART1", 100, 50, 10), "10", "2", "20"})
        Dim tabelle As New List(Of DataTable)
        ' A translation row so that the English print can replace the article description.
        Dati.Esegui("INSERT INTO Traduzioni ([Desc], DescEN) VALUES ('Articolo B7 uno', 'Article B7 one')")
        Dim bolle As frmBolle = apriBolle(codice)
        ' Prints twice, answering Yes and then No to the details question. The handlers are
        ' registered again on each pass because each click opens the dialogs anew.
        For Each dettagli As DialogResult In {DialogResult.Yes, DialogResult.No}
            Dialoghi.Quando(Of frmScegliLingua)(Sub(f)
                                                    f.LBLingue.SelectedItem = "EN"
                                                    f.btnConferma.PerformClick()
                                                End Sub)
            Dialoghi.Rispondi(dettagli)
            Dialoghi.Quando(Of frmStampa)(Sub(f)
                                              tabelle.Add(f.Tabella)
                                              f.Close()
                                          End Sub)
            bolle.btnStampa.PerformClick()
        Next

        ' With details the print table carries PrezzoUnitario; without them it does not, and the
        ' article reads in English.
        Assert.That(tabelle(0).Columns.Contains("PrezzoUnitario"), Iz.True)
        Assert.That(tabelle(1).Columns.Contains("PrezzoUnitario"), Iz.False)
        Assert.That(tabelle(1).Rows(0)("Articolo"), Iz.EqualTo("Article B7 one"))
    End Sub

    <Test>
    Public Sub LeConfermeDiDueBolleSiScrivonoEChiudonoLOrdine()
        Dim ordine As Long = Generale.assegnaProgressivo("TestataOrdine")
        ' An order for B7C1 site 01 with one line of 5 of B7-ART1, still IN PRODUZIONE and
        ' shipping today, which the B7-ART1 note can match.
        Dati.Esegui("INSERT INTO TestataOrdine (IDOrdineT, Cliente, Sede, TipoUtente, DataPrev) VALUES (" & ordine & ", 'B7C1', '01', 3211264, GETDATE())")
        Dati.Esegui("INSERT INTO MovimentoOrdine (IDOrdineD, IDOrdineT, Codice, QtaOrdi, Stato, DataSped) VALUES (" & Generale.assegnaProgressivo("MovimentoOrdine") & ", " & ordine & ", 'B7-ART1', 5, 'IN PRODUZIONE', '" & Format(Today, "yyyy-MM-dd") & "')")
        Dim bolla1 As Integer = nuovaBolla(Today, {nuovoLotto("B7-ART1", 100, 50, 10), "10", "2", "20"})
        Dim bolla2 As Integer = nuovaBolla(Today, {nuovoLotto("B7-ART2", 40, 20, 4), "5", "1", "4"})
        ' Counted first because PrenConfT may already hold rows from earlier runs.
        Dim prima As Integer = Dati.Valore("SELECT COUNT(*) FROM PrenConfT")
        Dim bolle As frmBolle = apriBolle()
        Dialoghi.Quando(Of frmSceltaBolle)(Sub(f)
                                               For Each r As DataGridViewRow In f.DBGBolle.Rows
                                                   ' Selects exactly the two new notes and deselects
                                                   ' every other row.
                                                   r.Selected = (r.Cells("Codice").Value = bolla1 Or r.Cells("Codice").Value = bolla2)
                                               Next
                                               f.btnConferma.PerformClick()
                                           End Sub)
        bolle.btnConferme.PerformClick()

        Assert.That(Dialoghi.Messaggi.Last, Iz.EqualTo("Conferme generate: 2"))
        Assert.That(Dati.Valore("SELECT COUNT(*) FROM PrenConfT"), Iz.EqualTo(prima + 2))
        ' The B7-ART1 confirmation refers to the order and takes Trieste (the city of both the
        ' customer and site 01) and 2 packages from the note line.
        Assert.That(Dati.Valore("SELECT RiferimentoOrdineCommittente + '/' + Localita + '/' + NumeroColli FROM PrenConfT WHERE ID = (SELECT IDPrenConfT FROM PrenConfD WHERE CodiceProdottoCommittente = 'B7-ART1')"), Iz.EqualTo(ordine & "/Trieste/2"))
        Assert.That(Dati.Valore("SELECT RiferimentoOrdineCommittente + '/' + NColli FROM PrenConfD WHERE CodiceProdottoCommittente = 'B7-ART1'"), Iz.EqualTo(ordine & "/2"))
        ' B7-ART2 has no order line, so its reference is empty and only "/1" remains.
        Assert.That(Dati.Valore("SELECT RiferimentoOrdineCommittente + '/' + NColli FROM PrenConfD WHERE CodiceProdottoCommittente = 'B7-ART2'"), Iz.EqualTo("/1"))
        ' The order line is closed as PRODOTTO. QtaCons 2 equals the line's colli, not its
        ' quantity of 10.
        Assert.That(Dati.Valore("SELECT Stato + '/' + CAST(QtaCons AS varchar(10)) FROM MovimentoOrdine WHERE IDOrdineT = " & ordine), Iz.EqualTo("PRODOTTO/2"))

        ' The confirmed notes are not offered again.
        Dim offerte As New List(Of Integer)
        ' The second run only reads which notes are offered, then closes without confirming.
        Dialoghi.Quando(Of frmSceltaBolle)(Sub(f)
                                               offerte.AddRange(f.DBGBolle.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("Codice").Value)))
                                               f.Close()
                                           End Sub)
        bolle.btnConferme.PerformClick()
        Assert.That(offerte, Has.No.Member(bolla1).And.No.Member(bolla2))
    End Sub

    <Test>
    Public Sub IlFiltroAnnoCorrenteNascondeLeBolleDegliAnniPassati()
        Dim vecchia As Integer = nuovaBolla(Today.AddYears(-1))
        Dim nuova As Integer = nuovaBolla(Today)
        Dim bolle As frmBolle = apriBolle()
        ' Reads the grid on every call, so it sees the reload that each filter toggle causes.
        Dim elencate As Func(Of Integer, Boolean) = Function(c) bolle.DBGBolle.Rows.Cast(Of DataGridViewRow).Any(Function(r) r.Cells("Codice").Value = c)
        Dim anno As ToolStripMenuItem = Avvio.FinestraPrincipale().AnnoCorrenteToolStripMenuItem

        ' The click toggles the filter on and saves it in the settings.
        anno.PerformClick()
        ' Reload reads back what was saved for the next start.
        MySettings.Default.Reload()
        Assert.That({MySettings.Default.FiltroBolle, anno.Checked, elencate(vecchia), elencate(nuova)}, Iz.EqualTo({True, True, False, True}))
        anno.PerformClick()
        ' The second click turns the filter off again, and the old note is listed once more.
        Assert.That({anno.Checked, elencate(vecchia), elencate(nuova)}, Iz.EqualTo({False, True, True}))
    End Sub

    <TestCase("B7-ART1", 8.55)>
    <TestCase("B7-ART2", 9)>
    Public Sub IlPrezzoEQuelloDelClienteOQuelloBaseConGliSconti(ByVal articolo As String, ByVal prezzo As Decimal)
        ' The article is chosen through a lot, and the editor fills BTPrezzo from the selected lot
        ' and customer.
        Dim codice As String = nuovoLotto(articolo, 100, 50, 10)
        Dim letto As String = ""
        Dialoghi.Quando(Of frmAddBolla)(Sub(f)
                                            f.BTCliente.Text = "B7C1"
                                            f.CBLotto.SelectedValue = codice
                                            letto = f.BTPrezzo.Text
                                            f.Close()
                                        End Sub)
        MyProject.Forms.frmAddBolla = Nothing
        MyProject.Forms.frmAddBolla.avvia("", True)

        ' Compared as two-decimal text in the current culture: 8.55 for B7-ART1, and 9 formatted
        ' as 9.00 for B7-ART2.
        Assert.That(letto, Iz.EqualTo(prezzo.ToString("0.00")))
    End Sub

    ''' <summary>
    ''' The cases are: no lot, quantity 0, quantity 101 against a residual of 100, and no customer.
    ''' Each must raise only its own message.
    ''' </summary>
    <TestCase("B7C1", False, "10", "Devi selezionare un lotto!")>
    <TestCase("B7C1", True, "0", "Inserire una quantità maggiore di zero!")>
    <TestCase("B7C1", True, "101", "La quantità supera la quantità residua del lotto!")>
    <TestCase("", True, "10", "Devi selezionare un cliente!")>
    Public Sub LaRigaNonValidaERifiutata(ByVal cliente As String, ByVal conLotto As Boolean, ByVal quantita As String, ByVal messaggio As String)
        Dim codice As String = nuovoLotto("B7-ART1", 100, 50, 10)
        Dim bolla As Integer
        Dialoghi.Quando(Of frmAddBolla)(Sub(f)
                                                                 bolla = f.lblCodice.Text
                                                                 f.BTCliente.Text = cliente
                                                                 ' Colli and confezioni are always 1, so only the
                                                                 ' lot, the quantity or the customer can make the
                                                                 ' line invalid.
                                                                 riga(f, If(conLotto, codice, Nothing), quantita, "1", "1")
                                                                 f.Close()
                                                             End Sub)
        MyProject.Forms.frmAddBolla = Nothing
        MyProject.Forms.frmAddBolla.avvia("", True)

        Assert.That(Dialoghi.Messaggi, Iz.EqualTo({messaggio}))
        ' The editor is closed without btnSalva, yet the check is that the rejected line left no
        ' MovimentoBolla row and did not touch the lot.
        Assert.That(Dati.Valore("SELECT COUNT(*) FROM MovimentoBolla WHERE CodiceTestataBolla = " & bolla), Iz.EqualTo(0))
        Assert.That(lotto(codice, "QuantitaResidua"), Iz.EqualTo(100))
    End Sub

    <Test>
    Public Sub UnaBollaSenzaRigheNonSiConferma()
        ' A note with no rows has only a header.
        Dim codice As Integer = nuovaBolla(Today)
        Dim bolle As frmBolle = apriBolle(codice)
        Dialoghi.Quando(Of frmAddBolla)(Sub(f)
                                                                 f.btnConfermaBolla.PerformClick()
                                                                 f.Close()
                                                             End Sub)
        bolle.btnModifica.PerformClick()

        Assert.That(Dialoghi.Messaggi, Iz.EqualTo({"La bolla non ha righe!"}))
        ' The refused confirmation leaves NumeroBolla NULL.
        Assert.That(Dati.Valore("SELECT NumeroBolla FROM TestataBolla WHERE Codice = " & codice), Iz.InstanceOf(Of DBNull))
    End Sub

End Class
