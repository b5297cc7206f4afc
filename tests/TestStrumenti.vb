Imports System.Data.SqlClient

''' <summary>
''' The main window's Strumenti and Impostazioni jobs, each run from its menu item on data made here.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class TestStrumenti

    ''' <summary>
    ''' The main window that every test drives, only through PerformClick on its menu items, so each
    ''' job runs the same way as when a user picks it.
    ''' </summary>
    Private principale As frmMain

    ''' <summary>
    ''' Runs before each test. It takes the main window from Avvio and resets Dialoghi, so messages
    ''' and answers from one test cannot reach the next. That matters for assertions such as
    ''' Iz.EqualTo({"Operazione Completata !"}), which require exactly one message.
    ''' </summary>
    <SetUp>
    Public Sub Prepara()
        principale = Avvio.FinestraPrincipale()
        Dialoghi.Azzera()
    End Sub

    ''' <summary>Runs testo on the export database, as Dati does on the program's.</summary>
    Private Shared Function Export(ByVal testo As String) As Object
        ' Each call opens its own connection from the StrCnnDBExport setting, and Using closes it
        ' when the function returns. ExecuteScalar gives the first column of the first row: a
        ' COUNT(*) returns the count, and the result of a DELETE or INSERT is ignored.
        Using cnn As New SqlConnection(GestioneProduzione.My.MySettings.Default.StrCnnDBExport)
            cnn.Open()
            Return New SqlCommand(testo, cnn).ExecuteScalar()
        End Using
    End Function

    ''' <summary>Answers the next InputBox (a plain Form under Mono) with testo.</summary>
    Private Shared Sub Digita(ByVal testo As String)
        ' Taking the input box as a plain Form means this answers the next form shown, whatever
        ' its type, and First() fails the test if that form has no TextBox. Setting DialogResult
        ' on a modal form closes it, and the program reads the text as if it had been typed.
        Dialoghi.Quando(Of Form)(Sub(f)
                                     f.Controls.OfType(Of TextBox)().First().Text = testo
                                     f.DialogResult = DialogResult.OK
                                 End Sub)
    End Sub

    '------------------------------- Strumenti -------------------------------

    <Test>
    Public Sub CaricaDatiCopiaLeTabelleDalGestionale()
        ' The fixed IDs are deleted before being inserted, so a rerun starts from the same export
        ' rows.
        Export("DELETE FROM Articoli WHERE ID = 'T9-ART'")
        Export("DELETE FROM CliFor WHERE ID = 'T9-CF'")
        Export("DELETE FROM SediClienti WHERE ID = 'T9-CF'")
        Export("DELETE FROM ArtCli WHERE IDArticolo = 'T9-ART'")
        Export("DELETE FROM Causali WHERE ID = N'T9'")
        ' These export rows are the source the job copies from. The two CliFor rows share ID
        ' 'T9-CF' and differ only in TipoUtente; the loop below checks Clienti and Fornitori
        ' separately.
        Export("INSERT INTO Articoli (ID, Descrizione, Natura, BaseUoMQty) VALUES ('T9-ART', N'Orata intera', 22413314, NULL)")
        Export("INSERT INTO CliFor (TipoUtente, ID, Descrizione) VALUES (3211264, 'T9-CF', N'Cliente T9'), (3211265, 'T9-CF', N'Fornitore T9')")
        Export("INSERT INTO SediClienti (ID, Sede, Descrizione) VALUES ('T9-CF', '01', N'Sede T9')")
        Export("INSERT INTO ArtCli (IDArticolo, IDCliente, PrzTipico) VALUES ('T9-ART', 'T9-CF', 3.5)")
        Export("INSERT INTO Causali (ID, Descrizione) VALUES (N'T9', N'Causale T9')")
        ' A local row with the same ID: the copy succeeds only when it is deleted first.
        Valore("DELETE FROM Articoli WHERE ID = 'T9-ART'")
        Valore("INSERT INTO Articoli (ID, Descrizione) VALUES ('T9-ART', N'vecchia')")
        ' Runs the load-data job, which copies the export tables into the local ones.
        principale.SToolStripMenuItem.PerformClick()
        Assert.That(Dialoghi.Messaggi, Iz.EqualTo({"Operazione Completata !"}))
        ' Each local table must hold as many rows as its _View and at least one. The table name is
        ' passed as the assertion message, so a failure names the table that was not copied.
        For Each tabella In {"Articoli", "Clienti", "Fornitori", "SediClienti", "ArtCli", "Causale"}
            Assert.That(Valore("SELECT COUNT(*) FROM " & tabella), Iz.EqualTo(Valore("SELECT COUNT(*) FROM " & tabella & "_View")).And.GreaterThan(0), tabella)
        Next
        ' The local 'vecchia' row has been replaced by the export's description, not kept beside
        ' it.
        Assert.That(Valore("SELECT Descrizione FROM Articoli WHERE ID = 'T9-ART'"), Iz.EqualTo("Orata intera"))
        ' The status strip must be hidden again once the job has ended.
        Assert.That(principale.StatusStrip1.Visible, Iz.False)
    End Sub

    <Test>
    Public Sub CaricaDatiConVistaIlleggibileNonSvuotaNulla()
        ' This local-only row shows afterwards whether the failed job emptied Articoli before it
        ' stopped.
        Valore("DELETE FROM Articoli WHERE ID = 'T9-LOC'")
        Valore("INSERT INTO Articoli (ID, Descrizione) VALUES ('T9-LOC', N'locale')")
        ' The Clienti count is read before the job, so Clienti can be checked for being unchanged
        ' after the failure.
        Dim clienti As Object = Valore("SELECT COUNT(*) FROM Clienti")
        ' The stand-in hands the statement to PostgreSQL as it is.
        Valore("ALTER VIEW Articoli_View RENAME TO Articoli_View_T9")
        ' Finally restores the view name even if the click throws, because the other load test
        ' reads Articoli_View.
        Try
            principale.SToolStripMenuItem.PerformClick()
        Finally
            Valore("ALTER VIEW Articoli_View_T9 RENAME TO Articoli_View")
        End Try
        ' Single() requires exactly one message, and it must be the load error.
        Assert.That(Dialoghi.Messaggi.Single(), Does.StartWith("Errore nel caricamento dei dati"))
        ' Both the local row and the unchanged Clienti count show that the failed job left the
        ' local tables as they were.
        Assert.That(Valore("SELECT Descrizione FROM Articoli WHERE ID = 'T9-LOC'"), Iz.EqualTo("locale"))
        Assert.That(Valore("SELECT COUNT(*) FROM Clienti"), Iz.EqualTo(clienti))
    End Sub

    ''' <summary>
    ''' Dialoghi takes the queued actions in order. The association form clicks the article search,
    ''' the article picker chooses T9-ORATA, the association form clicks the name search, the name
    ''' picker chooses Orata, and the association form associates and closes. Each step runs only
    ''' after the picker before it has returned.
    ''' </summary>
    <Test>
    Public Sub AssociaNomiArticoliCollegaIlNomeScelto()
        Valore("DELETE FROM Nomi WHERE NomeItaliano = 'Orata'")
        Valore("INSERT INTO Nomi (NomeItaliano, NomeLatino) VALUES ('Orata', 'Sparus aurata')")
        Valore("DELETE FROM Associa_Nomi_Articoli WHERE CodiceArticolo = 'T9-ORATA'")
        Valore("DELETE FROM Articoli WHERE ID = 'T9-ORATA'")
        Valore("INSERT INTO Articoli (ID, Descrizione) VALUES ('T9-ORATA', N'Orata T9')")
        ' The search buttons open the pickers, whose actions Dialoghi runs once this one has returned.
        Dialoghi.Quando(Of frmAssociaArticoli_Nomi)(Sub(f) f.btnCercaArticolo.PerformClick())
        Dialoghi.Quando(Of frmArticoli)(Sub(f)
                                            ' The row is found by its Codice cell rather than by
                                            ' position, because the grid lists every article;
                                            ' First() fails the test if T9-ORATA is missing.
                                            ' Setting CurrentCell to the row's first cell selects
                                            ' the row that btnConferma confirms.
                                            f.DBGArticoli.CurrentCell = f.DBGArticoli.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("Codice").Value) = "T9-ORATA").Cells(0)
                                            f.btnConferma.PerformClick()
                                        End Sub)
        Dialoghi.Quando(Of frmAssociaArticoli_Nomi)(Sub(f) f.btnCercaNomeItaliano.PerformClick())
        Dialoghi.Quando(Of frmNomi)(Sub(f)
                                        f.DBGNomi.CurrentCell = f.DBGNomi.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("NomeItaliano").Value) = "Orata").Cells(0)
                                        f.btnConferma.PerformClick()
                                    End Sub)
        Dialoghi.Quando(Of frmAssociaArticoli_Nomi)(Sub(f)
                                                         f.btnAssocia.PerformClick()
                                                         ' Closing the form ends its modal loop, so the menu
                                                         ' item's PerformClick returns.
                                                         f.Close()
                                                     End Sub)
        principale.AssociaNomiArticoliToolStripMenuItem.PerformClick()
        ' The concatenated query checks both columns at once. The Latin name was never typed, so
        ' it must have come from the Nomi row chosen in the picker.
        Assert.That(Valore("SELECT NomeItaliano + '|' + NomeLatino FROM Associa_Nomi_Articoli WHERE CodiceArticolo = 'T9-ORATA'"), Iz.EqualTo("Orata|Sparus aurata"))
    End Sub

    <Test>
    Public Sub CopiaDiSicurezzaScriveIlFileNellaCartella()
        ' The folder has a fixed name under the temp path. It is deleted recursively and created
        ' again, so the count below sees only the file written by this run.
        Dim cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), "copia_t9")
        If IO.Directory.Exists(cartella) Then IO.Directory.Delete(cartella, True)
        IO.Directory.CreateDirectory(cartella)
        ' The path is set before the dialog opens, and the dialog is answered OK, so the job
        ' writes into this folder.
        principale.FolderBrowserDialog1.SelectedPath = cartella
        ' Mono shows FolderBrowserDialog in a form of a private type.
        Dim finestra As Type = GetType(CommonDialog).GetNestedType("DialogForm", Reflection.BindingFlags.NonPublic)
        GetType(Dialoghi).GetMethod("Quando").MakeGenericMethod(finestra).Invoke(Nothing, {New Action(Of Form)(Sub(f) f.DialogResult = DialogResult.OK)})
        principale.BackupBaseDatiToolStripMenuItem.PerformClick()
        ' Exactly one file must match the name pattern GestioneProduzione_*.bak.
        Dim copie As String() = IO.Directory.GetFiles(cartella, "GestioneProduzione_*.bak")
        Assert.That(copie.Length, Iz.EqualTo(1))
        ' The backup's text must contain the name of a local table.
        Assert.That(IO.File.ReadAllText(copie(0)), Does.Contain("tracciabilita"))
    End Sub

    <Test>
    Public Sub AggiornaDescrizioneArticoliRaggiungeOgniTabella()
        ' All seven tables are cleared for the fixed keys first, so reruns do not pile up rows.
        Valore("DELETE FROM Articoli WHERE ID = 'T9-DESC'")
        Valore("DELETE FROM Associa_Nomi_Articoli WHERE CodiceArticolo = 'T9-DESC'")
        Valore("DELETE FROM LottoIN WHERE CodiceLotto = 'T9-DIN'")
        Valore("DELETE FROM LottoOUT WHERE CodiceLotto = 'T9-DOUT'")
        Valore("DELETE FROM Ingredienti WHERE CodiceLotto = 'T9-DOUT'")
        Valore("DELETE FROM Lotto WHERE CodiceLotto = 'T9-DOUT'")
        Valore("DELETE FROM Tracciabilita WHERE ID = 990001")
        ' Articoli holds the new description and Associa_Nomi_Articoli holds the names. Every
        ' other row starts as 'vecchia', so each assertion shows that its table was rewritten.
        Valore("INSERT INTO Articoli (ID, Descrizione) VALUES ('T9-DESC', N'Orata fresca')")
        Valore("INSERT INTO Associa_Nomi_Articoli (CodiceArticolo, NomeItaliano, NomeLatino) VALUES ('T9-DESC', 'Orata', 'Sparus aurata')")
        Valore("INSERT INTO LottoIN (CodiceLotto, CodiceArticolo, Articolo, Quantita) VALUES ('T9-DIN', 'T9-DESC', N'vecchia', 0)")
        Valore("INSERT INTO LottoOUT (CodiceLotto, CodiceArticolo, Articolo, Quantita) VALUES ('T9-DOUT', 'T9-DESC', N'vecchia', 0)")
        Valore("INSERT INTO Ingredienti (CodiceLotto, Italiano, Sequenza) VALUES ('T9-DOUT', N'vecchia', 0)")
        Valore("INSERT INTO Lotto (CodiceLotto, CodiceArticolo, DescArticolo) VALUES ('T9-DOUT', 'T9-DESC', N'vecchia')")
        Valore("INSERT INTO Tracciabilita (ID, CodiceLotto, CodiceArticolo, DescArticolo) VALUES (990001, 'T9-DOUT', 'T9-DESC', N'vecchia')")
        principale.AggiornaDecrizioniArticoliToolStripMenuItem.PerformClick()
        Assert.That(Dialoghi.Messaggi, Iz.EqualTo({"Operazione Completata !"}))
        ' LottoIN and LottoOUT get the description and both names, and Ingredienti gets only the
        ' names. Lotto stores the names in Descrizione1 and Descrizione2, and Tracciabilita gets
        ' only the description.
        Assert.That(Valore("SELECT Articolo + '|' + NomeItaliano + '|' + NomeLatino FROM LottoIN WHERE CodiceLotto = 'T9-DIN'"), Iz.EqualTo("Orata fresca|Orata|Sparus aurata"))
        Assert.That(Valore("SELECT Articolo + '|' + NomeItaliano + '|' + NomeLatino FROM LottoOUT WHERE CodiceLotto = 'T9-DOUT'"), Iz.EqualTo("Orata fresca|Orata|Sparus aurata"))
        Assert.That(Valore("SELECT Italiano + '|' + Latino FROM Ingredienti WHERE CodiceLotto = 'T9-DOUT'"), Iz.EqualTo("Orata|Sparus aurata"))
        Assert.That(Valore("SELECT DescArticolo + '|' + Descrizione1 + '|' + Descrizione2 FROM Lotto WHERE CodiceLotto = 'T9-DOUT'"), Iz.EqualTo("Orata fresca|Orata|Sparus aurata"))
        Assert.That(Valore("SELECT DescArticolo FROM Tracciabilita WHERE ID = 990001"), Iz.EqualTo("Orata fresca"))
    End Sub

    <Test>
    Public Sub RicalcolaIngredientiCopiaILottiINAssociati()
        Valore("DELETE FROM LottoIN WHERE CodiceLotto = 'T9-RIN'")
        Valore("DELETE FROM LottoOUT WHERE CodiceLotto = 'T9-ROUT'")
        Valore("DELETE FROM AssociazioneLotti WHERE CodiceLottoOUT = 'T9-ROUT'")
        Valore("DELETE FROM Ingredienti WHERE CodiceLotto = 'T9-ROUT'")
        ' One IN lot carrying origin data is linked to the OUT lot through AssociazioneLotti. The
        ' 'vecchio' ingredient row is already there, so the job must replace it rather than add to
        ' it.
        Valore("INSERT INTO LottoIN (CodiceLotto, NomeItaliano, NomeLatino, PaeseDiOrigine, ZonaFAO, Quantita) VALUES ('T9-RIN', N'Tonno', N'Thunnus albacares', 'Spagna', '27', 0)")
        Valore("INSERT INTO LottoOUT (CodiceLotto, Quantita) VALUES ('T9-ROUT', 0)")
        Valore("INSERT INTO AssociazioneLotti (CodiceLottoIN, CodiceLottoOUT, Sequenza) VALUES ('T9-RIN', 'T9-ROUT', 0)")
        Valore("INSERT INTO Ingredienti (CodiceLotto, Italiano, Sequenza) VALUES ('T9-ROUT', N'vecchio', 0)")
        principale.RicalcolaIngredientiDeiLottiOUTToolStripMenuItem.PerformClick()
        Assert.That(Dialoghi.Messaggi, Iz.EqualTo({"Operazione Completata !"}))
        ' One row: the old ingredient is gone and only the linked IN lot remains.
        Assert.That(Valore("SELECT COUNT(*) FROM Ingredienti WHERE CodiceLotto = 'T9-ROUT'"), Iz.EqualTo(1))
        ' Italiano comes from NomeItaliano, Paese from PaeseDiOrigine and Zona from ZonaFAO of the
        ' IN lot.
        Assert.That(Valore("SELECT Italiano + '|' + Paese + '|' + Zona FROM Ingredienti WHERE CodiceLotto = 'T9-ROUT'"), Iz.EqualTo("Tonno|Spagna|27"))
    End Sub

    <Test>
    Public Sub RicalcolaQuantitaLottiOUTSommaIMovimenti()
        Valore("DELETE FROM LottoOUT WHERE CodiceLotto = 'T9-QOUT'")
        Valore("DELETE FROM Movimento WHERE CodiceLottoOUT = 'T9-QOUT'")
        Valore("INSERT INTO LottoOUT (CodiceLotto, Quantita, QuantitaResidua) VALUES ('T9-QOUT', 0, 0)")
        ' There are two movements: +10 with Stato 'C' and -4 with Stato 'S'. The expected results
        ' imply that Quantita counts only the 'C' movement (10), while QuantitaResidua sums both,
        ' 10 + (-4) = 6.
        Valore("INSERT INTO Movimento (Codice, CodiceLottoIN, CodiceLottoOUT, Quantita, Stato) VALUES (990001, '', 'T9-QOUT', 10, 'C'), (990002, '', 'T9-QOUT', -4, 'S')")
        principale.RicalcolaQuantitaLottiOUTToolStripMenuItem.PerformClick()
        Assert.That(Dialoghi.Messaggi, Iz.EqualTo({"Operazione Completata !"}))
        Assert.That(Valore("SELECT Quantita FROM LottoOUT WHERE CodiceLotto = 'T9-QOUT'"), Iz.EqualTo(10))
        Assert.That(Valore("SELECT QuantitaResidua FROM LottoOUT WHERE CodiceLotto = 'T9-QOUT'"), Iz.EqualTo(6))
    End Sub

    <Test>
    Public Sub TraduzioneTerminiInserisceLeTraduzioni()
        ' Two answers are queued: Digita answers the input box asking for the term, then the
        ' translation form is filled in and confirmed.
        Valore("DELETE FROM Traduzioni WHERE [Desc] = N'Orata'")
        Digita("Orata")
        Dialoghi.Quando(Of frmAddTraduzione)(Sub(f)
                                                  f.txtDescEN.Text = "Gilt-head bream"
                                                  f.txtDescDE.Text = "Goldbrasse"
                                                  f.txtDescSP.Text = "Dorada"
                                                  f.txtDescFR.Text = "Daurade"
                                                  f.btnConferma.PerformClick()
                                              End Sub)
        principale.TraduzioneTerminiToolStripMenuItem.PerformClick()
        Assert.That(Valore("SELECT DescFR FROM Traduzioni WHERE [Desc] = N'Orata'"), Iz.EqualTo("Daurade"))
    End Sub

    <Test>
    Public Sub TraduzioneTerminiCambiaQuellaEsistente()
        ' An existing row for the term is loaded. Only the English text is changed before
        ' confirming.
        Valore("DELETE FROM Traduzioni WHERE [Desc] = N'Spigola'")
        Valore("INSERT INTO Traduzioni ([Desc], DescEN, DescDE, DescSP, DescFR) VALUES (N'Spigola', N'Bass', N'Wolfsbarsch', N'Lubina', N'Bar')")
        Digita("Spigola")
        Dialoghi.Quando(Of frmAddTraduzione)(Sub(f)
                                                  f.txtDescEN.Text = "Sea bass"
                                                  f.btnConferma.PerformClick()
                                              End Sub)
        principale.TraduzioneTerminiToolStripMenuItem.PerformClick()
        ' One row means the confirmation updated the existing translation rather than inserting a
        ' second one.
        Assert.That(Valore("SELECT COUNT(*) FROM Traduzioni WHERE [Desc] = N'Spigola'"), Iz.EqualTo(1))
        Assert.That(Valore("SELECT DescEN FROM Traduzioni WHERE [Desc] = N'Spigola'"), Iz.EqualTo("Sea bass"))
    End Sub

    <Test>
    Public Sub TraduzioneTerminiCancellaDopoLaConferma()
        Valore("DELETE FROM Traduzioni WHERE [Desc] = N'Sogliola'")
        Valore("INSERT INTO Traduzioni ([Desc], DescEN, DescDE, DescSP, DescFR) VALUES (N'Sogliola', N'Sole', N'Seezunge', N'Lenguado', N'Sole')")
        Digita("Sogliola")
        ' The click opens a MsgBox, which Dialoghi answers only once this action has returned.
        Dialoghi.Quando(Of frmAddTraduzione)(Sub(f) f.btnCancella.PerformClick())
        ' Answers Yes to the confirmation that btnCancella opens, so the row is deleted.
        Dialoghi.Rispondi(DialogResult.Yes)
        principale.TraduzioneTerminiToolStripMenuItem.PerformClick()
        Assert.That(Valore("SELECT COUNT(*) FROM Traduzioni WHERE [Desc] = N'Sogliola'"), Iz.EqualTo(0))
    End Sub

    <Test>
    Public Sub TraduzioneTerminiSenzaTermineNonApreNulla()
        ' The total count is taken first: an empty term must add and delete nothing.
        Dim righe As Object = Valore("SELECT COUNT(*) FROM Traduzioni")
        Digita("")
        principale.TraduzioneTerminiToolStripMenuItem.PerformClick()
        ' Visible is checked, rather than whether the form exists at all, because OpenForms may
        ' still list other instances.
        Assert.That(Application.OpenForms.OfType(Of frmAddTraduzione)().Any(Function(f) f.Visible), Iz.False)
        Assert.That(Valore("SELECT COUNT(*) FROM Traduzioni"), Iz.EqualTo(righe))
    End Sub

    <Test>
    Public Sub SyncMagoXPEsportaEMarcaInsieme()
        ' Code 990010 is cleared in both databases.
        Valore("DELETE FROM Movimento WHERE Codice = 990010")
        Export("DELETE FROM EXP_Movimenti WHERE Codice = 990010")
        ' Esportata starts at 0, so the row counts as not yet exported.
        Valore("INSERT INTO Movimento (Codice, CodiceLottoIN, CodiceLottoOUT, Quantita, Stato, Esportata) VALUES (990010, '', 'T9-SOUT', 5, 'C', 0)")
        ' Here (Mono) the second connection cannot join the TransactionScope, as that needs a
        ' distributed transaction: the job shows the error and disposing the scope then throws
        ' ObjectDisposedException from Mono's System.Transactions. Neither database changes.
        Try
            principale.SyncMagoXPToolStripMenuItem.PerformClick()
        Catch ex As ObjectDisposedException
        End Try
        ' Whether the transaction commits or not, exporting and marking must happen together. Both
        ' are true or both are false, so the test holds either way.
        Dim esportato As Boolean = CInt(Export("SELECT COUNT(*) FROM EXP_Movimenti WHERE Codice = 990010")) = 1
        Dim marcato As Boolean = CInt(Valore("SELECT Esportata FROM Movimento WHERE Codice = 990010")) = 1
        Assert.That(esportato, Iz.EqualTo(marcato))
        ' Exactly one message, the success message or the error, is shown in either case.
        Assert.That(Dialoghi.Messaggi.Count, Iz.EqualTo(1))
    End Sub

    '------------------------------- Impostazioni -------------------------------

    <Test>
    Public Sub StampanteEtichetteMostraQuellaCorrente()
        ' Choosing Magazzino stores LPTCorrente. Reload discards the values in memory, so a match
        ' proves the setting was saved.
        principale.MagazzinoToolStripMenuItem.PerformClick()
        ' Reload reads back what was saved for the next start.
        GestioneProduzione.My.MySettings.Default.Reload()
        Assert.That(GestioneProduzione.My.MySettings.Default.LPTCorrente, Iz.EqualTo("LPTMagazzino"))
        ' And checks both items: the two printer entries exclude each other.
        Assert.That(principale.MagazzinoToolStripMenuItem.Checked And Not principale.UfficioToolStripMenuItem.Checked, Iz.True)
        principale.UfficioToolStripMenuItem.PerformClick()
        ' This is checked without Reload, so it reads the value in memory.
        Assert.That(GestioneProduzione.My.MySettings.Default.LPTCorrente, Iz.EqualTo("LPTUfficio"))
        Assert.That(principale.UfficioToolStripMenuItem.Checked And Not principale.MagazzinoToolStripMenuItem.Checked, Iz.True)
    End Sub

    <Test>
    Public Sub PercentualeAllarmeVieneSalvata()
        ' The previous value is kept and saved again at the end, so the setting is left as it was
        ' found.
        Dim prima As Integer = GestioneProduzione.My.MySettings.Default.PercentualeAllarmeQuantitaResidua
        Digita("25")
        principale.SettaPercentualeAllarmeQuantitaResidueToolStripMenuItem.PerformClick()
        GestioneProduzione.My.MySettings.Default.Reload()
        ' The typed text "25" has been stored as the integer 25.
        Assert.That(GestioneProduzione.My.MySettings.Default.PercentualeAllarmeQuantitaResidua, Iz.EqualTo(25))
        GestioneProduzione.My.MySettings.Default.PercentualeAllarmeQuantitaResidua = prima
        GestioneProduzione.My.MySettings.Default.Save()
    End Sub

    <Test>
    Public Sub PercentualeAllarmeNonNumericaERifiutata()
        ' Nothing is saved here, so the value in memory must still equal prima.
        Dim prima As Integer = GestioneProduzione.My.MySettings.Default.PercentualeAllarmeQuantitaResidua
        Digita("dieci")
        principale.SettaPercentualeAllarmeQuantitaResidueToolStripMenuItem.PerformClick()
        ' Has.Member only requires the message to be among the messages shown, not to be the only
        ' one.
        Assert.That(Dialoghi.Messaggi, Has.Member("La percentuale deve essere un numero!"))
        Assert.That(GestioneProduzione.My.MySettings.Default.PercentualeAllarmeQuantitaResidua, Iz.EqualTo(prima))
    End Sub

End Class
