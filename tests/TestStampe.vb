''' <summary>
''' The reports of frmStampa, opened as their callers open them, on rows put into the database here:
''' lot codes 88...., articles ST.., note 880201 and dates of March 2001 keep them apart from the
''' other tests' data.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class TestStampe

    ''' <summary>
    ''' Puts one fixed set of lots, movements, weighings, a customer and a delivery note into the
    ''' database once for the whole fixture, then opens each report type of frmStampa on it and
    ''' checks the rows and the heading. Most tests call avvia through stampa with a handler that
    ''' closes the form as it appears, then read Tabella and Intestazione from the closed form.
    ''' Tests that start from the main window's menu capture the form in mostrata through chiudi
    ''' instead. colonna keeps only rows whose key starts with ST or 88, so other data already in
    ''' the tables does not affect the expected lists.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub Dati()
        Avvio.FinestraPrincipale()
        ' ST01 has 5 + 3 = 8 in stock and ST02 has 0, which gives the GAI totals 8 and 0 and is
        ' why the V filter drops ST02. DataScadenza holds a number of days counted from arrival:
        ' 880001 arrives on 1 March with 10, so its list date is 11 March.
        esegui("INSERT INTO LottoIN ( CodiceLotto, CodiceArticolo, Articolo, NomeLatino, Fornitore, LottoFornitore, DataArrivo, DataScadenza, Quantita, QuantitaResidua ) VALUES " & _
               "( '880001', 'ST01', 'Orata stampa', 'Sparus aurata', 'Pesca Sud', 'LF1', '20010301', '10', 10, 5 ), " & _
               "( '880002', 'ST01', 'Orata stampa', 'Sparus aurata', 'Pesca Sud', 'LF2', '20010302', '30', 4, 3 ), " & _
               "( '880003', 'ST02', 'Spigola stampa', 'Dicentrarchus labrax', 'Pesca Nord', 'LF3', '20010303', '5', 6, 0 )")
        ' 880101 has 8 made and 2 left, 880102 has 5 made and none left, so the V filter keeps
        ' only ST11 and 880101. 880101 was produced on 2 March with 31, which gives the heading's
        ' expiry of 02/04/2001.
        esegui("INSERT INTO LottoOUT ( CodiceLotto, CodiceArticolo, Articolo, NomeItaliano, NomeLatino, DataProduzione, DataScadenza, Quantita, QuantitaResidua, Pezzi, Colli ) VALUES " & _
               "( '880101', 'ST11', 'Filetto stampa', 'Filetto di orata', 'Sparus aurata', '20010302', '31', 8, 2, 20, 4 ), " & _
               "( '880102', 'ST12', 'Trancio stampa', 'Trancio di spigola', 'Dicentrarchus labrax', '20010306', '31', 5, 0, 10, 2 )")
        ' 880101 is linked to 880001 and 880002, which are the two lots the product sheet lists.
        esegui("INSERT INTO AssociazioneLotti ( CodiceLottoIN, CodiceLottoOUT, Sequenza ) VALUES ( '880001', '880101', 1 ), ( '880002', '880101', 2 ), ( '880003', '880102', 1 )")
        ' Of the three weighings of 880101, only the two with Carica 1 count: 2,5 + 2,7 = 5,2 in 2
        ' packs, while the 2,6 one is left out. 880102's weighing on 6 March falls outside the
        ' date range used by the tests.
        esegui("INSERT INTO Tracciabilita ( ID, CodiceLotto, CodiceArticolo, DescArticolo, TotalePezzi, TotalePeso, Data, Carica ) VALUES " & _
               "( 880001, '880101', 'ST11', 'Filetto stampa', 5, '2,5', '02/03/2001 10:15', 1 ), ( 880002, '880101', 'ST11', 'Filetto stampa', 5, '2,7', '02/03/2001 10:15', 1 ), " & _
               "( 880003, '880101', 'ST11', 'Filetto stampa', 5, '2,6', '02/03/2001 11:00', 0 ), ( 880004, '880102', 'ST12', 'Trancio stampa', 5, '1,0', '06/03/2001 09:00', 1 )")
        ' Movements of 880101 and 880102: the first and last instants of 1-5 March are in, the
        ' hours just outside are out.
        esegui("INSERT INTO Movimento ( Codice, CodiceLottoIN, CodiceLottoOUT, Quantita, Data, Stato, Reso ) VALUES " & _
               "( 880001, '880001', '880101', 5, '20010301 00:00', 'P', 0 ), ( 880002, '880002', '880101', 1, '20010305 23:59:59', 'P', 0 ), " & _
               "( 880003, '880003', '880102', 6, '20010228 23:00', 'P', 0 ), ( 880004, '880003', '880102', 1, '20010306 00:00', 'P', 0 )")
        ' Only Filetto stampa has a translation row, and its German text is empty.
        esegui("INSERT INTO Traduzioni ( [Desc], DescEN, DescDE, DescSP, DescFR ) VALUES ( 'Filetto stampa', 'Fillet print', '', 'Filete impresion', 'Filet impression' )")
        esegui("INSERT INTO Clienti ( ID, Descrizione ) VALUES ( 'STC1', 'Pescheria Stampa' )")
        ' The IVA code N3 of this customer is what the delivery note shows as Esente IVA (N3);
        ' TipoUtente is the same value the delivery note header uses.
        esegui("INSERT INTO DBExport.dbo.CliFor ( TipoUtente, ID, Descrizione, IVA ) VALUES ( 3211264, 'STC1', 'Pescheria Stampa', 'N3' )")
        esegui("INSERT INTO SediClienti ( ID, Sede, Descrizione, Indirizzo, Cap, Citta, Provincia ) VALUES ( 'STC1', 'S1', 'Magazzino', 'Via del Porto 1', '30100', 'Venezia', 'VE' )")
        ' Note 880201 is DDT number 77 of 5 March for customer STC1 at site S1, whose address
        ' makes up the heading's Destinazione.
        esegui("INSERT INTO TestataBolla ( Codice, Data, Cliente, Sede, TipoBolla, NumeroBolla, TipoUtente, Note ) VALUES ( 880201, '20010305', 'STC1', 'S1', 'DDT', 77, 3211264, 'Consegna mattina' )")
        ' The first row, lot 880101, has a unit price of 12.5, which BollaConDettagli reads from
        ' the first row of the table.
        esegui("INSERT INTO MovimentoBolla ( Codice, CodiceTestataBolla, CodiceLottoOUT, Quantita, PrezzoUnitario, Colli, Confezioni ) VALUES ( 880201, 880201, '880101', 3, 12.5, 1, 6 ), ( 880202, 880201, '880102', 2, 9, 1, 4 )")
    End Sub

    <SetUp>
    Public Sub Pulisci()
        ' The setup above runs once, so only Dialoghi is reset before each test.
        Dialoghi.Azzera()
    End Sub

    ''' <summary>
    ''' Set by chiudi when the form is opened by menu code, where the test has no reference to the
    ''' new frmStampa.
    ''' </summary>
    Private mostrata As frmStampa

    Private Sub chiudi(ByVal f As frmStampa)
        mostrata = f
        f.Close()
    End Sub

    ''' <summary>
    ''' The close handler is queued before avvia, which is the call that brings the form up. The
    ''' returned form is already closed, but its Tabella and Intestazione can still be read. Codice,
    ''' DataDa and DataA are passed to avvia as they are, including Nothing.
    ''' </summary>
    Private Function stampa(ByVal Codice As String, ByVal Tipo As String, Optional ByVal DataDa As Date = Nothing, Optional ByVal DataA As Date = Nothing, Optional ByVal Lingua As String = "Default", Optional ByVal Dati As DataTable = Nothing) As frmStampa
        Dim f As New frmStampa
        Dialoghi.Quando(Of frmStampa)(Sub(s) s.Close())
        f.avvia(Codice, Tipo, DataDa, DataA, Lingua, Dati)
        Return f
    End Function

    ''' <summary>The values of one column in the rows of the report whose Chiave column is one of ours.</summary>
    Private Function colonna(ByVal f As frmStampa, ByVal nome As String, Optional ByVal chiave As String = Nothing) As List(Of String)
        Dim valori As New List(Of String)
        For Each r As DataRow In f.Tabella.Rows
            ' chiave defaults to the column itself. For example, colonna(f, "QuantitaResidua",
            ' "CodiceArticolo") keeps rows whose article starts with ST and returns their
            ' residuals as text, such as "8".
            If r(If(chiave, nome)).ToString.StartsWith("ST") OrElse r(If(chiave, nome)).ToString.StartsWith("88") Then valori.Add(r(nome).ToString)
        Next
        Return valori
    End Function

    <Test>
    Public Sub GiacenzaMateriePrimePerArticolo()
        Dim f = stampa("F", "GAI")
        ' Rows come out in article order, with ST02 present even though its stock is 0, because
        ' the F filter keeps zero stocks.
        Assert.That(colonna(f, "CodiceArticolo"), Iz.EqualTo({"ST01", "ST02"}))
        Assert.That(colonna(f, "QuantitaResidua", "CodiceArticolo"), Iz.EqualTo({"8", "0"}))
        Assert.That(f.Intestazione, Iz.EqualTo("Giacenza materie prime per articolo"))
    End Sub

    <Test>
    Public Sub GiacenzaProdottiFinitiPerArticolo()
        Dim f = stampa("F", "GAO")
        Assert.That(colonna(f, "CodiceArticolo"), Iz.EqualTo({"ST11", "ST12"}))
        ' Quantita is the quantity made, 8 and 5, not the residual.
        Assert.That(colonna(f, "Quantita", "CodiceArticolo"), Iz.EqualTo({"8", "5"}))
    End Sub

    <Test>
    Public Sub GiacenzaProdottiFinitiPerLotto()
        Dim f = stampa("F", "GLO")
        Assert.That(colonna(f, "CodiceLotto"), Iz.EqualTo({"880101", "880102"}))
    End Sub

    <Test>
    Public Sub GiacenzaMateriePrimePerLottoDalMenu()
        ' The options form is answered first: lot grouping with zero stocks excluded, then
        ' btnStampa, which leads to the frmStampa that chiudi captures.
        Dialoghi.Quando(Of frmOpzioniStampaGiacenze)(Sub(o)
                                                          o.rdbLotti.Checked = True
                                                          o.chkQtaZero.Checked = True
                                                          o.btnStampa.PerformClick()
                                                      End Sub)
        Dialoghi.Quando(Of frmStampa)(AddressOf chiudi)
        Avvio.FinestraPrincipale().ArticoliToolStripMenuItem.PerformClick()
        Dim f = mostrata
        ' 880003 is missing because its residual is 0.
        Assert.That(colonna(f, "CodiceLotto"), Iz.EqualTo({"880001", "880002"}))
        Assert.That(f.Intestazione, Iz.EqualTo("Giacenza materie prime per lotto (escluse giacenze nulle)"))
    End Sub

    <Test>
    Public Sub IlFiltroVLasciaFuoriLeGiacenzeNulle()
        Assert.That(colonna(stampa("V", "GAI"), "CodiceArticolo"), Iz.EqualTo({"ST01"}))
        Assert.That(colonna(stampa("V", "GAO"), "CodiceArticolo"), Iz.EqualTo({"ST11"}))
        Assert.That(colonna(stampa("V", "GLO"), "CodiceLotto"), Iz.EqualTo({"880101"}))
        ' GLI with F keeps 880003 even though its residual is 0.
        Assert.That(colonna(stampa("F", "GLI"), "CodiceLotto"), Iz.EqualTo({"880001", "880002", "880003"}))
    End Sub

    <Test>
    Public Sub SchedaProdotto()
        Dim f = stampa("880101", "SC")
        ' EquivalentTo ignores order, so only the set of the two linked lots is checked.
        Assert.That(colonna(f, "CodiceLotto"), Iz.EquivalentTo({"880001", "880002"}))
        Assert.That(f.Intestazione, Does.Contain("ST11 Filetto stampa - Filetto di orata (Sparus aurata)"))
        Assert.That(f.Intestazione, Does.Contain("Prodotto il 02/03/2001, scadenza 02/04/2001"))
        ' 880002 arrived on 2 March with 30 days, so it expires on 1 April.
        Assert.That(f.Tabella.Select("CodiceLotto = '880002'")(0)("DataScadenza"), Iz.EqualTo(#4/1/2001#))
    End Sub

    <Test>
    Public Sub ListaLottiIN()
        Dim Dati As New DataTable
        PRIRIMEXLibrary.Connessione.Cnn(0).Open()
        ' Loads the same rows the incoming-lot list uses, then filters and copies them with
        ' ToTable, so the report receives a table that holds only the two chosen lots.
        Dati.Load(Generale.cmdLeggiLottiIN.ExecuteReader)
        PRIRIMEXLibrary.Connessione.Cnn(0).Close()
        Dati.DefaultView.RowFilter = "CodiceLotto IN ('880001', '880003')"
        Dati = Dati.DefaultView.ToTable
        Dim f = stampa(Nothing, "LSTIN", Dati:=Dati)
        Assert.That(colonna(f, "CodiceLotto"), Iz.EqualTo({"880001", "880003"}))
        Assert.That(colonna(f, "Fornitore", "CodiceLotto"), Iz.EqualTo({"Pesca Sud", "Pesca Nord"}))
        ' colonna returns text, so the expected dates go through ToString the same way: 1 March +
        ' 10 = 11 March, and 3 March + 5 = 8 March.
        Assert.That(colonna(f, "DataScadenza", "CodiceLotto"), Iz.EqualTo({#3/11/2001#.ToString, #3/8/2001#.ToString}))
    End Sub

    <Test>
    Public Sub BollaConDettagli()
        Dim f = stampa("880201", "BL")
        Assert.That(colonna(f, "CodiceLottoOUT"), Iz.EqualTo({"880101", "880102"}))
        Assert.That(f.Tabella.Rows(0)("PrezzoUnitario"), Iz.EqualTo(12.5))
        ' The heading starts with the type and number of the note and its date.
        Assert.That(f.Intestazione, Does.StartWith("DDT n. 77 del 05/03/2001"))
        Assert.That(f.Intestazione, Does.Contain("Destinatario: STC1 Pescheria Stampa"))
        Assert.That(f.Intestazione, Does.Contain("Destinazione: Magazzino, Via del Porto 1, 30100 Venezia (VE)"))
        Assert.That(f.Intestazione, Does.Contain("Esente IVA (N3)"))
    End Sub

    <Test>
    Public Sub BollaVuotaDalMenu()
        Dialoghi.Quando(Of frmStampa)(AddressOf chiudi)
        Avvio.FinestraPrincipale().BollaVuotaToolStripMenuItem.PerformClick()
        Dim f = mostrata
        ' The blank note has 15 empty rows and keeps the PrezzoUnitario column.
        Assert.That(f.Tabella.Rows.Count, Iz.EqualTo(15))
        Assert.That(f.Tabella.Columns.Contains("PrezzoUnitario"), Iz.True)
        Assert.That(f.Intestazione, Does.StartWith("Bolla n. ____"))
    End Sub

    <Test>
    Public Sub SenzaTraduzioneNellaLinguaSceltaRestaLaDescrizioneItaliana()
        ' DescDE is empty.
        Assert.That(colonna(stampa("880201", "BL", Lingua:="DE"), "Articolo", "CodiceLottoOUT"), Iz.EqualTo({"Filetto stampa", "Trancio stampa"}))
    End Sub

    <Test>
    Public Sub ProduzioneGenerale()
        ' The range is 1 to 5 March, which takes in the movements at 00:00 on the 1st and at
        ' 23:59:59 on the 5th.
        Dim f = stampa(Nothing, "PG", #3/1/2001#, #3/5/2001#)
        ' The column is named IN CodiceLotto, while the row filter is applied to CodiceLotto, the
        ' product lot.
        Assert.That(colonna(f, "IN CodiceLotto", "CodiceLotto"), Iz.EqualTo({"880001", "880002"}))
        Assert.That(f.Intestazione, Iz.EqualTo("Produzione dal 01/03/2001 al 05/03/2001"))
    End Sub

    <Test>
    Public Sub DettaglioPezziPerCollo()
        Dim f = stampa(Nothing, "PC", #3/1/2001#, #3/5/2001#)
        Assert.That(colonna(f, "CodiceLotto"), Iz.EqualTo({"880101"}))
        ' Only the two weighings with Carica 1 count, as two packs.
        Assert.That(colonna(f, "Colli", "CodiceLotto"), Iz.EqualTo({"2"}))
        Assert.That(CDbl(f.Tabella.Select("CodiceLotto = '880101'")(0)("PesoTotale")), Iz.EqualTo(5.2).Within(0.001))
    End Sub

    <Test>
    Public Sub MovimentiPerData()
        Dim f = stampa(Nothing, "MD", #3/1/2001#, #3/5/2001#)
        ' The movements of 28 February at 23:00 and of 6 March at 00:00 fall outside the range.
        Assert.That(colonna(f, "Codice", "CodiceLottoIN"), Iz.EqualTo({"880001", "880002"}))
    End Sub

    <Test>
    Public Sub MovimentiPerCodiceLotto()
        Dim f = stampa("880003", "ML")
        ' By lot code, both movements of 880003 appear regardless of their dates, while an unknown
        ' code gives an empty table.
        Assert.That(colonna(f, "Codice", "CodiceLottoIN"), Iz.EqualTo({"880003", "880004"}))
        Assert.That(stampa("880999", "ML").Tabella.Rows.Count, Iz.EqualTo(0))
    End Sub

    ''' <summary>Paints the preview, which prints the document into it, then closes it.</summary>
    Private Sub anteprima(ByVal p As PrintPreviewDialog)
        ' Refreshing the preview control makes it render its pages, which raises PrintPage on the
        ' document.
        p.PrintPreviewControl.Refresh()
        p.Close()
    End Sub

    <Test>
    Public Sub LAnteprimaDiStampa()
        Dim pagine As Integer = 0
        Dim f As New frmStampa
        ' Counts the pages that the form's document prints, so a count above zero shows that the
        ' preview printed.
        AddHandler f.PrintDocument1.PrintPage, Sub(s, e) pagine += 1
        ' Three handlers are queued before avvia: press btnStampa on the report, render and close
        ' the preview it opens, then close the report.
        Dialoghi.Quando(Of frmStampa)(Sub(s) s.btnStampa.PerformClick())
        Dialoghi.Quando(Of PrintPreviewDialog)(AddressOf anteprima)
        Dialoghi.Quando(Of frmStampa)(Sub(s) s.Close())
        ' The report is a delivery note with no code and no dates.
        f.avvia(Nothing, "BL", Nothing, Nothing, "Default", Nothing)
        Assert.That(pagine, Iz.GreaterThan(0))
    End Sub

End Class
