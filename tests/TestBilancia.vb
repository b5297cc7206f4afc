Imports Mono.Data.Sqlite

''' <summary>
''' Strumenti > Bilancia run from the menu: the scale's weighings loaded into the production lots,
''' and the labels and rows to produce exported to the scales. Lots B100xx, article BL01 and order
''' line 100001 are put in here; the scales' files are the SQLite files at the settings' paths.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class TestBilancia

    ''' <summary>
    ''' Runs once for the fixture, after the main form is shown, so every test shares these rows.
    ''' Lot B10002 has article BL02, which has no Articoli or Lotto row, and it starts with 0 pieces
    ''' and 0 packages.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub Dati()
        Avvio.FinestraPrincipale()
        esegui("INSERT INTO Articoli ( ID, Descrizione, CodIVA, SaleBarCode ) VALUES ( 'BL01', 'Filetto bilancia', '10', '8001234567890' )")
        esegui("INSERT INTO LottoOUT ( CodiceLotto, CodiceArticolo, Articolo, DataProduzione, DataScadenza, Quantita, QuantitaResidua, Pezzi, Colli, PrezzoEtichetta, Taglia ) VALUES " & _
               "( 'B10001', 'BL01', 'Filetto bilancia', GETDATE(), '30', 10, 10, 100, 10, 10, 'M' ), ( 'B10002', 'BL02', 'Trancio bilancia', GETDATE(), '30', 5, 5, 0, 0, 8, 'S' )")
        esegui("INSERT INTO Lotto ( CodiceLotto, CodiceArticolo, DescArticolo, Prezzo, DescTipologiaProduzione, DescTipologiaProduzione1, Etichetta, Descrizione1, Descrizione2, Temperatura, Additivi, Scadenza, Glassatura, ScadenzaDecongelato ) VALUES " & _
               "( 'B10001', 'BL01', 'Filetto bilancia', 10, 'DECONGELATO', 'PESCATO', 2, 'Filetto di merluzzo', 'Gadus morhua', '0/+4', 'Nessuno', '30/06/2027', '10%', '3 giorni' )")
        ' B10001 gets two ingredient rows, but EsportaIDati expects only one of them in the labels
        ' file.
        esegui("INSERT INTO Ingredienti ( CodiceLotto, Italiano, Latino, Paese, Zona, Metodo, Sequenza, DataCongelamento, Congelatore ) VALUES " & _
               "( 'B10001', 'Merluzzo', 'Gadus morhua', 'Norvegia', 'FAO 27', 'Pescato', 0, '20260102', 'CO13' ), ( 'B10001', 'Sale', '', '', '', '', 1, NULL, '' )")
        ' Code 3 is what IlRecordHaLarghezzeFisse expects at offset 15 of the record after it
        ' picks 'Linea tre' in the grid.
        esegui("INSERT INTO LineaProduzione ( ID, Codice, Descrizione ) VALUES ( 'a0000000-0000-0000-0000-000000000003', 3, 'Linea tre' )")
    End Sub

    ''' <summary>Runs sql on one of the scales' files and gives the first value.</summary>
    Private Function file(ByVal percorso As String, ByVal sql As String) As Object
        ' The path is relative to the working directory. A new connection is opened for each call
        ' and is closed by Using.
        Using cnn As New SqliteConnection("Data Source=" & percorso)
            cnn.Open()
            Return New SqliteCommand(sql, cnn).ExecuteScalar()
        End Using
    End Function

    ''' <summary>Puts weighings into the traceability file, as the scale does.</summary>
    Private Sub pesate(ByVal ParamArray righe() As String)
        For Each riga As String In righe
            ' Each string is a complete value tuple with no column names. Its order must therefore
            ' match Tabella1's columns. The tests show that the fourth value adds to the lot's
            ' pieces, the fifth is TotalePeso, and the last two form the Data stored in
            ' Tracciabilita.
            file("Bilancia/Tracciabilita.mdb", "INSERT INTO Tabella1 VALUES ( " & riga & " )")
        Next
    End Sub

    ''' <summary>
    ''' Returns the number of grid rows when frmDatiBilancia opens, or -1 if it never opens. The
    ''' action is queued before the menu click so that the Dialoghi timer runs it while the form is
    ''' modal. The optional edit runs before Conferma is clicked.
    ''' </summary>
    Private Function carica(Optional ByVal modifica As Action(Of frmDatiBilancia) = Nothing) As Integer
        Dim mostrate As Integer = -1
        Dialoghi.Azzera()
        Dialoghi.Quando(Of frmDatiBilancia)(Sub(f)
                                                mostrate = f.DBGDatiBilancia.Rows.Count
                                                If modifica IsNot Nothing Then modifica(f)
                                                f.btnConferma.PerformClick()
                                            End Sub)
        ' The click handler runs synchronously and waits inside the modal dialog. By the time it
        ' returns, mostrate has been set if the form was shown.
        Avvio.FinestraPrincipale().CaricaIDatiToolStripMenuItem.PerformClick()
        Return mostrate
    End Function

    Private Function lotto(ByVal campo As String, ByVal codice As String) As Integer
        Return CInt(valore("SELECT " & campo & " FROM LottoOUT WHERE CodiceLotto = '" & codice & "'"))
    End Function

    <Test>
    Public Sub CaricaIDati()
        ' The totals are read first because other tests also change this lot. Comparing deltas
        ' keeps the test independent of order.
        Dim Pezzi As Integer = lotto("Pezzi", "B10001")
        Dim Colli As Integer = lotto("Colli", "B10001")
        pesate("'B10001', 'BL01', 'Filetto bilancia', '5', '2.5', '25', '01/03/2026', '10:15'", _
               "'B10001', 'BL01', 'Filetto bilancia', '7', '3.1', '31', '01/03/2026', '10:16'")

        ' The second weighing is changed from 3.1 to 3.2. The assertion on Tracciabilita below
        ' then shows that the grid's value, not the file's, is what gets stored.
        Dim mostrate As Integer = carica(Sub(f) f.DBGDatiBilancia.Rows(1).Cells("TotalePeso").Value = "3.2")

        Assert.That(mostrate, Iz.EqualTo(2))
        ' 5 + 7 = 12 pieces from the two weighings, and one package for each weighing, so 2.
        Assert.That(lotto("Pezzi", "B10001"), Iz.EqualTo(Pezzi + 12))
        Assert.That(lotto("Colli", "B10001"), Iz.EqualTo(Colli + 2))
        Assert.That(valore("SELECT COUNT(*) FROM Tracciabilita WHERE CodiceLotto = 'B10001' AND Data = '01/03/2026 10:16' AND TotalePeso = '3.2'"), Iz.EqualTo(1))
        ' Confirming empties the scale's file. OgniPesataSiAggiungeAlLottoUnaVolta relies on this
        ' to find it empty.
        Assert.That(file("Bilancia/Tracciabilita.mdb", "SELECT COUNT(*) FROM Tabella1"), Iz.EqualTo(0))
    End Sub

    <Test>
    Public Sub LaCellaInModificaSiSalvaConConferma()
        pesate("'B10002', 'BL02', 'Trancio bilancia', '2', '1.0', '8', '03/03/2026', '11:00'")
        carica(Sub(f)
                   ' The cell is left in edit mode with its text changed but not committed. The
                   ' check below shows that Conferma saves 1.4 rather than the original 1.0.
                   f.DBGDatiBilancia.CurrentCell = f.DBGDatiBilancia.Rows(0).Cells("TotalePeso")
                   f.DBGDatiBilancia.BeginEdit(True)
                   f.DBGDatiBilancia.EditingControl.Text = "1.4"
               End Sub)

        Assert.That(valore("SELECT COUNT(*) FROM Tracciabilita WHERE CodiceLotto = 'B10002' AND Data = '03/03/2026 11:00' AND TotalePeso = '1.4'"), Iz.EqualTo(1))
    End Sub

    <Test>
    Public Sub OgniPesataSiAggiungeAlLottoUnaVolta()
        pesate("'B10002', 'BL02', 'Trancio bilancia', '4', '1.0', '8', '02/03/2026', '09:00'")
        ' This first load applies and clears the weighing. The baseline is read only after it.
        carica()
        Dim Pezzi As Integer = lotto("Pezzi", "B10002")
        Dim Colli As Integer = lotto("Colli", "B10002")

        ' An empty file adds nothing, and the rows already applied are not counted again.
        Assert.That(carica(), Iz.EqualTo(-1))
        Assert.That(Dialoghi.Messaggi, Has.Member("Nessun dato da caricare!"))
        Assert.That(lotto("Pezzi", "B10002"), Iz.EqualTo(Pezzi))

        pesate("'B10002', 'BL02', 'Trancio bilancia', '6', '1.5', '12', '02/03/2026', '09:05'")
        ' Only the new weighing is listed, so 6 pieces and one package are added. The row applied
        ' earlier is not counted again.
        Assert.That(carica(), Iz.EqualTo(1))
        Assert.That(lotto("Pezzi", "B10002"), Iz.EqualTo(Pezzi + 6))
        Assert.That(lotto("Colli", "B10002"), Iz.EqualTo(Colli + 1))
    End Sub

    ''' <summary>
    ''' Puts order line 100001 back to 'DA PRODURRE', empties PlanetLink, runs Esporta i dati with
    ''' the given action on frmExpPlanet and gives the record of lot B10001 in IMPORT.TXT.
    ''' </summary>
    Private Function esporta(ByVal azione As Action(Of frmExpPlanet)) As String
        ' Deleting and reinserting resets the order line to 'DA PRODURRE' with nothing delivered,
        ' whatever an earlier export changed.
        esegui("DELETE FROM MovimentoOrdine WHERE IDOrdineD = 100001")
        esegui("INSERT INTO MovimentoOrdine ( IDOrdineD, IDOrdineT, Codice, QtaOrdi, QtaCons, Prezzo, Stato, FasciaPrezzo ) VALUES ( 100001, 100001, 'BL01', 4, 0, 10, 'DA PRODURRE', '10' )")
        ' Clearing the folder removes any IMPORT.TXT or IMPORT.SEM left by an earlier test, which
        ' would otherwise block the export or satisfy the checks.
        For Each nome As String In IO.Directory.GetFiles("PlanetLink")
            IO.File.Delete(nome)
        Next
        Dialoghi.Azzera()
        Dialoghi.Quando(Of frmExpPlanet)(azione)
        Avvio.FinestraPrincipale().EsportaIDatiToolStripMenuItem.PerformClick()
        ' A refused export leaves no file written by this run, so the result is Nothing.
        If Not IO.File.Exists("PlanetLink/IMPORT.TXT") Then Return Nothing
        For Each riga As String In IO.File.ReadAllLines("PlanetLink/IMPORT.TXT", Text.Encoding.GetEncoding(1252))
            ' The lot code sits right-aligned in columns 50 to 64. The length check keeps
            ' Substring within shorter lines.
            If riga.Length > 65 AndAlso riga.Substring(50, 15).Trim() = "B10001" Then Return riga
        Next
        Return Nothing
    End Function

    <Test>
    Public Sub EsportaIDati()
        Dim righe As Integer
        Dim record As String = esporta(Sub(f)
                                           ' This counts the dataset rows for the lot before
                                           ' exporting, while the form is open.
                                           righe = f.DBGestioneProduzioneDataSet.ProduzionePlanet.Select("CodiceLotto = 'B10001'").Length
                                           f.btnEsporta.PerformClick()
                                       End Sub)

        ' The export also copies the lot's label data into the labels' SQLite file.
        Assert.That(file("Etichette/Etichette.mdb", "SELECT Descrizione1 FROM Lotto WHERE CodiceLotto = 'B10001'"), Iz.EqualTo("Filetto di merluzzo"))
        Assert.That(file("Etichette/Etichette.mdb", "SELECT COUNT(*) FROM Ingredienti WHERE CodiceLotto = 'B10001'"), Iz.EqualTo(1))
        Assert.That(righe, Iz.EqualTo(1))
        Assert.That(record, Iz.Not.Null)
        Assert.That(IO.File.Exists("PlanetLink/IMPORT.SEM"), Iz.True)
        Assert.That(valore("SELECT Stato FROM MovimentoOrdine WHERE IDOrdineD = 100001"), Iz.EqualTo("IN PRODUZIONE"))
        ' The record's first 10 characters are the production order number. The order line stores
        ' it as IDProd, and ProduzionePlanet uses it as the key.
        Assert.That(valore("SELECT IDProd FROM MovimentoOrdine WHERE IDOrdineD = 100001"), Iz.EqualTo(CInt(record.Substring(0, 10))))
        Assert.That(valore("SELECT Esportata FROM ProduzionePlanet WHERE IDOrdineProduzione = " & CInt(record.Substring(0, 10))), Iz.EqualTo("ESPORTATO"))
    End Sub

    <Test>
    Public Sub IlRecordHaLarghezzeFisse()
        Dim record As String = esporta(Sub(f)
                                           ' Rows last changed long ago: the edit below dates them anew.
                                           esegui("UPDATE ProduzionePlanet SET DataMod = '20000101'")
                                           f.ProduzionePlanetTableAdapter.Fill(f.DBGestioneProduzioneDataSet.ProduzionePlanet)
                                           For Each riga As DataGridViewRow In f.GRDProduzione.Rows
                                               If riga.Cells("CodiceLotto").Value = "B10001" Then riga.Cells("LineaProduzione").Value = "Linea tre"
                                           Next
                                           f.btnEsporta.PerformClick()
                                       End Sub)

        ' Every field is padded to a fixed width, so the whole record is 1343 characters long.
        Assert.That(record.Length, Iz.EqualTo(1343))
        Assert.That(CDate(valore("SELECT DataMod FROM ProduzionePlanet WHERE IDOrdineProduzione = " & CInt(record.Substring(0, 10)))), Iz.EqualTo(Now).Within(1).Minutes)
        ' Numeric fields are right-aligned with spaces; for example, 1 in a 4-character field
        ' gives "   1".
        Assert.That(record.Substring(10, 4), Iz.EqualTo("   1"))
        Assert.That(record.Substring(14, 1), Iz.EqualTo("0"))
        Assert.That(record.Substring(15, 5), Iz.EqualTo("    3"))
        Assert.That(record.Substring(20, 15), Iz.EqualTo("BL01".PadLeft(15)))
        Assert.That(record.Substring(35, 15), Iz.EqualTo("BL01".PadLeft(15)))
        Assert.That(record.Substring(80, 13), Iz.EqualTo("8001234567890"))
        ' 10 raised by the price band (10%) and then by VAT (10%).
        Assert.That(record.Substring(93, 10), Iz.EqualTo("   12.1000"))
        Assert.That(record.Substring(103, 10), Iz.EqualTo("         2"))
        ' The expiry comes from Lotto.Scadenza, which was inserted as '30/06/2027'.
        Assert.That(record.Substring(123, 10), Iz.EqualTo("30/06/2027"))
        ' QtaOrdi 4 of the order line, written with four decimals in 10 characters.
        Assert.That(record.Substring(133, 10), Iz.EqualTo("    4.0000"))
        ' DataCongelamento '20260102' of the first ingredient, rewritten as dd/MM/yyyy.
        Assert.That(record.Substring(143, 10), Iz.EqualTo("02/01/2026"))
        Assert.That(record.Substring(153, 70), Iz.EqualTo("Filetto di merluzzo".PadLeft(70)))
        ' The value 10 fills the last 70-character field shown here, from offset 1203.
        Assert.That(record.Substring(1203, 70), Iz.EqualTo("10".PadLeft(70)))
    End Sub

    <Test>
    Public Sub ConIMPORTSEMLEsportazioneERifiutata()
        Dim record As String = esporta(Sub(f)
                                           ' Both files are written after the folder was cleared
                                           ' and while the form is open. The export then finds
                                           ' IMPORT.SEM at the moment the button is clicked.
                                           IO.File.WriteAllText("PlanetLink/IMPORT.TXT", "precedente")
                                           IO.File.WriteAllText("PlanetLink/IMPORT.SEM", "")
                                           f.btnEsporta.PerformClick()
                                       End Sub)

        Assert.That(Dialoghi.Messaggi, Has.Member("Riprovare, dati bilancia bloccati!"))
        ' The refused export leaves the earlier IMPORT.TXT untouched and the order line unchanged.
        Assert.That(IO.File.ReadAllText("PlanetLink/IMPORT.TXT"), Iz.EqualTo("precedente"))
        Assert.That(valore("SELECT Stato FROM MovimentoOrdine WHERE IDOrdineD = 100001"), Iz.EqualTo("DA PRODURRE"))
        Assert.That(valore("SELECT COUNT(*) FROM ProduzionePlanet WHERE Esportata = 'DA ESPORTARE'"), Iz.EqualTo(0))
    End Sub

End Class
