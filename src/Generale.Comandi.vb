' Builds the command objects the rest of the program runs and stores each one in a shared Generale
' field. SQL Server commands are bound to Cnn(0) or Cnn(1), OLE DB commands to two Jet connections
' whose file paths come from settings, and export inserts to a connection built from the
' StrCnnDBExport setting. Nothing is executed and no connection is opened here; each command only
' gets its text and typed, sized parameter slots, which callers fill through Value before running
' it. Each command keeps the connection object Cnn held when creaCommand ran, and any text that
' embeds Now.Year or a setting is fixed at that moment, so the routine must run after the
' connections exist.
Imports PRIRIMEXLibrary.Connessione

Partial Module Generale

    ''' <summary>
    ''' Every call replaces all the fields with new objects, including the two Jet connections, so
    ''' code still holding an earlier command keeps that command's old connection. Each parameter
    ''' gets an explicit SqlDbType or OleDbType and, for text, a size. Its type therefore does not
    ''' follow the value assigned later, and a longer string is cut to the size when sent.
    ''' Parameters declared without a size, such as the Note ones, take the length of each value.
    ''' </summary>
    Public Sub creaCommand()

        '------------ inizializzazione comandi SQL Server ----------------------------

        Generale.cmdCercaProgressivo = New SqlClient.SqlCommand("SELECT Codice, CodiceLotto, Movimento, TestataBolla, MovimentoBolla, Tracciabilita, NumeroBolla, TestataOrdine, MovimentoOrdine, NumeroOrdine, PrenConfT, PrenConfD FROM Progressivo", Cnn(1))
        ' Returns each article with its Italian and Latin names. The LEFT OUTER JOIN keeps
        ' articles that have no names, and COALESCE turns the missing names into empty Unicode
        ' strings instead of NULL, so the values can go straight into the @Italiano and @Latino
        ' slots of the updates below. An article with two name rows is returned twice.
        Generale.cmdLeggiDescArticoli = New SqlClient.SqlCommand("SELECT  Articoli.ID, Articoli.Descrizione as DescArticolo, coalesce(NomeItaliano,N'') as Italiano, coalesce(NomeLatino,N'') as Latino FROM Articoli LEFT OUTER JOIN Associa_Nomi_Articoli ON Articoli.ID = Associa_Nomi_Articoli.CodiceArticolo", Cnn(1))
        ' Ingredienti has no article column, so its rows are reached through LottoOUT by
        ' CodiceLotto and filtered on LottoOUT.CodiceArticolo. Every ingredient row of every
        ' output lot of that article is rewritten, whatever its Sequenza. Ingredients whose lot
        ' has no LottoOUT row keep their old names.
        Generale.cmdAggiornaDescArtIngredienti = New SqlClient.SqlCommand("UPDATE Ingredienti SET Ingredienti.Italiano = @Italiano, Ingredienti.Latino = @Latino FROM Ingredienti INNER JOIN LottoOUT ON Ingredienti.CodiceLotto = LottoOUT.CodiceLotto WHERE ( LottoOUT.CodiceArticolo = @CodiceArticolo )", Cnn(0))
        ' Names take up to 64 Unicode characters and article codes up to 21 single-byte
        ' characters. A longer value is cut to that length on the client before the statement
        ' reaches the server, so SQL Server never sees the overlong text.
        Generale.cmdAggiornaDescArtIngredienti.Parameters.Add("@Italiano", SqlDbType.NVarChar, 64)
        Generale.cmdAggiornaDescArtIngredienti.Parameters.Add("@Latino", SqlDbType.NVarChar, 64)
        Generale.cmdAggiornaDescArtIngredienti.Parameters.Add("@CodiceArticolo", SqlDbType.VarChar, 21)
        ' Unlike the other description updates, this one also sets DescArticolo from the article
        ' description. The two names go to Descrizione1 and Descrizione2, and every Lotto row with
        ' the given article code is changed.
        Generale.cmdAggiornaDescArtLotto = New SqlClient.SqlCommand("UPDATE Lotto SET DescArticolo = @DescArticolo, Descrizione1 = @Italiano, Descrizione2 = @Latino WHERE ( CodiceArticolo = @CodiceArticolo ) ", Cnn(0))
        Generale.cmdAggiornaDescArtLotto.Parameters.Add("@DescArticolo", SqlDbType.NVarChar, 64)
        Generale.cmdAggiornaDescArtLotto.Parameters.Add("@Italiano", SqlDbType.NVarChar, 64)
        Generale.cmdAggiornaDescArtLotto.Parameters.Add("@Latino", SqlDbType.NVarChar, 64)
        Generale.cmdAggiornaDescArtLotto.Parameters.Add("@CodiceArticolo", SqlDbType.VarChar, 21)
        ' Takes the same four values as the Lotto update, but LottoIN keeps the description in
        ' Articolo and the names in NomeItaliano and NomeLatino. The WHERE clause tests only the
        ' article code, so every input lot of the article is rewritten, including lots with Chiuso
        ' set.
        Generale.cmdAggiornaDescArtLottoIN = New SqlClient.SqlCommand("UPDATE LottoIN SET Articolo = @DescArticolo, NomeItaliano = @Italiano, NomeLatino = @Latino WHERE ( CodiceArticolo = @CodiceArticolo ) ", Cnn(0))
        Generale.cmdAggiornaDescArtLottoIN.Parameters.Add("@DescArticolo", SqlDbType.NVarChar, 64)
        Generale.cmdAggiornaDescArtLottoIN.Parameters.Add("@Italiano", SqlDbType.NVarChar, 64)
        Generale.cmdAggiornaDescArtLottoIN.Parameters.Add("@Latino", SqlDbType.NVarChar, 64)
        Generale.cmdAggiornaDescArtLottoIN.Parameters.Add("@CodiceArticolo", SqlDbType.VarChar, 21)
        ' Mirrors the LottoIN update for output lots with an identical parameter set, so a caller
        ' can assign the same four values to both commands.
        Generale.cmdAggiornaDescArtLottoOUT = New SqlClient.SqlCommand("UPDATE LottoOUT SET Articolo = @DescArticolo, NomeItaliano = @Italiano, NomeLatino = @Latino WHERE ( CodiceArticolo = @CodiceArticolo ) ", Cnn(0))
        Generale.cmdAggiornaDescArtLottoOUT.Parameters.Add("@DescArticolo", SqlDbType.NVarChar, 64)
        Generale.cmdAggiornaDescArtLottoOUT.Parameters.Add("@Italiano", SqlDbType.NVarChar, 64)
        Generale.cmdAggiornaDescArtLottoOUT.Parameters.Add("@Latino", SqlDbType.NVarChar, 64)
        Generale.cmdAggiornaDescArtLottoOUT.Parameters.Add("@CodiceArticolo", SqlDbType.VarChar, 21)
        ' Tracciabilita receives only the description, and its slot is 50 characters wide instead
        ' of 64. A 60-character description is therefore stored here cut to its first 50, while
        ' the lot tables keep all 60.
        Generale.cmdAggiornaDescArtTracciabilita = New SqlClient.SqlCommand("UPDATE Tracciabilita SET DescArticolo = @DescArticolo WHERE ( CodiceArticolo = @CodiceArticolo ) ", Cnn(0))
        Generale.cmdAggiornaDescArtTracciabilita.Parameters.Add("@DescArticolo", SqlDbType.NVarChar, 50)
        Generale.cmdAggiornaDescArtTracciabilita.Parameters.Add("@CodiceArticolo", SqlDbType.VarChar, 21)
        ' Looks up one translation row by its base text. Desc is bracketed because DESC is a
        ' reserved word in T-SQL, and without the brackets the statement would not parse; every
        ' Traduzioni statement below needs the same brackets.
        Generale.cmdLegTermine = New SqlClient.SqlCommand("SELECT [Desc], DescEN, DescDE, DescSP, DescFR FROM Traduzioni WHERE ( [Desc] = @Desc ) ", Cnn(0))
        Generale.cmdLegTermine.Parameters.Add(New SqlClient.SqlParameter("@Desc", SqlDbType.NVarChar, 255))
        ' Deleting a key that is not present affects zero rows and raises no error, so a return
        ' value of 0 from ExecuteNonQuery is the only sign of it.
        Generale.cmdDelTermine = New SqlClient.SqlCommand("DELETE FROM Traduzioni WHERE ( [Desc] = @Desc ) ", Cnn(0))
        Generale.cmdDelTermine.Parameters.Add(New SqlClient.SqlParameter("@Desc", SqlDbType.NVarChar, 255))
        ' Rewrites all four translations of an existing term at once but never the key itself, so
        ' renaming a term takes a delete and an insert. When no row has the key, zero rows change
        ' and nothing is created.
        Generale.cmdModTermine = New SqlClient.SqlCommand("UPDATE Traduzioni SET DescEN = @DescEN, DescDE = @DescDE, DescSP = @DescSP, DescFR = @DescFR  WHERE ( [Desc] = @Desc ) ", Cnn(0))
        Generale.cmdModTermine.Parameters.Add(New SqlClient.SqlParameter("@DescEN", SqlDbType.NVarChar, 255))
        Generale.cmdModTermine.Parameters.Add(New SqlClient.SqlParameter("@DescDE", SqlDbType.NVarChar, 255))
        Generale.cmdModTermine.Parameters.Add(New SqlClient.SqlParameter("@DescSP", SqlDbType.NVarChar, 255))
        Generale.cmdModTermine.Parameters.Add(New SqlClient.SqlParameter("@DescFR", SqlDbType.NVarChar, 255))
        Generale.cmdModTermine.Parameters.Add(New SqlClient.SqlParameter("@Desc", SqlDbType.NVarChar, 255))
        ' Adds a term with its four translations. The statement does not look for an existing row,
        ' so whether a repeated key is refused depends only on the constraints of Traduzioni.
        Generale.cmdInsTermine = New SqlClient.SqlCommand("INSERT INTO Traduzioni ( [Desc], DescEN, DescDE, DescSP, DescFR ) VALUES ( @Desc, @DescEN, @DescDE, @DescSP, @DescFR ) ", Cnn(0))
        Generale.cmdInsTermine.Parameters.Add(New SqlClient.SqlParameter("@Desc", SqlDbType.NVarChar, 255))
        Generale.cmdInsTermine.Parameters.Add(New SqlClient.SqlParameter("@DescEN", SqlDbType.NVarChar, 255))
        Generale.cmdInsTermine.Parameters.Add(New SqlClient.SqlParameter("@DescDE", SqlDbType.NVarChar, 255))
        Generale.cmdInsTermine.Parameters.Add(New SqlClient.SqlParameter("@DescSP", SqlDbType.NVarChar, 255))
        Generale.cmdInsTermine.Parameters.Add(New SqlClient.SqlParameter("@DescFR", SqlDbType.NVarChar, 255))


        '------------ inizializzazione comandi ACCESS --------------------------------

        Generale.ConDBEtichette = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Settings.PathDBEtichette & ";User Id=;Password=;")
        ' Only the connection objects are created here. ExecuteReader and ExecuteNonQuery on the
        ' Jet commands below need the connection already open, while a DataAdapter opens and
        ' closes it by itself. The two connections point at separate files, so a command on one
        ' cannot reach the tables of the other.
        Generale.ConDBTracciabilita = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Settings.PathDBTracciabilita & ";User Id=;Password=;")

        '---------------------------- Ingredienti -----------------------------------------------------

        Generale.cmdASCancellaIngredienti = New System.Data.OleDb.OleDbCommand("DELETE FROM Ingredienti", Generale.ConDBEtichette)
        ' The Jet OLE DB provider binds parameters by position, not by name, so the @names in the
        ' text are only placeholders. The nine Add calls must stay in exactly the order of the
        ' VALUES list; reordering or inserting one shifts every later value into the wrong column.
        ' cmdASCancellaIngredienti deletes every row with no condition, so running it before these
        ' inserts leaves the file holding only the rows inserted afterwards.
        Generale.cmdASAggiungiRigaIngredienti = New System.Data.OleDb.OleDbCommand("INSERT INTO Ingredienti ( CodiceLotto, Italiano, Latino, Paese, Zona, Metodo, DataCongelamento, Congelatore, Sequenza ) VALUES( @CodiceLotto, @Italiano, @Latino, @Paese, @Zona, @Metodo, @DataCongelamento, @Congelatore, @Sequenza ) ", Generale.ConDBEtichette)
        Generale.cmdASAggiungiRigaIngredienti.Parameters.Add(New System.Data.OleDb.OleDbParameter("@CodiceLotto", System.Data.OleDb.OleDbType.VarChar, 50))
        Generale.cmdASAggiungiRigaIngredienti.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Italiano", System.Data.OleDb.OleDbType.VarChar, 64))
        Generale.cmdASAggiungiRigaIngredienti.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Latino", System.Data.OleDb.OleDbType.VarChar, 64))
        Generale.cmdASAggiungiRigaIngredienti.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Paese", System.Data.OleDb.OleDbType.VarChar, 64))
        Generale.cmdASAggiungiRigaIngredienti.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Zona", System.Data.OleDb.OleDbType.VarChar, 64))
        Generale.cmdASAggiungiRigaIngredienti.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Metodo", System.Data.OleDb.OleDbType.VarChar, 64))
        ' In the Jet file the freezing date is sent as text of up to 64 characters, whereas
        ' cmdAggiungiIngrediente sends it to SQL Server as a DateTime. A caller copying a row
        ' between the two must convert it, and the text is stored exactly as that caller formatted
        ' it.
        Generale.cmdASAggiungiRigaIngredienti.Parameters.Add(New System.Data.OleDb.OleDbParameter("@DataCongelamento", System.Data.OleDb.OleDbType.VarChar, 64))
        Generale.cmdASAggiungiRigaIngredienti.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Congelatore", System.Data.OleDb.OleDbType.VarChar, 64))
        ' Sequenza is the only non-text slot of this insert. OleDbType.Integer is a 32-bit value,
        ' so it needs a whole number within the Int32 range.
        Generale.cmdASAggiungiRigaIngredienti.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Sequenza", System.Data.OleDb.OleDbType.Integer))

        '-------------------------- Lotto ------------------------------------------

        Generale.cmdASCancellaLotto = New System.Data.OleDb.OleDbCommand("DELETE FROM Lotto", Generale.ConDBEtichette)
        ' Writes one label row to the Jet Lotto table. As with the ingredients, the thirteen
        ' parameters are bound by position, so their Add order must match the VALUES list.
        ' cmdASCancellaLotto empties the table unconditionally, which makes it the step that
        ' removes earlier labels before new rows go in.
        Generale.cmdASAggiungiRigaLotto = New System.Data.OleDb.OleDbCommand("INSERT INTO Lotto ( CodiceLotto, CodiceArticolo, Descrizione1, Descrizione2, Prezzo, Stato, Produzione, Etichetta, Temperatura, Additivi, Scadenza, Glassatura, ScadenzaDecongelato ) VALUES( @CodiceLotto, @CodiceArticolo, @Descrizione1, @Descrizione2, @Prezzo, @Stato, @Produzione, @Etichetta, @Temperatura, @Additivi, @Scadenza, @Glassatura, @ScadenzaDecongelato )", Generale.ConDBEtichette)
        Generale.cmdASAggiungiRigaLotto.Parameters.Add(New System.Data.OleDb.OleDbParameter("@CodiceLotto", System.Data.OleDb.OleDbType.VarChar, 50))
        Generale.cmdASAggiungiRigaLotto.Parameters.Add(New System.Data.OleDb.OleDbParameter("@CodiceArticolo", System.Data.OleDb.OleDbType.VarChar, 21))
        Generale.cmdASAggiungiRigaLotto.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Descrizione1", System.Data.OleDb.OleDbType.VarChar, 64))
        Generale.cmdASAggiungiRigaLotto.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Descrizione2", System.Data.OleDb.OleDbType.VarChar, 64))
        ' OleDbType.Currency maps to a fixed-point decimal value, so the price is not stored as a
        ' floating number. Etichetta, two slots later, is the only other non-text slot.
        Generale.cmdASAggiungiRigaLotto.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Prezzo", System.Data.OleDb.OleDbType.Currency))
        Generale.cmdASAggiungiRigaLotto.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Stato", System.Data.OleDb.OleDbType.VarChar, 64))
        Generale.cmdASAggiungiRigaLotto.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Produzione", System.Data.OleDb.OleDbType.VarChar, 64))
        Generale.cmdASAggiungiRigaLotto.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Etichetta", System.Data.OleDb.OleDbType.Integer))
        Generale.cmdASAggiungiRigaLotto.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Temperatura", System.Data.OleDb.OleDbType.VarChar, 64))
        Generale.cmdASAggiungiRigaLotto.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Additivi", System.Data.OleDb.OleDbType.VarChar, 64))
        Generale.cmdASAggiungiRigaLotto.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Scadenza", System.Data.OleDb.OleDbType.VarChar, 64))
        Generale.cmdASAggiungiRigaLotto.Parameters.Add(New System.Data.OleDb.OleDbParameter("@Glassatura", System.Data.OleDb.OleDbType.VarChar, 64))
        Generale.cmdASAggiungiRigaLotto.Parameters.Add(New System.Data.OleDb.OleDbParameter("@ScadenzaDecongelato", System.Data.OleDb.OleDbType.VarChar, 64))

        '-------------------------- Tabella 1 --------------------------------------

        Generale.cmdASLeggiTabella1 = New System.Data.OleDb.OleDbCommand("SELECT CodiceLotto, CodiceArticolo, DescArticolo, TotalePezzi, TotalePeso, TotaleImporto, Data, Ora FROM Tabella1", Generale.ConDBTracciabilita)
        ' The three Tabella1 commands move counting data out of the Jet file: cmdASLeggiTabella1
        ' reads every row, cmdAggiungiTabella1 writes one row to Tracciabilita on SQL Server, and
        ' this command deletes every row of Tabella1. Running this delete before the rows have
        ' been written on the SQL side would lose them, because no other copy exists.
        Generale.cmdASCancellaTabella1 = New System.Data.OleDb.OleDbCommand("DELETE FROM Tabella1", Generale.ConDBTracciabilita)
        ' Except for ID and Carica, every value goes in as VarChar(50), totals and date included,
        ' so Tracciabilita holds them as text. The aggregate queries below cast TotalePezzi and
        ' TotalePeso back to numbers and parse Data by character position. The Ora column read
        ' from Tabella1 has no slot here, and TotaleColli and Carica have no counterpart in that
        ' read.
        Generale.cmdAggiungiTabella1 = New SqlClient.SqlCommand("INSERT INTO Tracciabilita ( ID, CodiceLotto, CodiceArticolo, DescArticolo, TotalePezzi, TotalePeso, TotaleImporto, Data, TotaleColli, Carica ) VALUES ( @ID, @CodiceLotto, @CodiceArticolo, @DescArticolo, @TotalePezzi, @TotalePeso, @TotaleImporto, @Data, @TotaleColli, @Carica )", Cnn(0))
        ' The caller supplies ID; the statement does not generate it. The Calcola and
        ' LeggiTracciabilita queries pick rows whose ID is greater than a given value, so new rows
        ' are seen only if their IDs keep growing.
        Generale.cmdAggiungiTabella1.Parameters.Add(New SqlClient.SqlParameter("@ID", SqlDbType.Int))
        Generale.cmdAggiungiTabella1.Parameters.Add(New SqlClient.SqlParameter("@CodiceLotto", SqlDbType.VarChar, 50))
        Generale.cmdAggiungiTabella1.Parameters.Add(New SqlClient.SqlParameter("@CodiceArticolo", SqlDbType.VarChar, 50))
        Generale.cmdAggiungiTabella1.Parameters.Add(New SqlClient.SqlParameter("@DescArticolo", SqlDbType.VarChar, 50))
        Generale.cmdAggiungiTabella1.Parameters.Add(New SqlClient.SqlParameter("@TotalePezzi", SqlDbType.VarChar, 50))
        Generale.cmdAggiungiTabella1.Parameters.Add(New SqlClient.SqlParameter("@TotalePeso", SqlDbType.VarChar, 50))
        Generale.cmdAggiungiTabella1.Parameters.Add(New SqlClient.SqlParameter("@TotaleImporto", SqlDbType.VarChar, 50))
        Generale.cmdAggiungiTabella1.Parameters.Add(New SqlClient.SqlParameter("@Data", SqlDbType.VarChar, 50))
        Generale.cmdAggiungiTabella1.Parameters.Add(New SqlClient.SqlParameter("@TotaleColli", SqlDbType.VarChar, 50))
        ' Only rows with Carica = 1 enter the piece and weight totals of the Calcola queries and
        ' the colli report. A row written with 0 is kept in the table but left out of those sums.
        Generale.cmdAggiungiTabella1.Parameters.Add(New SqlClient.SqlParameter("@Carica", SqlDbType.Bit))

        ' Totals the Tracciabilita rows after a given ID and flagged Carica = 1, per lot. Pieces
        ' are cast from text to int, weight to real, and Colli is the number of rows. A lot with
        ' TotalePezzi '4', '4', NULL and TotalePeso '2.5', '2.5', '1' gives Pezzi 8, Peso 6 and
        ' Colli 3. A piece or weight text that does not convert, such as '2,5' with a comma, makes
        ' the whole query fail.
        Generale.cmdCalcola_Pezzi_Colli = New SqlClient.SqlCommand("SELECT CodiceLotto, SUM(CAST(COALESCE(TotalePezzi, 0) AS int)) AS Pezzi, SUM(COALESCE(CAST(TotalePeso AS real), 0)) AS Peso, COUNT(ID) AS Colli FROM Tracciabilita WHERE ( ID > @ID AND Carica = 1 ) GROUP BY CodiceLotto", Cnn(0))
        Generale.cmdCalcola_Pezzi_Colli.Parameters.Add("@ID", SqlDbType.Int)
        ' Uses the same grouping as cmdCalcola_Pezzi_Colli, but Colli sums the TotaleColli column
        ' instead of counting rows. Rows with TotaleColli '2', '2' and '1' give 5 here and 3
        ' there. A row with NULL TotaleColli adds 0 here but still counts as 1 there.
        Generale.cmdCalcola_Pezzi_Colli_PlanetLink = New SqlClient.SqlCommand("SELECT CodiceLotto, SUM(CAST(COALESCE (TotalePezzi, 0) AS int)) AS Pezzi, SUM(COALESCE (CAST(TotalePeso AS real), 0)) AS Peso, SUM(CAST(COALESCE (TotaleColli, 0) AS int)) AS Colli FROM Tracciabilita WHERE ( ( ID > @ID )  AND ( Carica = 1 ) ) GROUP BY CodiceLotto", Cnn(0))
        Generale.cmdCalcola_Pezzi_Colli_PlanetLink.Parameters.Add("@ID", SqlDbType.Int)
        ' Adds to the stored counters instead of overwriting them, so running it twice with the
        ' same totals doubles them, and a negative value subtracts. If Pezzi or Colli is NULL in
        ' the row, NULL plus a number stays NULL in SQL, so that counter does not grow.
        Generale.cmdModifica_Pezzi_Colli_LottoOUT = New SqlClient.SqlCommand("UPDATE LottoOUT SET Pezzi = Pezzi + @Pezzi, Colli = Colli + @Colli  WHERE ( CodiceLotto = @CodiceLotto ) ", Cnn(0))
        Generale.cmdModifica_Pezzi_Colli_LottoOUT.Parameters.Add("@Pezzi", SqlDbType.Int)
        Generale.cmdModifica_Pezzi_Colli_LottoOUT.Parameters.Add("@Colli", SqlDbType.Int)
        Generale.cmdModifica_Pezzi_Colli_LottoOUT.Parameters.Add("@CodiceLotto", SqlDbType.VarChar, 50)
        ' Lists the Tracciabilita rows after a given ID, including those with Carica = 0. Rows are
        ' ordered by lot so each lot's rows come together, with no further order inside a lot.
        Generale.cmdLeggiTracciabilita = New SqlClient.SqlCommand("SELECT ID, Carica, CodiceLotto, CodiceArticolo, DescArticolo, TotalePezzi, TotalePeso, TotaleImporto, Data  FROM Tracciabilita WHERE ( ID > @ID ) ORDER BY CodiceLotto", Cnn(0))
        Generale.cmdLeggiTracciabilita.Parameters.Add("@ID", SqlDbType.Int)

        '-----------------------------------------------------------------------------------------------

        Generale.cmdTrovaSconto_ArtCli = New SqlClient.SqlCommand("SELECT PrzTipico, Sconto1, Sconto2 FROM ArtCli WHERE ( IDArticolo = @IDArticolo AND IDCliente = @IDCliente )", Cnn(0))
        ' cmdTrovaSconto_ArtCli reads the typical price and two discounts agreed for one article
        ' and one customer; with no agreement row the reader is empty. The key sizes, 21 for
        ' articles and 12 for customers, match most other parameters that carry these codes.
        Generale.cmdTrovaSconto_ArtCli.Parameters.Add(New SqlClient.SqlParameter("@IDArticolo", SqlDbType.VarChar, 21))
        Generale.cmdTrovaSconto_ArtCli.Parameters.Add(New SqlClient.SqlParameter("@IDCliente", SqlDbType.VarChar, 12))
        ' Reads the customer-level discounts ScontoTip1 and ScontoTip2 from Clienti. It ignores
        ' articles, so the same two values come back for every article of that customer.
        Generale.cmdTrovaSconto_Cli = New SqlClient.SqlCommand("SELECT ScontoTip1, ScontoTip2 FROM Clienti WHERE ( ID = @IDCliente )", Cnn(0))
        Generale.cmdTrovaSconto_Cli.Parameters.Add(New SqlClient.SqlParameter("@IDCliente", SqlDbType.VarChar, 12))

        '-------------------------- Tabelle Locali --------------------------------------

        Generale.cmdTestLinkServer = New SqlClient.SqlCommand("SELECT * FROM Articoli_View ", Cnn(0))
        ' Each Cancella/Aggiorna pair below refreshes a local table from its _View. The delete
        ' empties the table, then INSERT ... SELECT copies the whole view. The delete must run
        ' first; an insert on a filled table would add every row a second time or stop on a
        ' duplicate key. Between the two statements the table is empty, and it stays empty if the
        ' insert fails outside a transaction. cmdTestLinkServer only reads Articoli_View and
        ' changes nothing.
        Generale.cmdCancellaTabArticoli = New SqlClient.SqlCommand("DELETE FROM Articoli", Cnn(0))
        ' Replaces a missing BaseUoMQty with 1, so copied articles never carry a NULL unit
        ' quantity. BasePrice and the other columns are copied as they are, NULLs included.
        Generale.cmdAggiornaTabArticoli = New SqlClient.SqlCommand("INSERT INTO Articoli ( ID, Descrizione, Natura, CodIVA, Categoria, SaleBarCode, BaseUoM, BaseUoMQty, BasePrice ) " & _
                                                                    "SELECT ID, Descrizione, Natura, CodIVA, Categoria, SaleBarCode, BaseUoM, coalesce(BaseUoMQty,1), BasePrice FROM Articoli_View ", Cnn(0))
        ' Refreshes customers the same way, copying eleven columns from Clienti_View, including
        ' the two typical discounts that cmdTrovaSconto_Cli reads.
        Generale.cmdCancellaTabClienti = New SqlClient.SqlCommand("DELETE FROM Clienti", Cnn(0))
        Generale.cmdAggiornaTabClienti = New SqlClient.SqlCommand("INSERT INTO Clienti ( ID, Descrizione, Indirizzo, Cap, Citta, Provincia, Telefono1, Fax, ScontoTip1, ScontoTip2, IVA ) " & _
                                                                    "SELECT ID, Descrizione, Indirizzo, Cap, Citta, Provincia, Telefono1, Fax, ScontoTip1, ScontoTip2, IVA FROM Clienti_View ", Cnn(0))
        ' Suppliers use exactly the customers' column list, discounts and IVA included, copied
        ' from Fornitori_View into Fornitori.
        Generale.cmdCancellaTabFornitori = New SqlClient.SqlCommand("DELETE FROM Fornitori", Cnn(0))
        Generale.cmdAggiornaTabFornitori = New SqlClient.SqlCommand("INSERT INTO Fornitori ( ID, Descrizione, Indirizzo, Cap, Citta, Provincia, Telefono1, Fax, ScontoTip1, ScontoTip2, IVA ) " & _
                                                                    "SELECT ID, Descrizione, Indirizzo, Cap, Citta, Provincia, Telefono1, Fax, ScontoTip1, ScontoTip2, IVA FROM Fornitori_View", Cnn(0))
        ' Customer sites carry a Sede code next to the customer ID, so one customer can own
        ' several rows. The site readers below select by ID alone or by ID and Sede.
        Generale.cmdCancellaTabSediClienti = New SqlClient.SqlCommand("DELETE FROM SediClienti", Cnn(0))
        Generale.cmdAggiornaTabSediClienti = New SqlClient.SqlCommand("INSERT INTO SediClienti ( ID, Descrizione, Indirizzo, Cap, Citta, Provincia, Telefono1, Fax, Sede ) " & _
                                                                    "SELECT ID, Descrizione, Indirizzo, Cap, Citta, Provincia, Telefono1, Fax, Sede FROM SediClienti_View ", Cnn(0))
        ' The customer-article table that cmdTrovaSconto_ArtCli reads is rebuilt whole, so a row
        ' missing from ArtCli_View disappears locally after the refresh.
        Generale.cmdCancellaTabArtCli = New SqlClient.SqlCommand("DELETE FROM ArtCli", Cnn(0))
        Generale.cmdAggiornaTabArtCli = New SqlClient.SqlCommand("INSERT INTO ArtCli ( IDArticolo, IDCliente, PrzTipico, Sconto1, Sconto2 ) " & _
                                                                    "SELECT IDArticolo, IDCliente, PrzTipico, Sconto1, Sconto2 FROM ArtCli_View ", Cnn(0))
        ' Causale holds only ID and Descrizione and is refreshed like the other tables.
        Generale.cmdCancellaTabCausale = New SqlClient.SqlCommand("DELETE FROM Causale", Cnn(0))
        Generale.cmdAggiornaTabCausale = New SqlClient.SqlCommand("INSERT INTO Causale ( ID, Descrizione ) " & _
                                                                    "SELECT ID, Descrizione FROM Causale_View ", Cnn(0))

        '-----------------------------------------------------------------------------------------------

        Generale.cmdLeggiSediCliente = New SqlClient.SqlCommand("SELECT Descrizione, Citta, Indirizzo, Cap, Provincia, Telefono1, Fax, Sede FROM SediClienti WHERE ( ID = @Codice )", Cnn(0))
        ' Returns every site of one customer, which can be zero rows or many.
        Generale.cmdLeggiSediCliente.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.VarChar, 12))
        ' Narrows the site query to one site using the 8-character Sede code. An empty reader
        ' means the customer-site pair does not exist in SediClienti.
        Generale.cmdLeggiSedeCliente = New SqlClient.SqlCommand("SELECT Descrizione, Citta, Indirizzo, Cap, Provincia, Telefono1, Fax, Sede FROM SediClienti WHERE ( ID = @Codice AND Sede = @Sede )", Cnn(0))
        Generale.cmdLeggiSedeCliente.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.VarChar, 12))
        Generale.cmdLeggiSedeCliente.Parameters.Add(New SqlClient.SqlParameter("@Sede", SqlDbType.VarChar, 8))

        '---------------------------- Planet ------------------------------------------------------------

        Generale.cmdLeggiTipoProduzione = New SqlClient.SqlCommand("SELECT riga1, riga2, etichetta FROM TipologiaProduzione WHERE ( ID = @ID )", Cnn(1))
        ' cmdLeggiTipoProduzione reads the two text lines and the label number of one production
        ' type through Cnn(1). cmdLeggiTemperatura, further down, reads temperatura from the same
        ' table by the same ID through Cnn(0).
        Generale.cmdLeggiTipoProduzione.Parameters.Add(New SqlClient.SqlParameter("@ID", SqlDbType.Int))
        ' Returns one row per input lot linked to the output lot through AssociazioneLotti. Every
        ' column gets a LottoOUT_ or LottoIN_ prefix because both tables have columns such as
        ' CodiceLotto, Quantita and Note, and without distinct names a reader or report could not
        ' tell them apart. The inner joins drop links whose lot row is missing, so an output lot
        ' with no linked input lot returns no rows rather than a row with empty input fields.
        Generale.cmdRptSchedaProdotto = New SqlClient.SqlCommand("SELECT " & _
                                                                    "LottoOUT.CodiceLotto AS LottoOUT_CodiceLotto, " & _
                                                                    "LottoOUT.CodiceArticolo AS LottoOUT_CodiceArticolo, " & _
                                                                    "LottoOUT.Articolo AS LottoOUT_Articolo, " & _
                                                                    "LottoOUT.NomeItaliano AS LottoOUT_NomeItaliano, " & _
                                                                    "LottoOUT.NomeLatino AS LottoOUT_NomeLatino, " & _
                                                                    "LottoOUT.DataScadenza AS LottoOUT_DataScadenza, " & _
                                                                    "LottoOUT.DataProduzione AS LottoOUT_DataProduzione, " & _
                                                                    "LottoOUT.Quantita AS LottoOUT_Quantita, " & _
                                                                    "LottoOUT.Prezzo AS LottoOUT_Prezzo, " & _
                                                                    "LottoOUT.Colli AS LottoOUT_Colli, " & _
                                                                    "LottoOUT.QuantitaResidua AS LottoOUT_QuantitaResidua, " & _
                                                                    "LottoOUT.Note AS LottoOUT_Note, " & _
                                                                    "LottoOUT.TipologiaProduzione AS LottoOUT_TipologiaProduzione, " & _
                                                                    "LottoIN.CodiceLotto AS LottoIN_CodiceLotto, " & _
                                                                    "LottoIN.CodiceArticolo AS LottoIN_CodiceArticolo, " & _
                                                                    "LottoIN.Articolo AS LottoIN_Articolo, " & _
                                                                    "LottoIN.NomeItaliano AS LottoIN_NomeItaliano, " & _
                                                                    "LottoIN.NomeLatino AS LottoIN_NomeLatino, " & _
                                                                    "LottoIN.NomeVariante AS LottoIN_NomeVariante, " & _
                                                                    "LottoIN.MetodoCattura AS LottoIN_MetodoCattura, " & _
                                                                    "LottoIN.Finitura AS LottoIN_Finitura, " & _
                                                                    "LottoIN.Taglia AS LottoIN_Taglia, " & _
                                                                    "LottoIN.StatoFisico AS LottoIN_StatoFisico, " & _
                                                                    "LottoIN.TipoCongelamento AS LottoIN_TipoCongelamento, " & _
                                                                    "LottoIN.ZonaFAO AS LottoIN_ZonaFAO, " & _
                                                                    "LottoIN.DataScadenza AS LottoIN_DataScadenza, " & _
                                                                    "LottoIN.PaeseDiOrigine AS LottoIN_PaeseDiOrigine, " & _
                                                                    "LottoIN.CodiceFornitore AS LottoIN_CodiceFornitore, " & _
                                                                    "LottoIN.Fornitore AS LottoIN_Fornitore, " & _
                                                                    "LottoIN.DDTFornitore AS LottoIN_DDTFornitore, " & _
                                                                    "LottoIN.LottoFornitore AS LottoIN_LottoFornitore, " & _
                                                                    "LottoIN.DataArrivo AS LottoIN_DataArrivo, " & _
                                                                    "LottoIN.Quantita AS LottoIN_Quantita, " & _
                                                                    "LottoIN.Prezzo AS LottoIN_Prezzo, " & _
                                                                    "LottoIN.Colli AS LottoIN_Colli, " & _
                                                                    "LottoIN.Note AS LottoIN_Note, " & _
                                                                    "LottoIN.QuantitaResidua AS LottoIN_QuantitaResidua " & _
                                                                    "FROM AssociazioneLotti INNER JOIN LottoIN ON AssociazioneLotti.CodiceLottoIN = LottoIN.CodiceLotto " & _
                                                                    "INNER JOIN LottoOUT ON AssociazioneLotti.CodiceLottoOUT = LottoOUT.CodiceLotto " & _
                                                                    "WHERE (LottoOUT.CodiceLotto = @CodiceLottoOUT)", Cnn(0))
        ' The output lot code is 50 characters wide, the size used for lot codes in nearly every
        ' command here.
        Generale.cmdRptSchedaProdotto.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))
        ' Returns the same joined columns as cmdRptSchedaProdotto plus Pezzi and Sequenza, but for
        ' every output lot produced within a date range instead of one lot code.
        Generale.cmdRptSchedaProdotto1 = New SqlClient.SqlCommand("SELECT " & _
                                                                    "LottoOUT.Pezzi, " & _
                                                                    "LottoOUT.CodiceLotto AS LottoOUT_CodiceLotto, " & _
                                                                    "LottoOUT.CodiceArticolo AS LottoOUT_CodiceArticolo, " & _
                                                                    "LottoOUT.Articolo AS LottoOUT_Articolo, " & _
                                                                    "LottoOUT.NomeItaliano AS LottoOUT_NomeItaliano, " & _
                                                                    "LottoOUT.NomeLatino AS LottoOUT_NomeLatino," & _
                                                                    "LottoOUT.DataScadenza AS LottoOUT_DataScadenza, " & _
                                                                    "LottoOUT.DataProduzione AS LottoOUT_DataProduzione, " & _
                                                                    "LottoOUT.Quantita AS LottoOUT_Quantita, " & _
                                                                    "LottoOUT.Prezzo AS LottoOUT_Prezzo, " & _
                                                                    "LottoOUT.Colli AS LottoOUT_Colli, " & _
                                                                    "LottoOUT.QuantitaResidua AS LottoOUT_QuantitaResidua, " & _
                                                                    "LottoOUT.Note AS LottoOUT_Note, " & _
                                                                    "LottoOUT.TipologiaProduzione AS LottoOUT_TipologiaProduzione, " & _
                                                                    "LottoIN.CodiceLotto AS LottoIN_CodiceLotto, " & _
                                                                    "LottoIN.CodiceArticolo AS LottoIN_CodiceArticolo, " & _
                                                                    "LottoIN.Articolo AS LottoIN_Articolo, " & _
                                                                    "LottoIN.NomeItaliano AS LottoIN_NomeItaliano, " & _
                                                                    "LottoIN.NomeLatino AS LottoIN_NomeLatino, " & _
                                                                    "LottoIN.NomeVariante AS LottoIN_NomeVariante, " & _
                                                                    "LottoIN.MetodoCattura AS LottoIN_MetodoCattura, " & _
                                                                    "LottoIN.Finitura AS LottoIN_Finitura, " & _
                                                                    "LottoIN.Taglia AS LottoIN_Taglia, " & _
                                                                    "LottoIN.StatoFisico AS LottoIN_StatoFisico, " & _
                                                                    "LottoIN.TipoCongelamento AS LottoIN_TipoCongelamento, " & _
                                                                    "LottoIN.ZonaFAO AS LottoIN_ZonaFAO, " & _
                                                                    "LottoIN.DataScadenza AS LottoIN_DataScadenza, " & _
                                                                    "LottoIN.PaeseDiOrigine AS LottoIN_PaeseDiOrigine, " & _
                                                                    "LottoIN.CodiceFornitore AS LottoIN_CodiceFornitore, " & _
                                                                    "LottoIN.Fornitore AS LottoIN_Fornitore, " & _
                                                                    "LottoIN.DDTFornitore AS LottoIN_DDTFornitore, " & _
                                                                    "LottoIN.LottoFornitore AS LottoIN_LottoFornitore, " & _
                                                                    "LottoIN.DataArrivo AS LottoIN_DataArrivo, " & _
                                                                    "LottoIN.Quantita AS LottoIN_Quantita, " & _
                                                                    "LottoIN.Prezzo AS LottoIN_Prezzo, " & _
                                                                    "LottoIN.Colli AS LottoIN_Colli, " & _
                                                                    "LottoIN.Note AS LottoIN_Note, " & _
                                                                    "LottoIN.QuantitaResidua AS LottoIN_QuantitaResidua, " & _
                                                                    "Sequenza " & _
                                                                    "FROM AssociazioneLotti INNER JOIN LottoIN ON AssociazioneLotti.CodiceLottoIN = LottoIN.CodiceLotto " & _
                                                                    "INNER JOIN LottoOUT ON AssociazioneLotti.CodiceLottoOUT = LottoOUT.CodiceLotto " & _
                                                                    "WHERE (LottoOUT.DataProduzione >= @DTda AND LottoOUT.DataProduzione <= @DTa)", Cnn(0))
        ' Both bounds are inclusive. If @DTa is a midnight value and DataProduzione stores a time
        ' of day, lots produced later on that last day fall outside the range; passing the end of
        ' that day includes them.
        Generale.cmdRptSchedaProdotto1.Parameters.Add(New SqlClient.SqlParameter("@DTda", SqlDbType.DateTime))
        Generale.cmdRptSchedaProdotto1.Parameters.Add(New SqlClient.SqlParameter("@DTa", SqlDbType.DateTime))
        ' Tracciabilita.Data is text, so the date filter rebuilds it: characters 7-10, 4-5 and 1-2
        ' of a 'DD/MM/YYYY ...' value are joined into 'YYYYMMDD', which is cast to DATETIME and
        ' compared with the bounds. LEFT(Data,10) keeps only the 'DD/MM/YYYY' part for display.
        ' Weight text has its comma turned into a point, so '12,5' is summed as 12.5 and a NULL
        ' weight as 0.0. A Data value in any other layout makes the cast fail.
        Generale.cmdRptColliPezzi = New SqlClient.SqlCommand("SELECT Tracciabilita.CodiceLotto, LottoOUT.CodiceArticolo, LottoOUT.Articolo, COUNT(CAST(Tracciabilita.CodiceLotto AS int)) AS Colli, Tracciabilita.TotalePezzi AS PezziPerCollo, " & _
                                                             "SUM(CAST(REPLACE(COALESCE(Tracciabilita.TotalePeso,'0.0'),',','.') AS real)) AS PesoTotale, LEFT(Tracciabilita.Data,10) AS Data FROM Tracciabilita INNER JOIN LottoOUT ON Tracciabilita.CodiceLotto = LottoOUT.CodiceLotto WHERE (Tracciabilita.Carica = 1) AND " & _
                                                             "(CAST(SUBSTRING(Tracciabilita.Data, 7, 4) + SUBSTRING(Tracciabilita.Data, 4, 2) + SUBSTRING(Tracciabilita.Data, 1, 2) AS DATETIME) >= @DTda) AND (CAST(SUBSTRING(Tracciabilita.Data, 7, 4) + SUBSTRING(Tracciabilita.Data, 4, 2) + SUBSTRING(Tracciabilita.Data, 1, 2) AS DATETIME) <= @DTa) " & _
                                                             "GROUP BY Tracciabilita.CodiceLotto, Tracciabilita.TotalePezzi, Tracciabilita.Data, LottoOUT.Articolo, LottoOUT.CodiceArticolo ORDER BY Tracciabilita.Data, Tracciabilita.CodiceLotto", Cnn(0))
        ' The report groups on the full Data text, time included, and on TotalePezzi. Each
        ' distinct timestamp or pieces-per-collo value of a lot therefore forms its own row with
        ' its own Colli count. Ordering by the text sorts by day of the month first.
        Generale.cmdRptColliPezzi.Parameters.Add(New SqlClient.SqlParameter("@DTda", SqlDbType.DateTime))
        Generale.cmdRptColliPezzi.Parameters.Add(New SqlClient.SqlParameter("@DTa", SqlDbType.DateTime))

        ' Joins Movimento to itself, pairing each movement with any movement whose input lot is
        ' this movement's output lot, and GROUP BY on every selected column collapses the
        ' duplicates the join creates. HAVING keeps a movement when no such follow-on movement
        ' exists, when its output lot is empty, or when its output and input lots are equal. Only
        ' movements inside the inclusive date range are kept, ordered by Data.
        Generale.cmdRptMovimenti = New SqlClient.SqlCommand("SELECT Movimento.Codice, Movimento.CodiceLottoIN, Movimento.CodiceLottoOUT, Movimento.Quantita, Movimento.[Data], Movimento.Stato, Movimento.CodBolla FROM Movimento LEFT OUTER JOIN Movimento AS Movimento_1 ON Movimento.CodiceLottoOUT = Movimento_1.CodiceLottoIN GROUP BY Movimento.Codice, Movimento.CodiceLottoIN, Movimento.CodiceLottoOUT, Movimento.Quantita, Movimento.[Data], Movimento.Stato, Movimento.CodBolla, Movimento_1.CodiceLottoIN HAVING ( ( Movimento_1.CodiceLottoIN IS NULL OR Movimento.CodiceLottoOUT = Movimento.CodiceLottoIN OR Movimento.CodiceLottoOUT = N'' ) AND ( Movimento.[Data] >= @DTda ) AND ( Movimento.[Data] <= @DTa ) ) ORDER BY Movimento.[Data] ", Cnn(0))
        Generale.cmdRptMovimenti.Parameters.Add("@DTda", SqlDbType.DateTime)
        Generale.cmdRptMovimenti.Parameters.Add("@DTa", SqlDbType.DateTime)
        ' Makes the same selection as cmdRptMovimenti without the date bounds, so it returns the
        ' whole history and takes no parameters.
        Generale.cmdRptMovimenti2 = New SqlClient.SqlCommand("SELECT Movimento.Codice, Movimento.CodiceLottoIN, Movimento.CodiceLottoOUT, Movimento.Quantita, Movimento.[Data], Movimento.Stato, Movimento.CodBolla FROM Movimento LEFT OUTER JOIN Movimento AS Movimento_1 ON Movimento.CodiceLottoOUT = Movimento_1.CodiceLottoIN GROUP BY Movimento.Codice, Movimento.CodiceLottoIN, Movimento.CodiceLottoOUT, Movimento.Quantita, Movimento.[Data], Movimento.Stato, Movimento.CodBolla, Movimento_1.CodiceLottoIN HAVING ( ( Movimento_1.CodiceLottoIN IS NULL OR Movimento.CodiceLottoOUT = Movimento.CodiceLottoIN OR Movimento.CodiceLottoOUT = N'' ) ) ORDER BY Movimento.[Data] ", Cnn(0))
        ' Makes the same selection again for one lot: movements that take from it as input, plus
        ' movements that produce it as output with an empty input lot. A movement where the lot is
        ' the output of some input lot is not returned.
        Generale.cmdRptMovimenti3 = New SqlClient.SqlCommand("SELECT Movimento.Codice, Movimento.CodiceLottoIN, Movimento.CodiceLottoOUT, Movimento.Quantita, Movimento.[Data], Movimento.Stato, Movimento.CodBolla FROM Movimento LEFT OUTER JOIN Movimento AS Movimento_1 ON Movimento.CodiceLottoOUT = Movimento_1.CodiceLottoIN GROUP BY Movimento.Codice, Movimento.CodiceLottoIN, Movimento.CodiceLottoOUT, Movimento.Quantita, Movimento.[Data], Movimento.Stato, Movimento.CodBolla, Movimento_1.CodiceLottoIN HAVING ( ( Movimento_1.CodiceLottoIN IS NULL OR Movimento.CodiceLottoOUT = Movimento.CodiceLottoIN OR Movimento.CodiceLottoOUT = N''  ) AND  (  Movimento.CodiceLottoIN = @Codice OR ( Movimento.CodiceLottoOUT = @Codice AND Movimento.CodiceLottoIN = '')  )) ORDER BY Movimento.[Data]", Cnn(0))
        Generale.cmdRptMovimenti3.Parameters.Add("@Codice", SqlDbType.VarChar, 50)

        '------------------------------- GiacenzeArticoli -----------------------------------------


        Generale.cmdRptGiacenzaArticoliIN = New SqlClient.SqlCommand("SELECT CodiceArticolo, Articolo, SUM(Quantita) AS Quantita, Sum(QuantitaResidua) AS QuantitaResidua FROM LottoIN GROUP BY CodiceArticolo, Articolo ORDER BY CodiceArticolo", Cnn(0))
        ' Keeps only articles whose summed input-lot residual is not zero. An article with
        ' residuals +5 and -5 in two lots sums to 0 and is hidden, while a total of -2 is still
        ' shown; the unfiltered command above lists every article.
        Generale.cmdRptGiacenzaArticoliIN_Filtrato = New SqlClient.SqlCommand("SELECT CodiceArticolo, Articolo, SUM(Quantita) AS Quantita, Sum(QuantitaResidua) AS QuantitaResidua FROM LottoIN GROUP BY CodiceArticolo, Articolo HAVING ( SUM(QuantitaResidua) <> 0 ) ORDER BY CodiceArticolo", Cnn(0))
        ' Gives the same totals over output lots. Grouping is on code and description together, so
        ' an article whose lots store two different descriptions appears on two lines, here as in
        ' the input version.
        Generale.cmdRptGiacenzaArticoliOUT = New SqlClient.SqlCommand("SELECT CodiceArticolo, Articolo, SUM(Quantita) AS Quantita, SUM(QuantitaResidua) AS QuantitaResidua FROM LottoOUT GROUP BY CodiceArticolo, Articolo ORDER BY CodiceArticolo", Cnn(0))
        ' Filters the output totals with the same zero-sum rule as the input version.
        Generale.cmdRptGiacenzaArticoliOUT_Filtrato = New SqlClient.SqlCommand("SELECT CodiceArticolo, Articolo, SUM(Quantita) AS Quantita, SUM(QuantitaResidua) AS QuantitaResidua FROM LottoOUT GROUP BY CodiceArticolo, Articolo HAVING(SUM(QuantitaResidua) <> 0) ORDER BY CodiceArticolo", Cnn(0))


        '--------------------------------- GiacenzeLotti -------------------------------------------

        Generale.cmdRptGiacenzaLottiIN = New SqlClient.SqlCommand("SELECT CodiceLotto, CodiceArticolo, Articolo, Quantita, QuantitaResidua, DataArrivo FROM LottoIN ORDER BY DataArrivo", Cnn(0))
        ' Drops input lots whose own residual is exactly 0 but keeps negative ones.
        ' cmdLeggiLottiINQtaResPositiva, by contrast, keeps only residuals above 0.
        Generale.cmdRptGiacenzaLottiIN_Filtrato = New SqlClient.SqlCommand("SELECT CodiceLotto, CodiceArticolo, Articolo, Quantita, QuantitaResidua, DataArrivo FROM LottoIN WHERE ( QuantitaResidua <> 0 ) ORDER BY DataArrivo", Cnn(0))
        ' Lists output lots by production date, earliest first.
        Generale.cmdRptGiacenzaLottiOUT = New SqlClient.SqlCommand("SELECT CodiceLotto, CodiceArticolo, Articolo, Quantita, QuantitaResidua, DataProduzione FROM LottoOUT ORDER BY DataProduzione", Cnn(0))
        ' Lists output lots with a non-zero residual, by production date.
        Generale.cmdRptGiacenzaLottiOUT_Filtrato = New SqlClient.SqlCommand("SELECT CodiceLotto, CodiceArticolo, Articolo, Quantita, QuantitaResidua, DataProduzione FROM LottoOUT WHERE ( QuantitaResidua <> 0 ) ORDER BY DataProduzione", Cnn(0))

        '----------------------------------Fatto Per PlanetLink ----------------------------------

        Generale.cmdIsTaxLess = New SqlClient.SqlCommand("SELECT CliFor_View.IVA FROM TestataBolla LEFT OUTER JOIN CliFor_View ON TestataBolla.Cliente = CliFor_View.ID AND TestataBolla.TipoUtente = CliFor_View.TipoUtente WHERE Codice = @CodiceTestataBolla", Cnn(0))
        ' Reads the IVA value of the party named on one delivery-note header. CliFor_View is
        ' matched on both ID and TipoUtente, so a code used for both a customer and a supplier is
        ' not mixed up. With no matching party the outer join still returns a row holding NULL, so
        ' ExecuteScalar gives DBNull; with no header the reader is empty and ExecuteScalar gives
        ' Nothing.
        Generale.cmdIsTaxLess.Parameters.Add(New SqlClient.SqlParameter("@CodiceTestataBolla", SqlDbType.Int))
        ' Totals ordered pieces per article over lines in status 'DA PRODURRE'. The inner join to
        ' Articoli drops lines whose article code is missing from the local Articoli table.
        Generale.cmdRptOrdiniDaProdurre = New SqlClient.SqlCommand("SELECT MovimentoOrdine.Codice, Articoli.Descrizione, SUM(MovimentoOrdine.QtaOrdi) AS Pezzi FROM MovimentoOrdine INNER JOIN Articoli ON MovimentoOrdine.Codice = Articoli.ID WHERE ( MovimentoOrdine.Stato = 'DA PRODURRE' ) GROUP BY MovimentoOrdine.Codice, Articoli.Descrizione ORDER BY Articoli.Descrizione ", Cnn(0))

        '----------------------------------- Testataa Bola ----------------------------------------------

        Generale.cmdLeggiTestataBolla = New SqlClient.SqlCommand("SELECT TestataBolla.Codice, TestataBolla.Data, TestataBolla.Cliente, TestataBolla.Sede, Clienti.Descrizione, TestataBolla.TipoBolla, TestataBolla.NumeroBolla, TestataBolla.TipoUtente, testataBolla.Note FROM TestataBolla INNER JOIN Clienti ON TestataBolla.Cliente = Clienti.ID WHERE (TestataBolla.Codice = @Codice)", Cnn(0))
        ' The inner join with Clienti means a header whose Cliente code is not found in Clienti
        ' returns no row at all.
        Generale.cmdLeggiTestataBolla.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.Int))
        ' The same header for a customer's or a supplier's note, named from CliFor_View by TipoUtente.
        Generale.cmdLeggiTestataBollaCliFor = New SqlClient.SqlCommand("SELECT TestataBolla.Codice, TestataBolla.Data, TestataBolla.Cliente, TestataBolla.Sede, CliFor_View.Descrizione, TestataBolla.TipoBolla, TestataBolla.NumeroBolla, TestataBolla.TipoUtente, TestataBolla.Note FROM TestataBolla LEFT OUTER JOIN CliFor_View ON TestataBolla.Cliente = CliFor_View.ID AND TestataBolla.TipoUtente = CliFor_View.TipoUtente WHERE (TestataBolla.Codice = @Codice)", Cnn(0))
        Generale.cmdLeggiTestataBollaCliFor.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.Int))
        ' Lists every header newest first with the party name and site city. Both joins are outer,
        ' so a header keeps its row with NULLs when the party or site is missing. Notes of equal
        ' date are ordered by ascending number.
        Generale.cmdLeggiTestateBolla = New SqlClient.SqlCommand("SELECT TestataBolla.NumeroBolla, TestataBolla.Codice, TestataBolla.Data, TestataBolla.TipoBolla, CliFor_View.Descrizione, SediClienti.Citta FROM TestataBolla LEFT OUTER JOIN CliFor_View ON TestataBolla.TipoUtente = CliFor_View.TipoUtente AND TestataBolla.Cliente = CliFor_View.ID LEFT OUTER JOIN SediClienti ON TestataBolla.Cliente = SediClienti.ID AND TestataBolla.Sede = SediClienti.Sede ORDER BY TestataBolla.Data DESC, TestataBolla.NumeroBolla ", Cnn(0))
        ' Limits the list to headers dated from the first of January of the year in which
        ' creaCommand ran. The year is pasted into the text as 'Y-1-1' and never recomputed, so
        ' after New Year the old year stays in force until the commands are rebuilt. Notes of
        ' equal date come in descending number order here.
        Generale.cmdLeggiTestateBollaFiltrate = New SqlClient.SqlCommand("SELECT TestataBolla.NumeroBolla, TestataBolla.Codice, TestataBolla.Data, TestataBolla.TipoBolla, CliFor_View.Descrizione, SediClienti.Citta FROM TestataBolla LEFT OUTER JOIN CliFor_View ON TestataBolla.Cliente = CliFor_View.ID AND TestataBolla.TipoUtente = CliFor_View.TipoUtente LEFT OUTER JOIN SediClienti ON TestataBolla.Cliente = SediClienti.ID AND TestataBolla.Sede = SediClienti.Sede WHERE ( TestataBolla.Data >= '" & Now.Year & "-1-1' ) ORDER BY TestataBolla.Data DESC, TestataBolla.NumeroBolla DESC", Cnn(0))
        ' Returns only headers whose Spedizione is NULL. settaSpedizioneBolle, at the end of this
        ' routine, writes a non-null value into every header and so empties this list.
        Generale.cmdLeggiTestateBollaXConf = New SqlClient.SqlCommand("SELECT TestataBolla.NumeroBolla, TestataBolla.Codice, TestataBolla.Data, TestataBolla.TipoBolla, CliFor_View.Descrizione, SediClienti.Citta FROM TestataBolla LEFT OUTER JOIN CliFor_View ON TestataBolla.TipoUtente = CliFor_View.TipoUtente AND TestataBolla.Cliente = CliFor_View.ID LEFT OUTER JOIN SediClienti ON TestataBolla.Cliente = SediClienti.ID AND TestataBolla.Sede = SediClienti.Sede WHERE ( TestataBolla.Spedizione is NULL ) ORDER BY TestataBolla.Data DESC, TestataBolla.NumeroBolla ", Cnn(0))
        ' Combines the current-year bound, fixed at creation as in cmdLeggiTestateBollaFiltrate,
        ' with the Spedizione IS NULL condition.
        Generale.cmdLeggiTestateBollaFiltrateXConf = New SqlClient.SqlCommand("SELECT TestataBolla.NumeroBolla, TestataBolla.Codice, TestataBolla.Data, TestataBolla.TipoBolla, CliFor_View.Descrizione, SediClienti.Citta FROM TestataBolla LEFT OUTER JOIN CliFor_View ON TestataBolla.Cliente = CliFor_View.ID AND TestataBolla.TipoUtente = CliFor_View.TipoUtente LEFT OUTER JOIN SediClienti ON TestataBolla.Cliente = SediClienti.ID AND TestataBolla.Sede = SediClienti.Sede WHERE ( ( TestataBolla.Data >= '" & Now.Year & "-1-1' ) AND  ( TestataBolla.Spedizione is NULL ) ) ORDER BY TestataBolla.Data DESC, TestataBolla.NumeroBolla DESC", Cnn(0))
        ' The caller supplies both Codice and NumeroBolla. The statement neither generates nor
        ' checks them, so their uniqueness rests on the caller and on the table's constraints.
        Generale.cmdAggiungiTestataBolla = New SqlClient.SqlCommand("INSERT INTO TestataBolla ( Codice, Data, Cliente, Sede, TipoBolla, NumeroBolla, TipoUtente, Note ) VALUES ( @Codice, @Data, @Cliente, @Sede, @TipoBolla, @NumeroBolla, @TipoUtente, @Note )", Cnn(0))
        Generale.cmdAggiungiTestataBolla.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.Int))
        Generale.cmdAggiungiTestataBolla.Parameters.Add(New SqlClient.SqlParameter("@Data", SqlDbType.DateTime))
        Generale.cmdAggiungiTestataBolla.Parameters.Add(New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 12))
        Generale.cmdAggiungiTestataBolla.Parameters.Add(New SqlClient.SqlParameter("@Sede", SqlDbType.VarChar, 8))
        Generale.cmdAggiungiTestataBolla.Parameters.Add(New SqlClient.SqlParameter("@TipoBolla", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiTestataBolla.Parameters.Add(New SqlClient.SqlParameter("@NumeroBolla", SqlDbType.Int))
        Generale.cmdAggiungiTestataBolla.Parameters.Add(New SqlClient.SqlParameter("@TipoUtente", SqlDbType.Int))
        ' Note is NVarChar(1000) here and in the update, the only Unicode slot of the header, so a
        ' note longer than 1000 characters is cut when sent.
        Generale.cmdAggiungiTestataBolla.Parameters.Add(New SqlClient.SqlParameter("@Note", SqlDbType.NVarChar, 1000))
        ' Rewrites every header field except NumeroBolla, which only cmdSettaNumeroBolla changes,
        ' so editing a note never renumbers it.
        Generale.cmdModificaTestataBolla = New SqlClient.SqlCommand("UPDATE TestataBolla SET Data = @Data, Cliente = @Cliente, Sede = @Sede, TipoBolla = @TipoBolla, TipoUtente = @TipoUtente, Note = @Note WHERE ( Codice = @Codice )", Cnn(0))
        Generale.cmdModificaTestataBolla.Parameters.Add(New SqlClient.SqlParameter("@Data", SqlDbType.DateTime))
        Generale.cmdModificaTestataBolla.Parameters.Add(New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 12))
        Generale.cmdModificaTestataBolla.Parameters.Add(New SqlClient.SqlParameter("@Sede", SqlDbType.VarChar, 8))
        Generale.cmdModificaTestataBolla.Parameters.Add(New SqlClient.SqlParameter("@TipoBolla", SqlDbType.VarChar, 64))
        Generale.cmdModificaTestataBolla.Parameters.Add(New SqlClient.SqlParameter("@TipoUtente", SqlDbType.Int))
        Generale.cmdModificaTestataBolla.Parameters.Add(New SqlClient.SqlParameter("@Note", SqlDbType.NVarChar, 1000))
        Generale.cmdModificaTestataBolla.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.Int))
        ' Sets the number of an existing header by its Codice, without comparing it with other
        ' notes.
        Generale.cmdSettaNumeroBolla = New SqlClient.SqlCommand("UPDATE TestataBolla SET NumeroBolla = @NumeroBolla WHERE ( Codice = @Codice )", Cnn(0))
        Generale.cmdSettaNumeroBolla.Parameters.Add(New SqlClient.SqlParameter("@NumeroBolla", SqlDbType.Int))
        Generale.cmdSettaNumeroBolla.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.Int))
        ' Deletes the header row only. This statement touches no MovimentoBolla or Movimento rows;
        ' the note's lines and the movements carrying its code have their own delete commands.
        Generale.cmdCancellaBolla = New SqlClient.SqlCommand("DELETE FROM TestataBolla WHERE ( Codice = @Codice )", Cnn(0))
        Generale.cmdCancellaBolla.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.Int))

        '------------------------------------ Movimentazione della bolla --------------------------------------------------------

        Generale.cmdLeggiMovimentiTestataBolla = New SqlClient.SqlCommand("SELECT MovimentoBolla.Codice, LottoOUT.Articolo, MovimentoBolla.CodiceTestataBolla, MovimentoBolla.CodiceLottoOUT, MovimentoBolla.Quantita, MovimentoBolla.PrezzoUnitario, MovimentoBolla.Colli, MovimentoBolla.Confezioni FROM MovimentoBolla INNER JOIN LottoOUT ON MovimentoBolla.CodiceLottoOUT = LottoOUT.CodiceLotto WHERE (MovimentoBolla.CodiceTestataBolla = @CodiceTestataBolla) ORDER BY MovimentoBolla.Codice", Cnn(0))
        ' Returns one note's lines with each output lot's description, in Codice order. The inner
        ' join with LottoOUT drops a line whose lot no longer exists, so fewer lines can come back
        ' than are stored.
        Generale.cmdLeggiMovimentiTestataBolla.Parameters.Add(New SqlClient.SqlParameter("@CodiceTestataBolla", SqlDbType.Int))
        ' Reads one line by its own Codice without joining the lot, so it still returns a line
        ' whose lot has been deleted.
        Generale.cmdLeggiMovimentoBolla = New SqlClient.SqlCommand("SELECT Codice, CodiceTestataBolla, CodiceLottoOUT, Quantita, PrezzoUnitario, Colli, Confezioni FROM MovimentoBolla WHERE ( Codice = @Codice )", Cnn(0))
        Generale.cmdLeggiMovimentoBolla.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.Int))
        ' Finds lines by the pair of header and output lot. If the same lot was put twice on one
        ' note, both lines come back.
        Generale.cmdLeggiMovimentoBollaPerCodiceLottoOut = New SqlClient.SqlCommand("SELECT Codice, CodiceTestataBolla, CodiceLottoOUT, Quantita, PrezzoUnitario, Colli, Confezioni FROM MovimentoBolla WHERE ( CodiceTestataBolla = @CodiceTestataBolla AND CodiceLottoOUT = @CodiceLottoOUT )", Cnn(0))
        Generale.cmdLeggiMovimentoBollaPerCodiceLottoOut.Parameters.Add(New SqlClient.SqlParameter("@CodiceTestataBolla", SqlDbType.Int))
        Generale.cmdLeggiMovimentoBollaPerCodiceLottoOut.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))
        ' Counts note lines in all notes that use the given output lot. A result above 0 means at
        ' least one line still refers to that lot.
        Generale.cmdLeggiMovimentiConCodiceLottoOUT = New SqlClient.SqlCommand("SELECT COUNT(Codice) FROM MovimentoBolla WHERE ( CodiceLottoOUT = @CodiceLottoOUT )", Cnn(0))
        Generale.cmdLeggiMovimentiConCodiceLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))
        ' The caller supplies the line Codice, as with the header. Quantita is Real, a 4-byte
        ' float, so 0.1 is stored as its nearest single-precision value. PrezzoUnitario is Money,
        ' fixed at four decimal places.
        Generale.cmdAggiungiMovimentoBolla = New SqlClient.SqlCommand("INSERT INTO MovimentoBolla ( Codice, CodiceTestataBolla, CodiceLottoOUT, Quantita, PrezzoUnitario, Colli, Confezioni ) VALUES ( @Codice, @CodiceTestataBolla, @CodiceLottoOUT, @Quantita, @PrezzoUnitario, @Colli, @Confezioni )", Cnn(0))
        Generale.cmdAggiungiMovimentoBolla.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.Int))
        Generale.cmdAggiungiMovimentoBolla.Parameters.Add(New SqlClient.SqlParameter("@CodiceTestataBolla", SqlDbType.Int))
        Generale.cmdAggiungiMovimentoBolla.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))
        Generale.cmdAggiungiMovimentoBolla.Parameters.Add(New SqlClient.SqlParameter("@Quantita", SqlDbType.Real))
        Generale.cmdAggiungiMovimentoBolla.Parameters.Add(New SqlClient.SqlParameter("@PrezzoUnitario", SqlDbType.Money))
        Generale.cmdAggiungiMovimentoBolla.Parameters.Add(New SqlClient.SqlParameter("@Colli", SqlDbType.Int))
        Generale.cmdAggiungiMovimentoBolla.Parameters.Add(New SqlClient.SqlParameter("@Confezioni", SqlDbType.Int))
        ' Updates a line by its Codice and can move it to another note, because CodiceTestataBolla
        ' is among the columns it sets.
        Generale.cmdModificaMovimentoBolla = New SqlClient.SqlCommand("UPDATE MovimentoBolla SET CodiceTestataBolla = @CodiceTestataBolla ,CodiceLottoOUT = @CodiceLottoOUT, Quantita = @Quantita, PrezzoUnitario = @PrezzoUnitario, Colli = @Colli, Confezioni = @Confezioni WHERE ( Codice = @Codice )", Cnn(0))
        Generale.cmdModificaMovimentoBolla.Parameters.Add(New SqlClient.SqlParameter("@CodiceTestataBolla", SqlDbType.Int))
        Generale.cmdModificaMovimentoBolla.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))
        Generale.cmdModificaMovimentoBolla.Parameters.Add(New SqlClient.SqlParameter("@Quantita", SqlDbType.Real))
        Generale.cmdModificaMovimentoBolla.Parameters.Add(New SqlClient.SqlParameter("@PrezzoUnitario", SqlDbType.Money))
        Generale.cmdModificaMovimentoBolla.Parameters.Add(New SqlClient.SqlParameter("@Colli", SqlDbType.Int))
        Generale.cmdModificaMovimentoBolla.Parameters.Add(New SqlClient.SqlParameter("@Confezioni", SqlDbType.Int))
        Generale.cmdModificaMovimentoBolla.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.Int))
        ' Updates lines by header and lot instead of by Codice. When that pair occurs on two
        ' lines, both receive the same quantity, price, colli and packs.
        Generale.cmdModificaMovimentoBollaPerCodiceLottoOUT = New SqlClient.SqlCommand("UPDATE MovimentoBolla SET Quantita = @Quantita, PrezzoUnitario = @PrezzoUnitario, Colli = @Colli, Confezioni = @Confezioni WHERE ( CodiceTestataBolla = @CodiceTestataBolla AND CodiceLottoOUT = @CodiceLottoOUT )", Cnn(0))
        Generale.cmdModificaMovimentoBollaPerCodiceLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Quantita", SqlDbType.Real))
        Generale.cmdModificaMovimentoBollaPerCodiceLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@PrezzoUnitario", SqlDbType.Money))
        Generale.cmdModificaMovimentoBollaPerCodiceLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Colli", SqlDbType.Int))
        Generale.cmdModificaMovimentoBollaPerCodiceLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Confezioni", SqlDbType.Int))
        Generale.cmdModificaMovimentoBollaPerCodiceLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@CodiceTestataBolla", SqlDbType.Int))
        Generale.cmdModificaMovimentoBollaPerCodiceLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))
        ' Removes one note line by its Codice.
        Generale.cmdCancellaMovimentoBolla = New SqlClient.SqlCommand("DELETE FROM MovimentoBolla WHERE Codice = @Codice", Cnn(0))
        Generale.cmdCancellaMovimentoBolla.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.Int))

        '-------------------------------------------------------------------------------------------------------------------------

        Generale.cmdLeggiEtichetta = New SqlClient.SqlCommand("SELECT CodiceLotto, CodiceArticolo, DescArticolo, Prezzo, DescTipologiaProduzione, DescTipologiaProduzione1, Etichetta, Descrizione1, Descrizione2, Temperatura, Additivi, Scadenza, Glassatura, SaleBarCode, ScadenzaDecongelato FROM Lotto LEFT OUTER JOIN Articoli ON Lotto.CodiceArticolo = Articoli.ID WHERE ( CodiceLotto = @CodiceLotto )", Cnn(0))
        ' Reads one label row by lot code. The outer join adds only the article's SaleBarCode,
        ' which is NULL when the article is missing from Articoli.
        Generale.cmdLeggiEtichetta.Parameters.Add(New SqlClient.SqlParameter("@CodiceLotto", SqlDbType.VarChar, 50))
        ' Creates the SQL Server copy of a label. Unlike the Jet insert it also carries
        ' DescArticolo and both production-type descriptions, and the price is Money.
        Generale.cmdAggiungiEtichetta = New SqlClient.SqlCommand("INSERT INTO Lotto ( CodiceLotto, CodiceArticolo, DescArticolo, Prezzo, DescTipologiaProduzione, DescTipologiaProduzione1, Etichetta, Descrizione1, Descrizione2, Temperatura, Additivi, Scadenza, Glassatura, ScadenzaDecongelato ) VALUES ( @CodiceLotto, @CodiceArticolo, @DescArticolo, @Prezzo, @DescTipologiaProduzione, @DescTipologiaProduzione1, @Etichetta, @Descrizione1, @Descrizione2, @Temperatura, @Additivi, @Scadenza, @Glassatura, @ScadenzaDecongelato )", Cnn(0))
        Generale.cmdAggiungiEtichetta.Parameters.Add(New SqlClient.SqlParameter("@CodiceLotto", SqlDbType.VarChar, 50))
        Generale.cmdAggiungiEtichetta.Parameters.Add(New SqlClient.SqlParameter("@CodiceArticolo", SqlDbType.VarChar, 21))
        Generale.cmdAggiungiEtichetta.Parameters.Add(New SqlClient.SqlParameter("@DescArticolo", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiEtichetta.Parameters.Add(New SqlClient.SqlParameter("@Prezzo", SqlDbType.Money))
        Generale.cmdAggiungiEtichetta.Parameters.Add(New SqlClient.SqlParameter("@DescTipologiaProduzione", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiEtichetta.Parameters.Add(New SqlClient.SqlParameter("@DescTipologiaProduzione1", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiEtichetta.Parameters.Add(New SqlClient.SqlParameter("@Etichetta", SqlDbType.Int))
        Generale.cmdAggiungiEtichetta.Parameters.Add(New SqlClient.SqlParameter("@Descrizione1", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiEtichetta.Parameters.Add(New SqlClient.SqlParameter("@Descrizione2", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiEtichetta.Parameters.Add(New SqlClient.SqlParameter("@Temperatura", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiEtichetta.Parameters.Add(New SqlClient.SqlParameter("@Additivi", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiEtichetta.Parameters.Add(New SqlClient.SqlParameter("@Scadenza", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiEtichetta.Parameters.Add(New SqlClient.SqlParameter("@Glassatura", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiEtichetta.Parameters.Add(New SqlClient.SqlParameter("@ScadenzaDecongelato", SqlDbType.VarChar, 64))
        ' Rewrites every label field by lot code; the code itself serves only as the key.
        ' ScadenzaDecongelato is 50 characters here but 64 in the insert, so a 60-character value
        ' survives an insert and is cut to 50 by this update.
        Generale.cmdModificaEtichetta = New SqlClient.SqlCommand("UPDATE Lotto SET CodiceArticolo=@CodiceArticolo, DescArticolo=@DescArticolo, Prezzo=@Prezzo, DescTipologiaProduzione=@DescTipologiaProduzione, DescTipologiaProduzione1=@DescTipologiaProduzione1, Etichetta=@Etichetta, Descrizione1=@Descrizione1, Descrizione2=@Descrizione2, Temperatura=@Temperatura, Additivi=@Additivi, Scadenza=@Scadenza, Glassatura=@Glassatura, ScadenzaDecongelato=@ScadenzaDecongelato WHERE ( CodiceLotto = @CodiceLotto )", Cnn(0))
        Generale.cmdModificaEtichetta.Parameters.Add(New SqlClient.SqlParameter("@CodiceArticolo", SqlDbType.VarChar, 21))
        Generale.cmdModificaEtichetta.Parameters.Add(New SqlClient.SqlParameter("@DescArticolo", SqlDbType.VarChar, 64))
        Generale.cmdModificaEtichetta.Parameters.Add(New SqlClient.SqlParameter("@Prezzo", SqlDbType.Money))
        Generale.cmdModificaEtichetta.Parameters.Add(New SqlClient.SqlParameter("@DescTipologiaProduzione", SqlDbType.VarChar, 64))
        Generale.cmdModificaEtichetta.Parameters.Add(New SqlClient.SqlParameter("@DescTipologiaProduzione1", SqlDbType.VarChar, 64))
        Generale.cmdModificaEtichetta.Parameters.Add(New SqlClient.SqlParameter("@Etichetta", SqlDbType.Int))
        Generale.cmdModificaEtichetta.Parameters.Add(New SqlClient.SqlParameter("@Descrizione1", SqlDbType.VarChar, 64))
        Generale.cmdModificaEtichetta.Parameters.Add(New SqlClient.SqlParameter("@Descrizione2", SqlDbType.VarChar, 64))
        Generale.cmdModificaEtichetta.Parameters.Add(New SqlClient.SqlParameter("@Temperatura", SqlDbType.VarChar, 64))
        Generale.cmdModificaEtichetta.Parameters.Add(New SqlClient.SqlParameter("@Additivi", SqlDbType.VarChar, 64))
        Generale.cmdModificaEtichetta.Parameters.Add(New SqlClient.SqlParameter("@Scadenza", SqlDbType.VarChar, 64))
        Generale.cmdModificaEtichetta.Parameters.Add(New SqlClient.SqlParameter("@Glassatura", SqlDbType.VarChar, 64))
        Generale.cmdModificaEtichetta.Parameters.Add(New SqlClient.SqlParameter("@ScadenzaDecongelato", SqlDbType.VarChar, 50))
        Generale.cmdModificaEtichetta.Parameters.Add(New SqlClient.SqlParameter("@CodiceLotto", SqlDbType.VarChar, 50))
        ' Changes only ScadenzaDecongelato, with the same 50-character limit, and leaves every
        ' other label field as stored.
        Generale.cmdModificaLimitataEtichetta = New SqlClient.SqlCommand("UPDATE Lotto SET ScadenzaDecongelato=@ScadenzaDecongelato WHERE ( CodiceLotto = @CodiceLotto )", Cnn(0))
        Generale.cmdModificaLimitataEtichetta.Parameters.Add(New SqlClient.SqlParameter("@ScadenzaDecongelato", SqlDbType.VarChar, 50))
        Generale.cmdModificaLimitataEtichetta.Parameters.Add(New SqlClient.SqlParameter("@CodiceLotto", SqlDbType.VarChar, 50))
        ' Deletes the label row of one lot; the lot's rows in Ingredienti have their own delete.
        Generale.cmdCancellaEtichetta = New SqlClient.SqlCommand("DELETE FROM Lotto WHERE CodiceLotto = @CodiceLotto ", Cnn(0))
        Generale.cmdCancellaEtichetta.Parameters.Add(New SqlClient.SqlParameter("@CodiceLotto", SqlDbType.VarChar, 50))

        '-------------------------------------------------------------------------------------------------------

        Generale.cmdLeggiIngrediente = New SqlClient.SqlCommand("SELECT CodiceLotto, Italiano, Latino, Paese, Zona, Metodo, Sequenza AS Seq, DataCongelamento, Congelatore FROM Ingredienti WHERE ( CodiceLotto = @CodiceLotto)  AND (Sequenza=0 )", Cnn(0))
        ' Reads only the ingredient with Sequenza 0 of a lot and exposes that column as Seq, so
        ' ingredients at higher positions are not returned.
        Generale.cmdLeggiIngrediente.Parameters.Add(New SqlClient.SqlParameter("@CodiceLotto", SqlDbType.VarChar, 50))
        ' Adds an ingredient with a Sequenza chosen by the caller; cmdTrovaIndiceSequenza gives
        ' the lot's current highest value.
        Generale.cmdAggiungiIngrediente = New SqlClient.SqlCommand("INSERT INTO Ingredienti ( CodiceLotto, Italiano, Latino, Paese, Zona, Metodo, Sequenza, DataCongelamento, Congelatore ) VALUES ( @CodiceLotto, @Italiano, @Latino, @Paese, @Zona, @Metodo, @Sequenza, @DataCongelamento, @Congelatore ) ", Cnn(0))
        Generale.cmdAggiungiIngrediente.Parameters.Add(New SqlClient.SqlParameter("@CodiceLotto", SqlDbType.VarChar, 50))
        Generale.cmdAggiungiIngrediente.Parameters.Add(New SqlClient.SqlParameter("@Italiano", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiIngrediente.Parameters.Add(New SqlClient.SqlParameter("@Latino", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiIngrediente.Parameters.Add(New SqlClient.SqlParameter("@Paese", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiIngrediente.Parameters.Add(New SqlClient.SqlParameter("@Zona", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiIngrediente.Parameters.Add(New SqlClient.SqlParameter("@Metodo", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiIngrediente.Parameters.Add(New SqlClient.SqlParameter("@Sequenza", SqlDbType.Int))
        ' DataCongelamento is a DateTime here, unlike the text slot of the Jet insert.
        ' DBNull.Value is the way to store no date.
        Generale.cmdAggiungiIngrediente.Parameters.Add(New SqlClient.SqlParameter("@DataCongelamento", SqlDbType.DateTime))
        Generale.cmdAggiungiIngrediente.Parameters.Add(New SqlClient.SqlParameter("@Congelatore", SqlDbType.VarChar, 64))
        ' The WHERE clause names only the lot, so every ingredient row of that lot receives the
        ' same values, Sequenza included. A lot with two ingredients ends up with two identical
        ' rows.
        Generale.cmdModificaIngrediente = New SqlClient.SqlCommand("UPDATE Ingredienti SET Italiano=@Italiano, Latino=@Latino, Paese=@Paese, Zona=@Zona, Metodo=@Metodo, Sequenza=@Sequenza, DataCongelamento=@DataCongelamento, Congelatore=@Congelatore WHERE ( CodiceLotto = @CodiceLotto )", Cnn(0))
        Generale.cmdModificaIngrediente.Parameters.Add(New SqlClient.SqlParameter("@Italiano", SqlDbType.VarChar, 64))
        Generale.cmdModificaIngrediente.Parameters.Add(New SqlClient.SqlParameter("@Latino", SqlDbType.VarChar, 64))
        Generale.cmdModificaIngrediente.Parameters.Add(New SqlClient.SqlParameter("@Paese", SqlDbType.VarChar, 64))
        Generale.cmdModificaIngrediente.Parameters.Add(New SqlClient.SqlParameter("@Zona", SqlDbType.VarChar, 64))
        Generale.cmdModificaIngrediente.Parameters.Add(New SqlClient.SqlParameter("@Metodo", SqlDbType.VarChar, 64))
        Generale.cmdModificaIngrediente.Parameters.Add(New SqlClient.SqlParameter("@Sequenza", SqlDbType.Int))
        Generale.cmdModificaIngrediente.Parameters.Add(New SqlClient.SqlParameter("@DataCongelamento", SqlDbType.DateTime))
        Generale.cmdModificaIngrediente.Parameters.Add(New SqlClient.SqlParameter("@Congelatore", SqlDbType.VarChar, 64))
        Generale.cmdModificaIngrediente.Parameters.Add(New SqlClient.SqlParameter("@CodiceLotto", SqlDbType.VarChar, 50))
        ' Removes every ingredient of a lot at once.
        Generale.cmdCancellaIngredienti = New SqlClient.SqlCommand("DELETE FROM Ingredienti WHERE CodiceLotto = @CodiceLotto ", Cnn(0))
        Generale.cmdCancellaIngredienti.Parameters.Add("@CodiceLotto", SqlDbType.VarChar, 50)
        ' Returns the highest Sequenza among the lot's ingredients, through Cnn(1). With no
        ' ingredient MAX is NULL and ExecuteScalar returns DBNull, whereas
        ' cmdTrovaUltimaSequenzaAssociazione substitutes -1.
        Generale.cmdTrovaIndiceSequenza = New SqlClient.SqlCommand("SELECT MAX( Sequenza ) AS maxSequenza FROM Ingredienti WHERE ( CodiceLotto = @CodiceLotto )", Cnn(1))
        Generale.cmdTrovaIndiceSequenza.Parameters.Add(New SqlClient.SqlParameter("@CodiceLotto", SqlDbType.VarChar, 50))

        '----------------------------------------------    Articoli --------------------------------------------------------

        Generale.cmdLeggiArticolo = New SqlClient.SqlCommand("SELECT ID, Descrizione, Natura, CodIVA, Categoria, SaleBarCode FROM Articoli WHERE (ID = @IDArticolo)", Cnn(0))
        ' Reads the main fields of one article by its 21-character ID.
        Generale.cmdLeggiArticolo.Parameters.Add(New SqlClient.SqlParameter("@IDArticolo", SqlDbType.VarChar, 21))
        ' Reads only the base unit and its quantity. Rows copied by cmdAggiornaTabArticoli never
        ' hold a NULL quantity, because that copy turns NULL into 1.
        Generale.cmdLeggiUoMArticolo = New SqlClient.SqlCommand("SELECT ID, BaseUoM, BaseUoMQty FROM Articoli WHERE (ID = @IDArticolo)", Cnn(0))
        Generale.cmdLeggiUoMArticolo.Parameters.Add(New SqlClient.SqlParameter("@IDArticolo", SqlDbType.VarChar, 21))
        ' Lists all articles with their names, sorted by description and with ID returned as
        ' Codice. Articles without names get NULLs here, unlike cmdLeggiDescArticoli, which
        ' returns empty strings.
        Generale.cmdLeggiArticoli = New SqlClient.SqlCommand("SELECT Articoli.ID AS Codice, Articoli.Descrizione, Associa_Nomi_Articoli.NomeItaliano, Associa_Nomi_Articoli.NomeLatino, Articoli.Categoria FROM Articoli LEFT OUTER JOIN Associa_Nomi_Articoli ON Articoli.ID = Associa_Nomi_Articoli.CodiceArticolo ORDER BY Articoli.Descrizione ", Cnn(0))
        ' Lists articles whose Natura equals one fixed value, and cmdLeggiArticoliOUT uses a
        ' different fixed value. An article therefore belongs to at most one of the two lists, and
        ' articles with any other Natura appear in neither.
        Generale.cmdLeggiArticoliIN = New SqlClient.SqlCommand("SELECT ID AS Codice, Descrizione, Articoli.Categoria FROM Articoli WHERE Natura = 22413314 ORDER BY Descrizione ", Cnn(0))
        Generale.cmdLeggiArticoliOUT = New SqlClient.SqlCommand("SELECT ID AS Codice, Descrizione, Articoli.Categoria FROM Articoli WHERE Natura = 22413313 ORDER BY Descrizione ", Cnn(0))

        '--------------------------------------------------------------------------------------------------------------------------

        Generale.cmdLeggiFornitori = New SqlClient.SqlCommand("SELECT ID AS Codice, Descrizione FROM Fornitori ORDER BY Descrizione ", Cnn(0))
        ' The customer and supplier pick lists return ID as Codice plus the name, sorted by name.
        Generale.cmdLeggiClienti = New SqlClient.SqlCommand("SELECT ID AS Codice, Descrizione FROM Clienti ORDER BY Descrizione ", Cnn(0))
        ' Returns the full address of one customer. cmdFornitore below has the same columns for
        ' suppliers, so code reading one result can read the other.
        Generale.cmdCliente = New SqlClient.SqlCommand("SELECT ID AS Codice, Descrizione, Indirizzo, Cap, Citta, Provincia, Telefono1, Fax FROM Clienti WHERE ( ID = @Codice ) ", Cnn(0))
        Generale.cmdCliente.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.VarChar, 12))
        Generale.cmdFornitore = New SqlClient.SqlCommand("SELECT ID AS Codice, Descrizione, Indirizzo, Cap, Citta, Provincia, Telefono1, Fax FROM Fornitori WHERE ( ID = @Codice ) ", Cnn(0))
        Generale.cmdFornitore.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.VarChar, 12))

        ' Returns output lots produced within the last 365 days, counted from getdate() at
        ' execution time, so this window moves by itself unlike the year filters. DataScad adds
        ' DataScadenza, stored as text, to DataProduzione as a number of days: a lot produced on
        ' day D with DataScadenza '30' gets D plus 30. A lot in the window whose DataScadenza is
        ' not a whole number makes the CAST, and so the whole query, fail.
        Generale.cmdLeggiLottiOUT = New SqlClient.SqlCommand("SELECT CodiceLotto, CodiceArticolo, Articolo, NomeItaliano, NomeLatino, DataScadenza, dateadd(dd,cast(DataScadenza as int),DataProduzione) as DataScad, DataProduzione, Quantita, Prezzo, PrezzoEtichetta, Pezzi, Colli, Note, QuantitaResidua, TipologiaProduzione, Glassatura, Temperatura, Additivi, Taglia FROM LottoOUT WHERE ( DataProduzione >= dateadd(dd,-365,getdate()) ) ORDER BY CodiceLotto ", Cnn(0))
        ' Returns one output lot with every column, plus BaseUoM and BaseUoMQty through an outer
        ' join to Articoli. The lot comes back even when its article is missing, with NULL in
        ' those two columns.
        Generale.cmdLeggiLottoOUT = New SqlClient.SqlCommand("SELECT LottoOUT.CodiceLotto, LottoOUT.CodiceArticolo, LottoOUT.Articolo, LottoOUT.NomeItaliano, LottoOUT.NomeLatino, LottoOUT.DataScadenza, LottoOUT.DataProduzione, LottoOUT.Quantita, LottoOUT.Prezzo, LottoOUT.PrezzoEtichetta, LottoOUT.Pezzi, LottoOUT.Colli, LottoOUT.Note, LottoOUT.QuantitaResidua, LottoOUT.TipologiaProduzione, LottoOUT.Glassatura, LottoOUT.Temperatura, LottoOUT.Additivi, LottoOUT.Chiuso, LottoOUT.Stato, LottoOUT.ScadenzaDecongelato, LottoOUT.Taglia, Articoli.BaseUoM, Articoli.BaseUoMQty FROM LottoOUT LEFT OUTER JOIN Articoli ON LottoOUT.CodiceArticolo = Articoli.ID WHERE ( CodiceLotto = @CodiceLotto )", Cnn(0))
        Generale.cmdLeggiLottoOUT.Parameters.Add("@CodiceLotto", SqlDbType.VarChar, 50)
        ' The caller supplies all 22 columns. QuantitaResidua is passed separately from Quantita,
        ' so a new lot's residual is whatever the caller sets; it is not copied from Quantita.
        Generale.cmdAggiungiLottoOUT = New SqlClient.SqlCommand("INSERT INTO LottoOUT ( CodiceLotto, CodiceArticolo, Articolo, NomeItaliano, NomeLatino, DataScadenza, DataProduzione, Quantita, Prezzo, PrezzoEtichetta, Pezzi, Colli, Note, QuantitaResidua, TipologiaProduzione, Glassatura, Temperatura, Additivi, Chiuso, Stato, ScadenzaDecongelato, Taglia ) VALUES ( @CodiceLotto, @CodiceArticolo, @Articolo, @NomeItaliano, @NomeLatino, @DataScadenza, @DataProduzione, @Quantita, @Prezzo, @PrezzoEtichetta, @Pezzi, @Colli, @Note, @QuantitaResidua, @TipologiaProduzione, @Glassatura, @Temperatura, @Additivi, @Chiuso, @Stato, @ScadenzaDecongelato, @Taglia  )", Cnn(0))
        Generale.cmdAggiungiLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@CodiceLotto", SqlDbType.VarChar, 50))
        Generale.cmdAggiungiLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@CodiceArticolo", SqlDbType.VarChar, 21))
        Generale.cmdAggiungiLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Articolo", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@NomeItaliano", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@NomeLatino", SqlDbType.VarChar, 64))
        ' DataScadenza is text, not a date; cmdLeggiLottiOUT reads it as a number of days.
        Generale.cmdAggiungiLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@DataScadenza", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@DataProduzione", SqlDbType.DateTime))
        Generale.cmdAggiungiLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Quantita", SqlDbType.Real))
        Generale.cmdAggiungiLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Prezzo", SqlDbType.Money))
        Generale.cmdAggiungiLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@PrezzoEtichetta", SqlDbType.Money))
        Generale.cmdAggiungiLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Pezzi", SqlDbType.Int))
        Generale.cmdAggiungiLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Colli", SqlDbType.Int))
        ' Note has a type but no size, so each assigned string is sent whole. It travels as
        ' VarChar, so characters outside the database code page may not survive.
        Generale.cmdAggiungiLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Note", SqlDbType.VarChar))
        Generale.cmdAggiungiLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@QuantitaResidua", SqlDbType.Real))
        Generale.cmdAggiungiLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@TipologiaProduzione", SqlDbType.Int))
        Generale.cmdAggiungiLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Glassatura", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Temperatura", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Additivi", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Chiuso", SqlDbType.Bit))
        Generale.cmdAggiungiLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Stato", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@ScadenzaDecongelato", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Taglia", SqlDbType.VarChar, 64))
        ' Rewrites every field of an output lot by its code; the code itself cannot be changed
        ' through this command.
        Generale.cmdModificaLottoOUT = New SqlClient.SqlCommand("UPDATE LottoOUT SET CodiceArticolo=@CodiceArticolo, Articolo=@Articolo, NomeItaliano=@NomeItaliano, NomeLatino=@NomeLatino, DataScadenza=@DataScadenza, DataProduzione=@DataProduzione, Quantita=@Quantita, Prezzo=@Prezzo, PrezzoEtichetta = @PrezzoEtichetta, Pezzi=@Pezzi, Colli=@Colli, Note=@Note, QuantitaResidua=@QuantitaResidua, TipologiaProduzione=@TipologiaProduzione, Glassatura=@Glassatura, Temperatura=@Temperatura, Additivi=@Additivi, Chiuso = @Chiuso, Stato = @Stato, ScadenzaDecongelato=@ScadenzaDecongelato, Taglia = @Taglia WHERE ( CodiceLotto = @CodiceLotto )", Cnn(0))
        Generale.cmdModificaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@CodiceArticolo", SqlDbType.VarChar, 21))
        Generale.cmdModificaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Articolo", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@NomeItaliano", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@NomeLatino", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@DataScadenza", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@DataProduzione", SqlDbType.DateTime))
        Generale.cmdModificaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Quantita", SqlDbType.Real))
        Generale.cmdModificaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Prezzo", SqlDbType.Money))
        Generale.cmdModificaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@PrezzoEtichetta", SqlDbType.Money))
        Generale.cmdModificaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Pezzi", SqlDbType.Int))
        Generale.cmdModificaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Colli", SqlDbType.Int))
        Generale.cmdModificaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Note", SqlDbType.VarChar))
        Generale.cmdModificaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@QuantitaResidua", SqlDbType.Real))
        Generale.cmdModificaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@TipologiaProduzione", SqlDbType.Int))
        Generale.cmdModificaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Glassatura", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Temperatura", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Additivi", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Chiuso", SqlDbType.Bit))
        Generale.cmdModificaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Stato", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@ScadenzaDecongelato", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Taglia", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@CodiceLotto", SqlDbType.VarChar, 50))
        ' Deletes only the LottoOUT row. Its associations, movements, label and ingredients each
        ' have separate delete commands.
        Generale.cmdCancellaLottoOUT = New SqlClient.SqlCommand("DELETE FROM LottoOUT WHERE CodiceLotto = @CodiceLotto ", Cnn(0))
        Generale.cmdCancellaLottoOUT.Parameters.Add("@CodiceLotto", SqlDbType.VarChar, 50)

        ' Sets the residual quantity of an output lot directly, through Cnn(1).
        Generale.cmdSettaQtaResiduaLottoOUT = New SqlClient.SqlCommand("UPDATE LottoOUT SET QuantitaResidua = @QuantitaResidua WHERE ( CodiceLotto = @CodiceLotto )", Cnn(1))
        Generale.cmdSettaQtaResiduaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@QuantitaResidua", SqlDbType.Real))
        Generale.cmdSettaQtaResiduaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@CodiceLotto", SqlDbType.VarChar, 50))

        ' Sets the lot quantity directly, also through Cnn(1). Both setters can therefore share a
        ' transaction with other Cnn(1) commands such as cmdQuantitaResiduaLottoOUT, but not with
        ' the movement commands on Cnn(0).
        Generale.cmdSettaQtaLottoOUT = New SqlClient.SqlCommand("UPDATE LottoOUT SET Quantita = @Quantita WHERE ( CodiceLotto = @CodiceLotto )", Cnn(1))
        Generale.cmdSettaQtaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Quantita", SqlDbType.Real))
        Generale.cmdSettaQtaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@CodiceLotto", SqlDbType.VarChar, 50))

        ' Returns one row for each output lot built from the given input lot.
        Generale.cmdTrovaLottiOUTAssociati = New SqlClient.SqlCommand("SELECT CodiceLottoOUT FROM AssociazioneLotti WHERE ( CodiceLottoIN = @CodiceLottoIN )", Cnn(0))
        Generale.cmdTrovaLottiOUTAssociati.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoIN", SqlDbType.VarChar, 50))

        '--------------------------------------------------------------------------------------------------------------------------

        Generale.cmdLeggiLottiIN = New SqlClient.SqlCommand("SELECT CodiceLotto, CodiceArticolo, Articolo, NomeItaliano, NomeLatino, NomeVariante, MetodoCattura, Finitura, Taglia, StatoFisico, TipoCongelamento, PaeseDiOrigine, ZonaFAO, DataScadenza, CodiceFornitore, Fornitore, DDTFornitore, LottoFornitore, DataArrivo, Quantita, Prezzo, Colli, Note, QuantitaResidua, DataCongelamento, Congelatore FROM LottoIN ORDER BY CodiceLotto ", Cnn(0))
        ' Returns the same columns as cmdLeggiLottiIN, limited to lots whose residual is above 0;
        ' lots at exactly 0 or below are left out.
        Generale.cmdLeggiLottiINQtaResPositiva = New SqlClient.SqlCommand("SELECT CodiceLotto, CodiceArticolo, Articolo, NomeItaliano, NomeLatino, NomeVariante, MetodoCattura, Finitura, Taglia, StatoFisico, TipoCongelamento, PaeseDiOrigine, ZonaFAO, DataScadenza, CodiceFornitore, Fornitore, DDTFornitore, LottoFornitore, DataArrivo, Quantita, Prezzo, Colli, Note, QuantitaResidua, DataCongelamento, Congelatore FROM LottoIN where QuantitaResidua > 0 ORDER BY CodiceLotto", Cnn(0))
        ' Returns the input lots linked to one output lot, in Sequenza order, with the quantity
        ' taken from each as QtaPrelevata. The RIGHT OUTER JOIN keeps every association even when
        ' no movement matches its IN/OUT pair, leaving QtaPrelevata NULL. Two movements for one
        ' pair make the association appear twice. The LEFT OUTER JOIN keeps associations whose
        ' input lot was deleted, with NULL lot columns.
        Generale.cmdLottiINAssociati = New SqlClient.SqlCommand("SELECT Sequenza, LottoIN.CodiceLotto, LottoIN.CodiceArticolo, LottoIN.Articolo, LottoIN.NomeItaliano, LottoIN.NomeLatino, LottoIN.NomeVariante, LottoIN.MetodoCattura, LottoIN.Finitura, LottoIN.Taglia, LottoIN.StatoFisico, LottoIN.TipoCongelamento, LottoIN.PaeseDiOrigine, LottoIN.ZonaFAO, LottoIN.DataScadenza, LottoIN.CodiceFornitore, LottoIN.Fornitore, LottoIN.DDTFornitore, LottoIN.LottoFornitore, LottoIN.DataArrivo, LottoIN.Quantita, LottoIN.Prezzo, LottoIN.Colli, LottoIN.Note, LottoIN.QuantitaResidua, LottoIN.DataCongelamento, LottoIN.Congelatore, Movimento.Quantita AS QtaPrelevata FROM Movimento RIGHT OUTER JOIN AssociazioneLotti ON Movimento.CodiceLottoOUT = AssociazioneLotti.CodiceLottoOUT AND Movimento.CodiceLottoIN = AssociazioneLotti.CodiceLottoIN LEFT OUTER JOIN LottoIN ON AssociazioneLotti.CodiceLottoIN = LottoIN.CodiceLotto WHERE ( AssociazioneLotti.CodiceLottoOUT = @CodiceLottoOUT )ORDER BY Sequenza", Cnn(1))
        Generale.cmdLottiINAssociati.Parameters.Add("@CodiceLottoOUT", SqlDbType.VarChar, 50)
        ' Reads one input lot together with Chiuso, Stato and Additivi, which the list queries
        ' above do not return. It runs on Cnn(1).
        Generale.cmdLeggiLottoIN = New SqlClient.SqlCommand("SELECT CodiceLotto, CodiceArticolo, Articolo, NomeItaliano, NomeLatino, NomeVariante, MetodoCattura, Finitura, Taglia, StatoFisico, TipoCongelamento, PaeseDiOrigine, ZonaFAO, DataScadenza, CodiceFornitore, Fornitore, DDTFornitore, LottoFornitore, DataArrivo, Quantita, Prezzo, Colli, Note, QuantitaResidua, DataCongelamento, Congelatore, Chiuso, Stato, Additivi FROM LottoIN WHERE ( CodiceLotto = @CodiceLotto ) ", Cnn(1))
        Generale.cmdLeggiLottoIN.Parameters.Add("@CodiceLotto", SqlDbType.VarChar, 50)
        ' Deletes one input lot row. cmdTrovaAssociazioneLottoIN counts the associations that
        ' still refer to that lot.
        Generale.cmdCancellaLottoIN = New SqlClient.SqlCommand("DELETE FROM LottoIN WHERE CodiceLotto = @CodiceLotto ", Cnn(0))
        Generale.cmdCancellaLottoIN.Parameters.Add("@CodiceLotto", SqlDbType.VarChar, 50)
        ' Counts the AssociazioneLotti rows that use an input lot; 0 means no output lot has been
        ' built from it.
        Generale.cmdTrovaAssociazioneLottoIN = New SqlClient.SqlCommand("SELECT COUNT(CodiceLottoIN) AS NumeroAssociazioni FROM AssociazioneLotti WHERE ( CodiceLottoIN = @CodiceLottoIN) ", Cnn(0))
        Generale.cmdTrovaAssociazioneLottoIN.Parameters.Add("@CodiceLottoIN", SqlDbType.VarChar, 50)
        ' Counts input lots carrying the code, so a result of 0 shows the code is still free
        ' before an insert.
        Generale.cmdTrovaLottoIN = New SqlClient.SqlCommand("SELECT COUNT(CodiceLotto) AS NumeroLotti FROM LottoIN WHERE ( CodiceLotto = @CodiceLotto ) ", Cnn(0))
        Generale.cmdTrovaLottoIN.Parameters.Add("@CodiceLotto", SqlDbType.VarChar, 50)
        ' Inserts all 29 LottoIN columns; as with output lots, the caller sets QuantitaResidua.
        Generale.cmdAggiungiLottoIN = New SqlClient.SqlCommand("INSERT INTO LottoIN ( CodiceLotto, CodiceArticolo, Articolo, NomeItaliano, NomeLatino, NomeVariante, MetodoCattura, Finitura, Taglia, StatoFisico, TipoCongelamento, PaeseDiOrigine, ZonaFAO, DataScadenza, CodiceFornitore, Fornitore, DDTFornitore, LottoFornitore, DataArrivo, Quantita, Prezzo, Colli, Note, QuantitaResidua, DataCongelamento, Congelatore, Chiuso, Stato, Additivi ) VALUES ( @CodiceLotto, @CodiceArticolo, @Articolo, @NomeItaliano, @NomeLatino, @NomeVariante, @MetodoCattura, @Finitura, @Taglia, @StatoFisico, @TipoCongelamento, @PaeseDiOrigine, @ZonaFAO, @DataScadenza, @CodiceFornitore, @Fornitore, @DDTFornitore, @LottoFornitore, @DataArrivo, @Quantita, @Prezzo, @Colli, @Note, @QuantitaResidua, @DataCongelamento, @Congelatore, @Chiuso, @Stato, @Additivi )", Cnn(0))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@CodiceLotto", SqlDbType.VarChar, 50))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@CodiceArticolo", SqlDbType.VarChar, 21))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Articolo", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@NomeItaliano", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@NomeLatino", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@NomeVariante", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@MetodoCattura", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Finitura", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Taglia", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@StatoFisico", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@TipoCongelamento", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@PaeseDiOrigine", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@ZonaFAO", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@DataScadenza", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@CodiceFornitore", SqlDbType.VarChar, 12))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Fornitore", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@DDTFornitore", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@LottoFornitore", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@DataArrivo", SqlDbType.DateTime))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Quantita", SqlDbType.Real))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Prezzo", SqlDbType.Money))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Colli", SqlDbType.Int))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Note", SqlDbType.VarChar))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@QuantitaResidua", SqlDbType.Real))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@DataCongelamento", SqlDbType.DateTime))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Congelatore", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Chiuso", SqlDbType.Bit))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Stato", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Additivi", SqlDbType.VarChar, 64))
        ' Changes only the note and the freezing data of an input lot, leaving quantities,
        ' supplier fields and article untouched.
        Generale.cmdModificaLimitataLottoIN = New SqlClient.SqlCommand("UPDATE LottoIN SET Note=@Note, Congelatore=@Congelatore, DataCongelamento=@DataCongelamento WHERE ( CodiceLotto = @CodiceLotto )", Cnn(0))
        Generale.cmdModificaLimitataLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Note", SqlDbType.VarChar))
        Generale.cmdModificaLimitataLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Congelatore", SqlDbType.VarChar, 64))
        Generale.cmdModificaLimitataLottoIN.Parameters.Add(New SqlClient.SqlParameter("@DataCongelamento", SqlDbType.DateTime))
        Generale.cmdModificaLimitataLottoIN.Parameters.Add(New SqlClient.SqlParameter("@CodiceLotto", SqlDbType.VarChar, 50))
        ' The output-lot counterpart changes only the note and ScadenzaDecongelato.
        Generale.cmdModificaLimitataLottoOUT = New SqlClient.SqlCommand("UPDATE LottoOUT SET Note=@Note, ScadenzaDecongelato=@ScadenzaDecongelato WHERE ( CodiceLotto = @CodiceLotto )", Cnn(0))
        Generale.cmdModificaLimitataLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@Note", SqlDbType.VarChar))
        Generale.cmdModificaLimitataLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@ScadenzaDecongelato", SqlDbType.VarChar, 64))
        Generale.cmdModificaLimitataLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@CodiceLotto", SqlDbType.VarChar, 50))
        ' Rewrites every field of an input lot, keyed by its code.
        Generale.cmdModificaLottoIN = New SqlClient.SqlCommand("UPDATE LottoIN SET CodiceArticolo=@CodiceArticolo, Articolo=@Articolo, NomeItaliano=@NomeItaliano, NomeLatino=@NomeLatino, NomeVariante=@NomeVariante, MetodoCattura=@MetodoCattura, Finitura=@Finitura, Taglia=@Taglia, StatoFisico=@StatoFisico, TipoCongelamento=@TipoCongelamento, PaeseDiOrigine=@PaeseDiOrigine, ZonaFAO=@ZonaFAO, DataScadenza=@DataScadenza, CodiceFornitore=@CodiceFornitore, Fornitore=@Fornitore, DDTFornitore=@DDTFornitore, LottoFornitore=@LottoFornitore, DataArrivo=@DataArrivo, Quantita=@Quantita, Prezzo=@Prezzo, Colli=@Colli, Note=@Note, QuantitaResidua=@QuantitaResidua, DataCongelamento=@DataCongelamento, Congelatore=@Congelatore, Chiuso = @Chiuso, Stato = @Stato, Additivi = @Additivi WHERE ( CodiceLotto = @CodiceLotto )", Cnn(0))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@CodiceArticolo", SqlDbType.VarChar, 21))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Articolo", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@NomeItaliano", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@NomeLatino", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@NomeVariante", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@MetodoCattura", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Finitura", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Taglia", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@StatoFisico", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@TipoCongelamento", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@PaeseDiOrigine", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@ZonaFAO", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@DataScadenza", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@CodiceFornitore", SqlDbType.VarChar, 12))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Fornitore", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@DDTFornitore", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@LottoFornitore", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@DataArrivo", SqlDbType.DateTime))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Quantita", SqlDbType.Real))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Prezzo", SqlDbType.Money))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Colli", SqlDbType.Int))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Note", SqlDbType.VarChar))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@QuantitaResidua", SqlDbType.Real))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@DataCongelamento", SqlDbType.DateTime))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Congelatore", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Chiuso", SqlDbType.Bit))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Stato", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Additivi", SqlDbType.VarChar, 64))
        Generale.cmdModificaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@CodiceLotto", SqlDbType.VarChar, 50))

        ' Sets an input lot's residual directly through Cnn(1), the same connection on which
        ' cmdQuantitaTotaleLottoIN sums that lot's movements.
        Generale.cmdSettaQtaResiduaLottoIN = New SqlClient.SqlCommand("UPDATE LottoIN SET QuantitaResidua = @QuantitaResidua WHERE ( CodiceLotto = @CodiceLotto )", Cnn(1))
        Generale.cmdSettaQtaResiduaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@QuantitaResidua", SqlDbType.Real))
        Generale.cmdSettaQtaResiduaLottoIN.Parameters.Add(New SqlClient.SqlParameter("@CodiceLotto", SqlDbType.VarChar, 50))

        ' Deletes one movement by its Codice.
        Generale.cmdCancellaMovimento = New SqlClient.SqlCommand("DELETE FROM Movimento WHERE ( Codice = @Codice )", Cnn(0))
        Generale.cmdCancellaMovimento.Parameters.Add("@Codice", SqlDbType.Int)

        ' Adds @Quantita to the movement of an IN/OUT pair instead of replacing it, so a negative
        ' value lowers it. Every movement of the pair is changed, whatever its Stato.
        Generale.cmdAggiornaMovimentoAssociazione = New SqlClient.SqlCommand("UPDATE Movimento SET Quantita = Quantita + @Quantita WHERE ( CodiceLottoIN = @CodiceLottoIN AND CodiceLottoOUT = @CodiceLottoOUT  )", Cnn(0))
        Generale.cmdAggiornaMovimentoAssociazione.Parameters.Add(New SqlClient.SqlParameter("@Quantita", SqlDbType.Real))
        Generale.cmdAggiornaMovimentoAssociazione.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoIN", SqlDbType.VarChar, 50))
        Generale.cmdAggiornaMovimentoAssociazione.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))

        ' Removes every movement of one IN/OUT pair, whatever its Stato.
        Generale.cmdCancellaMovimentoAssociazione = New SqlClient.SqlCommand("DELETE FROM Movimento WHERE ( CodiceLottoIN = @CodiceLottoIN AND CodiceLottoOUT = @CodiceLottoOUT  )", Cnn(0))
        Generale.cmdCancellaMovimentoAssociazione.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoIN", SqlDbType.VarChar, 50))
        Generale.cmdCancellaMovimentoAssociazione.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))

        ' Removes every movement whose output lot is the given one.
        Generale.cmdCancellaMovimentiAssociazioneCodiceOUT = New SqlClient.SqlCommand("DELETE FROM Movimento WHERE ( CodiceLottoOUT = @CodiceLottoOUT  )", Cnn(0))
        Generale.cmdCancellaMovimentiAssociazioneCodiceOUT.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))

        ' Removes every movement that takes from the given input lot, including movements with an
        ' empty output lot.
        Generale.cmdCancellaMovimentiAssociazioneCodiceIN = New SqlClient.SqlCommand("DELETE FROM Movimento WHERE ( CodiceLottoIN = @CodiceLottoIN  )", Cnn(0))
        Generale.cmdCancellaMovimentiAssociazioneCodiceIN.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoIN", SqlDbType.VarChar, 50))

        ' Removes the movements with Stato 'B' of one note code, through Cnn(1). The single-lot
        ' variant below runs on Cnn(0), so the two cannot share one transaction.
        Generale.cmdCancellaMovimentiDellaBolla = New SqlClient.SqlCommand("DELETE FROM Movimento WHERE ( Stato = 'B' AND CodBolla = @CodBolla  )", Cnn(1))
        Generale.cmdCancellaMovimentiDellaBolla.Parameters.Add(New SqlClient.SqlParameter("@CodBolla", SqlDbType.Int))
        Generale.cmdCancellaMovimentoDellaBolla = New SqlClient.SqlCommand("DELETE FROM Movimento WHERE ( CodiceLottoOUT = @CodiceLottoOUT AND Stato = 'B' AND CodBolla = @CodBolla  )", Cnn(0))
        Generale.cmdCancellaMovimentoDellaBolla.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))
        Generale.cmdCancellaMovimentoDellaBolla.Parameters.Add(New SqlClient.SqlParameter("@CodBolla", SqlDbType.Int))

        ' Returns 'M' movements whose output lot is the empty string, ordered by date. The test is
        ' an equality with '', so a movement whose CodiceLottoOUT is NULL does not match.
        Generale.cmdLeggiMovimentiUtenteIN = New SqlClient.SqlCommand("SELECT Codice, CodiceLottoIN, CodiceLottoOUT, Quantita, Data, Stato FROM Movimento WHERE ( CodiceLottoOUT = '' AND Stato = 'M' ) ORDER BY Data", Cnn(0))
        ' Returns the opposite side, 'M' movements with an empty input lot, and also reads Reso.
        Generale.cmdLeggiMovimentiUtenteOUT = New SqlClient.SqlCommand("SELECT Codice, CodiceLottoIN, CodiceLottoOUT, Quantita, Data, Stato, Reso FROM Movimento WHERE (CodiceLottoIN = '' AND  Stato = 'M' ) ORDER BY Data", Cnn(0))
        ' Reads one movement by Codice; the ORDER BY changes nothing for a single row.
        Generale.cmdLeggiMovimentoUtente = New SqlClient.SqlCommand("SELECT Codice, CodiceLottoIN, CodiceLottoOUT, Quantita, Data, Stato, Reso FROM Movimento WHERE ( Codice = @Codice ) ORDER BY Data", Cnn(0))
        Generale.cmdLeggiMovimentoUtente.Parameters.Add("@Codice", SqlDbType.Int)
        ' The caller supplies Codice. Stato holds up to 2 characters, and the codes compared in
        ' this module are 'B', 'I' and 'M'. CodBolla is the note code matched by the 'B' delete
        ' and update commands, and Reso is a bit.
        Generale.cmdAggiungiMovimento = New SqlClient.SqlCommand("INSERT INTO Movimento (Codice, CodiceLottoIN, CodiceLottoOUT, Quantita, Data, Stato, CodBolla, Reso ) VALUES ( @Codice, @CodiceLottoIN, @CodiceLottoOUT, @Quantita, @Data, @Stato, @CodBolla, @Reso  )", Cnn(0))
        Generale.cmdAggiungiMovimento.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.Int))
        Generale.cmdAggiungiMovimento.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoIN", SqlDbType.VarChar, 50))
        Generale.cmdAggiungiMovimento.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))
        Generale.cmdAggiungiMovimento.Parameters.Add(New SqlClient.SqlParameter("@Quantita", SqlDbType.Real))
        Generale.cmdAggiungiMovimento.Parameters.Add(New SqlClient.SqlParameter("@Data", SqlDbType.DateTime))
        Generale.cmdAggiungiMovimento.Parameters.Add(New SqlClient.SqlParameter("@Stato", SqlDbType.VarChar, 2))
        Generale.cmdAggiungiMovimento.Parameters.Add(New SqlClient.SqlParameter("@CodBolla", SqlDbType.Int))
        Generale.cmdAggiungiMovimento.Parameters.Add(New SqlClient.SqlParameter("@Reso", SqlDbType.Bit))
        ' Rewrites a movement by Codice, every field except Esportata.
        Generale.cmdModificaMovimento = New SqlClient.SqlCommand("UPDATE Movimento SET CodiceLottoIN = @CodiceLottoIN, CodiceLottoOUT = @CodiceLottoOUT, Quantita = @Quantita, Data = @Data, Stato = @Stato, CodBolla = @CodBolla, Reso = @Reso WHERE ( Codice = @Codice )", Cnn(0))
        Generale.cmdModificaMovimento.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoIN", SqlDbType.VarChar, 50))
        Generale.cmdModificaMovimento.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))
        Generale.cmdModificaMovimento.Parameters.Add(New SqlClient.SqlParameter("@Quantita", SqlDbType.Real))
        Generale.cmdModificaMovimento.Parameters.Add(New SqlClient.SqlParameter("@Data", SqlDbType.DateTime))
        Generale.cmdModificaMovimento.Parameters.Add(New SqlClient.SqlParameter("@Stato", SqlDbType.VarChar, 2))
        Generale.cmdModificaMovimento.Parameters.Add(New SqlClient.SqlParameter("@CodBolla", SqlDbType.Int))
        Generale.cmdModificaMovimento.Parameters.Add(New SqlClient.SqlParameter("@Reso", SqlDbType.Bit))
        Generale.cmdModificaMovimento.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.Int))
        ' Updates the quantity and date of the 'I' movement of an IN/OUT pair; movements of that
        ' pair with another Stato are untouched.
        Generale.cmdModificaMovimentoLottoIN = New SqlClient.SqlCommand("UPDATE Movimento SET Quantita = @Quantita, Data = @Data WHERE ( CodiceLottoIN = @CodiceLottoIN AND CodiceLottoOUT = @CodiceLottoOUT AND Stato = 'I' )", Cnn(0))
        Generale.cmdModificaMovimentoLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Quantita", SqlDbType.Real))
        Generale.cmdModificaMovimentoLottoIN.Parameters.Add(New SqlClient.SqlParameter("@Data", SqlDbType.DateTime))
        Generale.cmdModificaMovimentoLottoIN.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoIN", SqlDbType.VarChar, 50))
        Generale.cmdModificaMovimentoLottoIN.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))
        ' Updates the quantity and date of the 'B' movement of an IN/OUT pair within one note
        ' code.
        Generale.cmdModificaMovimentoBollaPerCodiceLotto = New SqlClient.SqlCommand("UPDATE Movimento SET Quantita = @Quantita, Data = @Data WHERE ( CodiceLottoIN = @CodiceLottoIN AND CodiceLottoOUT = @CodiceLottoOUT AND CodBolla = @CodBolla AND Stato = 'B')", Cnn(0))
        Generale.cmdModificaMovimentoBollaPerCodiceLotto.Parameters.Add(New SqlClient.SqlParameter("@Quantita", SqlDbType.Real))
        Generale.cmdModificaMovimentoBollaPerCodiceLotto.Parameters.Add(New SqlClient.SqlParameter("@Data", SqlDbType.DateTime))
        Generale.cmdModificaMovimentoBollaPerCodiceLotto.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoIN", SqlDbType.VarChar, 50))
        Generale.cmdModificaMovimentoBollaPerCodiceLotto.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))
        Generale.cmdModificaMovimentoBollaPerCodiceLotto.Parameters.Add(New SqlClient.SqlParameter("@CodBolla", SqlDbType.Int))

        ' Sums the quantities of all movements that take from the input lot, through Cnn(1). With
        ' no movement SUM is NULL, so the scalar result is DBNull rather than 0.
        Generale.cmdQuantitaTotaleLottoIN = New SqlClient.SqlCommand("SELECT SUM(Quantita) AS Quantita FROM Movimento WHERE ( CodiceLottoIN = @CodiceLottoIN ) ", Cnn(1))
        Generale.cmdQuantitaTotaleLottoIN.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoIN", SqlDbType.VarChar, 50))
        ' Sums only the positive movements on the output lot that have an empty input lot. For
        ' movements of +10, +5 and -3 it returns 15, while cmdQuantitaResiduaLottoOUT, which keeps
        ' the sign, returns 12.
        Generale.cmdQuantitaCaricataLottoOUT = New SqlClient.SqlCommand("SELECT SUM(Quantita) AS Quantita FROM Movimento WHERE ( CodiceLottoOUT = @CodiceLottoOUT AND CodiceLottoIN = '' AND Quantita > 0 ) ", Cnn(1))
        Generale.cmdQuantitaCaricataLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))
        ' Applies the same filter without the sign test. Both queries return DBNull when the lot
        ' has no such movement.
        Generale.cmdQuantitaResiduaLottoOUT = New SqlClient.SqlCommand("SELECT SUM(Quantita) AS Quantita FROM Movimento WHERE ( CodiceLottoOUT = @CodiceLottoOUT AND CodiceLottoIN = '' ) ", Cnn(1))
        Generale.cmdQuantitaResiduaLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))

        ' Counts the AssociazioneLottiIN rows whose main code is the lot. The parameter has no
        ' size, so it takes the length of each value.
        Generale.cmdHaSottoLavorazioni_IN = New SqlClient.SqlCommand("SELECT COUNT(CodiceLottoIN) AS NumLavorazioni FROM AssociazioneLottiIN WHERE ( CodiceLottoIN = @CodiceLottoIN )", Cnn(0))
        Generale.cmdHaSottoLavorazioni_IN.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoIN", SqlDbType.VarChar))
        ' Links an input lot to an associated one; both codes are 50 characters.
        Generale.cmdAggiungiAssociazioneLottiIN = New SqlClient.SqlCommand("INSERT INTO AssociazioneLottiIN ( CodiceLottoIN, CodiceLottoINAssociato ) VALUES ( @CodiceLottoIN, @CodiceLottoINAssociato )", Cnn(0))
        Generale.cmdAggiungiAssociazioneLottiIN.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoIN", SqlDbType.VarChar, 50))
        Generale.cmdAggiungiAssociazioneLottiIN.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoINAssociato", SqlDbType.VarChar, 50))
        ' Deletes by the associated code, not the main one. It removes every row where the lot is
        ' the associated side, whatever main lot it is tied to, while rows where it is the main
        ' lot remain.
        Generale.cmdCancellaAssociazioniLottoIN = New SqlClient.SqlCommand("DELETE FROM AssociazioneLottiIN WHERE ( CodiceLottoINAssociato = @CodiceLottoINAssociato )", Cnn(0))
        Generale.cmdCancellaAssociazioniLottoIN.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoINAssociato", SqlDbType.VarChar, 50))

        ' The three AssociazioneLottiOUT commands repeat the input-side trio for output lots:
        ' count by main code, insert a pair, delete by associated code.
        Generale.cmdHaSottoLavorazioni_OUT = New SqlClient.SqlCommand("SELECT COUNT(CodiceLottoOUT) AS NumLavorazioni FROM AssociazioneLottiOUT WHERE ( CodiceLottoOUT = @CodiceLottoOUT )", Cnn(0))
        Generale.cmdHaSottoLavorazioni_OUT.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar))
        Generale.cmdAggiungiAssociazioneLottiOUT = New SqlClient.SqlCommand("INSERT INTO AssociazioneLottiOUT ( CodiceLottoOUT, CodiceLottoOUTAssociato ) VALUES ( @CodiceLottoOUT, @CodiceLottoOUTAssociato )", Cnn(0))
        Generale.cmdAggiungiAssociazioneLottiOUT.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))
        Generale.cmdAggiungiAssociazioneLottiOUT.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUTAssociato", SqlDbType.VarChar, 50))
        ' As on the input side, deletion matches only the associated column, so rows where the lot
        ' is the main code survive.
        Generale.cmdCancellaAssociazioniLottoOUT = New SqlClient.SqlCommand("DELETE FROM AssociazioneLottiOUT WHERE ( CodiceLottoOUTAssociato = @CodiceLottoOUTAssociato )", Cnn(0))
        Generale.cmdCancellaAssociazioniLottoOUT.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUTAssociato", SqlDbType.VarChar, 50))

        ' Adds an association at an explicit position; Sequenza sets the order of the input lots
        ' in cmdLottiINAssociati.
        Generale.cmdAggiungiAssociazione = New SqlClient.SqlCommand("INSERT INTO AssociazioneLotti ( CodiceLottoIN, CodiceLottoOUT, Sequenza ) VALUES ( @CodiceLottoIN, @CodiceLottoOUT, @Sequenza )", Cnn(0))
        Generale.cmdAggiungiAssociazione.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoIN", SqlDbType.VarChar, 50))
        Generale.cmdAggiungiAssociazione.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))
        Generale.cmdAggiungiAssociazione.Parameters.Add(New SqlClient.SqlParameter("@Sequenza", SqlDbType.Int))
        ' Returns the highest Sequenza of an output lot, or -1 when it has none, so adding 1 gives
        ' 0 for the first association. For positions 0, 1 and 2 it returns 2.
        Generale.cmdTrovaUltimaSequenzaAssociazione = New SqlClient.SqlCommand("SELECT COALESCE(MAX(Sequenza),-1) FROM AssociazioneLotti WHERE ( CodiceLottoOUT = @CodiceLottoOUT ) ", Cnn(0))
        Generale.cmdTrovaUltimaSequenzaAssociazione.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))
        ' Opens a gap at @Rif: with positions 0 to 3 and @Rif 2, the rows become 0, 1, 3, 4,
        ' leaving 2 free for a new association.
        Generale.cmdPiu1SequenzaAssociazioni = New SqlClient.SqlCommand("UPDATE AssociazioneLotti SET Sequenza = ( Sequenza + 1) WHERE ( CodiceLottoOUT = @CodiceLottoOUT AND Sequenza >= @Rif ) ", Cnn(0))
        Generale.cmdPiu1SequenzaAssociazioni.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))
        Generale.cmdPiu1SequenzaAssociazioni.Parameters.Add(New SqlClient.SqlParameter("@Rif", SqlDbType.Int))
        ' Closes a gap: after position 2 is deleted from 0 to 3, @Rif 2 turns 0, 1, 3 into 0, 1,
        ' 2. If it runs while position @Rif is still in use, two rows end up at @Rif - 1.
        Generale.cmdMeno1SequenzaAssociazioni = New SqlClient.SqlCommand("UPDATE AssociazioneLotti SET Sequenza = ( Sequenza - 1) WHERE ( CodiceLottoOUT = @CodiceLottoOUT AND Sequenza >= @Rif ) ", Cnn(0))
        Generale.cmdMeno1SequenzaAssociazioni.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))
        Generale.cmdMeno1SequenzaAssociazioni.Parameters.Add(New SqlClient.SqlParameter("@Rif", SqlDbType.Int))
        ' Returns the position of one IN/OUT pair, or no row when the pair is not associated.
        Generale.cmdLeggiSequenzaAssociazione = New SqlClient.SqlCommand("SELECT Sequenza FROM AssociazioneLotti WHERE ( CodiceLottoIN = @CodiceLottoIN AND CodiceLottoOUT = @CodiceLottoOUT ) ", Cnn(0))
        Generale.cmdLeggiSequenzaAssociazione.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoIN", SqlDbType.VarChar, 50))
        Generale.cmdLeggiSequenzaAssociazione.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))
        ' Removes one pair but leaves the others' positions as they are, so a gap remains until
        ' cmdMeno1SequenzaAssociazioni closes it.
        Generale.cmdCancellaAssociazione = New SqlClient.SqlCommand("DELETE FROM AssociazioneLotti WHERE ( CodiceLottoIN = @CodiceLottoIN AND CodiceLottoOUT = @CodiceLottoOUT )", Cnn(0))
        Generale.cmdCancellaAssociazione.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoIN", SqlDbType.VarChar, 50))
        Generale.cmdCancellaAssociazione.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))
        ' Removes every association of an output lot.
        Generale.cmdCancellaAssociazioniLotto = New SqlClient.SqlCommand("DELETE FROM AssociazioneLotti WHERE ( CodiceLottoOUT = @CodiceLottoOUT )", Cnn(0))
        Generale.cmdCancellaAssociazioniLotto.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))
        ' Sets the position of one pair directly, with no shifting of the others.
        Generale.cmdModificaAssociazione = New SqlClient.SqlCommand("UPDATE AssociazioneLotti SET Sequenza = @Sequenza WHERE ( CodiceLottoIN = @CodiceLottoIN AND CodiceLottoOUT = @CodiceLottoOUT )", Cnn(0))
        Generale.cmdModificaAssociazione.Parameters.Add(New SqlClient.SqlParameter("@Sequenza", SqlDbType.Int))
        Generale.cmdModificaAssociazione.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoIN", SqlDbType.VarChar, 50))
        Generale.cmdModificaAssociazione.Parameters.Add(New SqlClient.SqlParameter("@CodiceLottoOUT", SqlDbType.VarChar, 50))
        ' Reads temperatura of one production type through Cnn(0).
        Generale.cmdLeggiTemperatura = New SqlClient.SqlCommand("SELECT temperatura FROM TipologiaProduzione WHERE ( ID = @ID )", Cnn(0))
        Generale.cmdLeggiTemperatura.Parameters.Add(New SqlClient.SqlParameter("@ID", SqlDbType.Int))
        ' Returns the names linked to one article, or no row when it has none.
        Generale.cmdCercaAssociazioneArticoloNomi = New SqlClient.SqlCommand("SELECT NomeItaliano, NomeLatino FROM Associa_Nomi_Articoli WHERE ( CodiceArticolo = @CodiceArticolo )", Cnn(0))
        Generale.cmdCercaAssociazioneArticoloNomi.Parameters.Add("@CodiceArticolo", SqlDbType.VarChar, 21)
        ' Returns the full Nomi list, ordered by Italian name.
        Generale.cmdLeggiNomi = New SqlClient.SqlCommand("SELECT NomeItaliano, NomeLatino FROM Nomi ORDER BY NomeItaliano", Cnn(0))
        ' Stores an article's names as non-Unicode VarChar(50), narrower than the 64-character
        ' NVarChar slots used when names are copied into the lot tables.
        Generale.cmdNuovaAssociazioneNomiArticolo = New SqlClient.SqlCommand("INSERT INTO Associa_Nomi_Articoli (CodiceArticolo, NomeItaliano, NomeLatino) VALUES ( @CodiceArticolo, @NomeItaliano, @NomeLatino ) ", Cnn(0))
        Generale.cmdNuovaAssociazioneNomiArticolo.Parameters.Add("@CodiceArticolo", SqlDbType.VarChar, 21)
        Generale.cmdNuovaAssociazioneNomiArticolo.Parameters.Add("@NomeItaliano", SqlDbType.VarChar, 50)
        Generale.cmdNuovaAssociazioneNomiArticolo.Parameters.Add("@NomeLatino", SqlDbType.VarChar, 50)
        ' Changes both names of an article that already has a row; with no row, zero rows are
        ' affected and nothing is inserted.
        Generale.cmdModificaAssociazioneNomiArticolo = New SqlClient.SqlCommand("UPDATE Associa_Nomi_Articoli SET NomeItaliano = @NomeItaliano, NomeLatino = @NomeLatino WHERE ( CodiceArticolo = @CodiceArticolo ) ", Cnn(0))
        Generale.cmdModificaAssociazioneNomiArticolo.Parameters.Add("@NomeItaliano", SqlDbType.VarChar, 50)
        Generale.cmdModificaAssociazioneNomiArticolo.Parameters.Add("@NomeLatino", SqlDbType.VarChar, 50)
        Generale.cmdModificaAssociazioneNomiArticolo.Parameters.Add("@CodiceArticolo", SqlDbType.VarChar, 21)


        '------------------------------- DB di Export usati da XP ---------------------------------------------------
        Generale.CnnMagoXP = New SqlClient.SqlConnection(My.Settings.StrCnnDBExport)
        ' Counts movements not yet exported, meaning Esportata is NULL or 0. The view is read
        ' through Cnn(0), not through the export connection.
        Generale.cmdConteggioEXPMovimenti = New SqlClient.SqlCommand("SELECT COUNT(Codice) AS Conteggio FROM EXP_Movimenti_View WHERE ( Esportata IS NULL or Esportata = 0 ) ", Cnn(0))
        ' Counts pending note lines in the same way through EXP_Bolle_View.
        Generale.cmdConteggioEXPBolle = New SqlClient.SqlCommand("SELECT COUNT(CodiceMovimentoBolla) AS Conteggio FROM EXP_Bolle_View WHERE ( Esportata IS NULL or Esportata = 0 ) ", Cnn(0))
        ' Reads the pending movements; its column list matches the parameters of
        ' cmdAggiungiEXPMovimento one for one.
        Generale.cmdLeggiEXPMovimenti = New SqlClient.SqlCommand("SELECT Codice, CodiceArticolo, Quantita, Stato, Prezzo, Data, Fornitore, DDTFornitore, Esportata FROM EXP_Movimenti_View WHERE ( Esportata IS NULL or Esportata = 0 ) ", Cnn(0))
        ' Reads the pending note rows, whose columns match the parameters of cmdAggiungiEXPBolla.
        Generale.cmdLeggiEXPBolle = New SqlClient.SqlCommand("SELECT CodiceTestataBolla, Data, Cliente, Sede, TipoBolla, NumeroBolla, CodiceMovimentoBolla, CodiceArticolo, Quantita, PrezzoUnitario, Esportata FROM EXP_Bolle_View WHERE ( Esportata IS NULL or Esportata = 0 ) ", Cnn(0))
        ' Marks one movement's Esportata value. The pending views treat 0 and NULL as not exported
        ' and the CTRL counts look for 1, so any other value leaves a row outside both.
        Generale.cmdModificaEsportataMovimento = New SqlClient.SqlCommand("UPDATE Movimento SET Esportata = @Esportata WHERE Codice = @Codice ", Cnn(0))
        Generale.cmdModificaEsportataMovimento.Parameters.Add(New SqlClient.SqlParameter("@Esportata", SqlDbType.Int))
        Generale.cmdModificaEsportataMovimento.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.Int))
        ' Marks one note line in the same way.
        Generale.cmdModificaEsportataBolla = New SqlClient.SqlCommand("UPDATE MovimentoBolla SET Esportata = @Esportata WHERE Codice = @Codice ", Cnn(0))
        Generale.cmdModificaEsportataBolla.Parameters.Add(New SqlClient.SqlParameter("@Esportata", SqlDbType.Int))
        Generale.cmdModificaEsportataBolla.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.Int))

        ' Marks the header that owns a note line. The UPDATE ... FROM reaches TestataBolla through
        ' MovimentoBolla, so passing a line Codice sets Esportata on that line's header, and
        ' changes nothing if the line does not exist.
        Generale.cmdModificaEsportataTestataBolla = New SqlClient.SqlCommand(" UPDATE TestataBolla SET Esportata = @Esportata FROM MovimentoBolla LEFT OUTER JOIN TestataBolla ON MovimentoBolla.CodiceTestataBolla = TestataBolla.Codice WHERE MovimentoBolla.Codice = @Codice", Cnn(0))
        Generale.cmdModificaEsportataTestataBolla.Parameters.Add(New SqlClient.SqlParameter("@Esportata", SqlDbType.Int))
        Generale.cmdModificaEsportataTestataBolla.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.Int))

        ' Writes into the export database table named by the TabEXP_Movimenti setting; the name is
        ' pasted into the text when creaCommand runs. This connection is not Cnn(0), so the export
        ' insert and the Esportata update are separate operations. If the marking fails after the
        ' insert, the next read of the pending view returns the row again.
        Generale.cmdAggiungiEXPMovimento = New SqlClient.SqlCommand("INSERT INTO " & My.Settings.TabEXP_Movimenti & " ( Codice, CodiceArticolo, Quantita, Stato, Prezzo, Data, Fornitore, DDTFornitore, Esportata ) VALUES ( @Codice, @CodiceArticolo, @Quantita, @Stato, @Prezzo, @Data, @Fornitore, @DDTFornitore, @Esportata )", CnnMagoXP)
        Generale.cmdAggiungiEXPMovimento.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.Int))
        Generale.cmdAggiungiEXPMovimento.Parameters.Add(New SqlClient.SqlParameter("@CodiceArticolo", SqlDbType.VarChar, 21))
        Generale.cmdAggiungiEXPMovimento.Parameters.Add(New SqlClient.SqlParameter("@Quantita", SqlDbType.Real))
        ' Stato is 8 characters here, wider than the 2-character Stato of Movimento.
        Generale.cmdAggiungiEXPMovimento.Parameters.Add(New SqlClient.SqlParameter("@Stato", SqlDbType.VarChar, 8))
        Generale.cmdAggiungiEXPMovimento.Parameters.Add(New SqlClient.SqlParameter("@Prezzo", SqlDbType.Money))
        Generale.cmdAggiungiEXPMovimento.Parameters.Add(New SqlClient.SqlParameter("@Data", SqlDbType.DateTime))
        Generale.cmdAggiungiEXPMovimento.Parameters.Add(New SqlClient.SqlParameter("@Fornitore", SqlDbType.VarChar, 12))
        Generale.cmdAggiungiEXPMovimento.Parameters.Add(New SqlClient.SqlParameter("@DDTFornitore", SqlDbType.VarChar, 64))
        Generale.cmdAggiungiEXPMovimento.Parameters.Add(New SqlClient.SqlParameter("@Esportata", SqlDbType.Int))
        ' Writes note lines into the table named by TabEXP_Bolle on the same export connection.
        ' TipoBolla is 8 characters here against 64 in TestataBolla, so longer note types are cut
        ' to 8 in the export.
        Generale.cmdAggiungiEXPBolla = New SqlClient.SqlCommand("INSERT INTO " & My.Settings.TabEXP_Bolle & " ( CodiceTestataBolla, Data, Cliente, Sede, TipoBolla, NumeroBolla, CodiceMovimentoBolla, CodiceArticolo, Quantita, PrezzoUnitario, Esportata ) VALUES ( @CodiceTestataBolla, @Data, @Cliente, @Sede, @TipoBolla, @NumeroBolla, @CodiceMovimentoBolla, @CodiceArticolo, @Quantita, @PrezzoUnitario, @Esportata )", CnnMagoXP)
        Generale.cmdAggiungiEXPBolla.Parameters.Add(New SqlClient.SqlParameter("@CodiceTestataBolla", SqlDbType.Int))
        Generale.cmdAggiungiEXPBolla.Parameters.Add(New SqlClient.SqlParameter("@Data", SqlDbType.DateTime))
        Generale.cmdAggiungiEXPBolla.Parameters.Add(New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 12))
        Generale.cmdAggiungiEXPBolla.Parameters.Add(New SqlClient.SqlParameter("@Sede", SqlDbType.VarChar, 8))
        Generale.cmdAggiungiEXPBolla.Parameters.Add(New SqlClient.SqlParameter("@TipoBolla", SqlDbType.VarChar, 8))
        Generale.cmdAggiungiEXPBolla.Parameters.Add(New SqlClient.SqlParameter("@NumeroBolla", SqlDbType.Int))
        Generale.cmdAggiungiEXPBolla.Parameters.Add(New SqlClient.SqlParameter("@CodiceMovimentoBolla", SqlDbType.Int))
        Generale.cmdAggiungiEXPBolla.Parameters.Add(New SqlClient.SqlParameter("@CodiceArticolo", SqlDbType.NVarChar, 21))
        Generale.cmdAggiungiEXPBolla.Parameters.Add(New SqlClient.SqlParameter("@Quantita", SqlDbType.Real))
        Generale.cmdAggiungiEXPBolla.Parameters.Add(New SqlClient.SqlParameter("@PrezzoUnitario", SqlDbType.Money))
        Generale.cmdAggiungiEXPBolla.Parameters.Add(New SqlClient.SqlParameter("@Esportata", SqlDbType.Int))
        ' Reads one movement's Esportata with NULL turned into 0. ExecuteScalar returns Nothing
        ' when the movement does not exist.
        Generale.cmdCTRLMovimento = New SqlClient.SqlCommand("SELECT COALESCE(Esportata,0) FROM Movimento WHERE (Codice = @Codice) ", Cnn(0))
        Generale.cmdCTRLMovimento.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.Int))

        '------------------------------------------------------------------------------------------------

        Generale.cmdCTRLMovimentiLottoIN = New SqlClient.SqlCommand("SELECT COUNT(Codice) FROM Movimento WHERE ( CodiceLottoIN = @CodiceLottoIN AND Esportata = 1 )", Cnn(0))
        ' Counts an input lot's movements whose Esportata is 1; 0 means none carries that flag.
        Generale.cmdCTRLMovimentiLottoIN.Parameters.Add("@CodiceLottoIN", SqlDbType.VarChar, 50)
        ' Makes the same count for an output lot.
        Generale.cmdCTRLMovimentiLottoOUT = New SqlClient.SqlCommand("SELECT COUNT(Codice) FROM Movimento WHERE ( CodiceLottoOUT = @CodiceLottoOUT AND Esportata = 1 )", Cnn(0))
        Generale.cmdCTRLMovimentiLottoOUT.Parameters.Add("@CodiceLottoOUT", SqlDbType.VarChar, 50)
        ' Makes the same count for one IN/OUT pair.
        Generale.cmdCTRLMovimentiAssociazione = New SqlClient.SqlCommand("SELECT COUNT(Codice) FROM Movimento WHERE ( CodiceLottoOUT = @CodiceLottoOUT AND CodiceLottoIN = @CodiceLottoIN AND Esportata = 1 )", Cnn(0))
        Generale.cmdCTRLMovimentiAssociazione.Parameters.Add("@CodiceLottoIN", SqlDbType.VarChar, 50)
        Generale.cmdCTRLMovimentiAssociazione.Parameters.Add("@CodiceLottoOUT", SqlDbType.VarChar, 50)
        '------------------------------------------------------------------------------------------------

        Generale.cmdLeggiTestataOrdine = New SqlClient.SqlCommand("SELECT TestataOrdine.Cliente, TestataOrdine.Sede, TestataOrdine.IDOrdineT, TestataOrdine.TipoOrdine, TestataOrdine.NumeroOrdine, SediClienti.Citta, TestataOrdine.TipoUtente, " & _
                                                                  "TestataOrdine.CodAgente, TestataOrdine.Provvigione, TestataOrdine.CodPagamento, TestataOrdine.ScontoOrdine, TestataOrdine.CodSpedizioneMerce, TestataOrdine.CodConsegna, TestataOrdine.DataPrev, " & _
                                                                  "TestataOrdine.CodZona, TestataOrdine.RifCommessa, TestataOrdine.RifOrdine, TestataOrdine.Data, TestataOrdine.FasciaPrezzo, CliFor_View.Descrizione, TestataOrdine.DataSped FROM TestataOrdine " & _
                                                                  "LEFT OUTER JOIN SediClienti ON TestataOrdine.Cliente = SediClienti.ID AND TestataOrdine.Sede = SediClienti.Sede " & _
                                                                  "LEFT OUTER JOIN CliFor_View ON TestataOrdine.Cliente = CliFor_View.ID AND TestataOrdine.TipoUtente = CliFor_View.TipoUtente " & _
                                                                  "WHERE ( TestataOrdine.IDOrdineT = @IDOrdineT ) ORDER BY TestataOrdine.Data DESC", Cnn(0))
        ' Reads one order header with its site city and party name; the ORDER BY changes nothing
        ' when only one header has that IDOrdineT.
        Generale.cmdLeggiTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@IDOrdineT", SqlDbType.Int))
        ' Lists every order header with party name and site city, ordered by planned date
        ' ascending. The outer joins keep headers whose party or site is missing.
        Generale.cmdLeggiTestateOrdini = New SqlClient.SqlCommand("SELECT TestataOrdine.Cliente, TestataOrdine.Sede, TestataOrdine.IDOrdineT, TestataOrdine.TipoOrdine, TestataOrdine.NumeroOrdine, TestataOrdine.TipoUtente, " & _
                                                                  "TestataOrdine.CodAgente, TestataOrdine.Provvigione, TestataOrdine.CodPagamento, TestataOrdine.ScontoOrdine, TestataOrdine.CodSpedizioneMerce, TestataOrdine.CodConsegna, TestataOrdine.DataPrev, " & _
                                                                  "TestataOrdine.CodZona, TestataOrdine.RifCommessa, TestataOrdine.RifOrdine, TestataOrdine.Data, TestataOrdine.FasciaPrezzo, CliFor_View.Descrizione, SediClienti.Citta, TestataOrdine.DataSped FROM TestataOrdine " & _
                                                                  "LEFT OUTER JOIN SediClienti ON TestataOrdine.Cliente = SediClienti.ID AND TestataOrdine.Sede = SediClienti.Sede " & _
                                                                  "LEFT OUTER JOIN CliFor_View ON TestataOrdine.Cliente = CliFor_View.ID AND TestataOrdine.TipoUtente = CliFor_View.TipoUtente " & _
                                                                  "ORDER BY TestataOrdine.DataPrev ASC", Cnn(0))
        ' Keeps headers whose DataPrev falls in or after the year fixed when creaCommand ran,
        ' newest planned date first. Unlike the other order lists, it does not select DataSped.
        Generale.cmdLeggiTestateOrdiniFiltrate = New SqlClient.SqlCommand("SELECT TestataOrdine.Cliente, TestataOrdine.Sede, TestataOrdine.IDOrdineT, TestataOrdine.TipoOrdine, TestataOrdine.NumeroOrdine, TestataOrdine.TipoUtente, " & _
                                                                  "TestataOrdine.CodAgente, TestataOrdine.Provvigione, TestataOrdine.CodPagamento, TestataOrdine.ScontoOrdine, TestataOrdine.CodSpedizioneMerce, TestataOrdine.CodConsegna, TestataOrdine.DataPrev, " & _
                                                                  "TestataOrdine.CodZona, TestataOrdine.RifCommessa, TestataOrdine.RifOrdine, TestataOrdine.Data, TestataOrdine.FasciaPrezzo, SediClienti.Citta, CliFor_View.Descrizione FROM TestataOrdine " & _
                                                                  "LEFT OUTER JOIN CliFor_View ON TestataOrdine.TipoUtente = CliFor_View.TipoUtente AND TestataOrdine.Cliente = CliFor_View.ID " & _
                                                                  "LEFT OUTER JOIN SediClienti ON TestataOrdine.Cliente = SediClienti.ID AND TestataOrdine.Sede = SediClienti.Sede " & _
                                                                  "WHERE ( TestataOrdine.DataPrev >= '" & Now.Year & "-1-1' ) ORDER BY TestataOrdine.DataPrev DESC", Cnn(0))
        ' Lists headers whose Spedizione is NULL, oldest order date first.
        Generale.cmdLeggiTestateOrdiniXPren = New SqlClient.SqlCommand("SELECT TestataOrdine.Cliente, TestataOrdine.Sede, TestataOrdine.IDOrdineT, TestataOrdine.TipoOrdine, TestataOrdine.NumeroOrdine, TestataOrdine.TipoUtente, TestataOrdine.CodAgente, TestataOrdine.Provvigione, TestataOrdine.CodPagamento, TestataOrdine.ScontoOrdine, TestataOrdine.CodSpedizioneMerce, TestataOrdine.CodConsegna, TestataOrdine.DataPrev, " & _
                                                                       "TestataOrdine.CodZona, TestataOrdine.RifCommessa, TestataOrdine.RifOrdine, TestataOrdine.Data, TestataOrdine.FasciaPrezzo, CliFor_View.Descrizione, SediClienti.Citta, TestataOrdine.DataSped FROM TestataOrdine " & _
                                                                       "LEFT OUTER JOIN SediClienti ON TestataOrdine.Cliente = SediClienti.ID AND TestataOrdine.Sede = SediClienti.Sede " & _
                                                                       "LEFT OUTER JOIN CliFor_View ON TestataOrdine.Cliente = CliFor_View.ID AND TestataOrdine.TipoUtente = CliFor_View.TipoUtente WHERE ( TestataOrdine.Spedizione is NULL ) ORDER BY TestataOrdine.Data ASC", Cnn(0))
        ' Combines a year bound, here on Data rather than DataPrev, with Spedizione IS NULL. This
        ' list also omits DataSped.
        Generale.cmdLeggiTestateOrdiniFiltrateXPren = New SqlClient.SqlCommand("SELECT TestataOrdine.Cliente, TestataOrdine.Sede, TestataOrdine.IDOrdineT, TestataOrdine.TipoOrdine, TestataOrdine.NumeroOrdine, TestataOrdine.TipoUtente, TestataOrdine.CodAgente, TestataOrdine.Provvigione, TestataOrdine.CodPagamento, TestataOrdine.ScontoOrdine, TestataOrdine.CodSpedizioneMerce, TestataOrdine.CodConsegna, TestataOrdine.DataPrev, " & _
                                                                               "TestataOrdine.CodZona, TestataOrdine.RifCommessa, TestataOrdine.RifOrdine, TestataOrdine.Data, TestataOrdine.FasciaPrezzo, SediClienti.Citta, CliFor_View.Descrizione FROM TestataOrdine " & _
                                                                               "LEFT OUTER JOIN CliFor_View ON TestataOrdine.TipoUtente = CliFor_View.TipoUtente AND TestataOrdine.Cliente = CliFor_View.ID " & _
                                                                               "LEFT OUTER JOIN SediClienti ON TestataOrdine.Cliente = SediClienti.ID AND TestataOrdine.Sede = SediClienti.Sede WHERE (( TestataOrdine.Data >= '" & Now.Year & "-1-1' ) AND ( TestataOrdine.Spedizione is NULL )) ORDER BY TestataOrdine.Data DESC", Cnn(0))
        ' Lists headers that have at least one line in status 'ORDINATO'. The derived table groups
        ' the lines by order, so each header appears once however many such lines it has.
        Generale.cmdLeggiTestateOrdiniPerDiventareDaProdurre = New SqlClient.SqlCommand("SELECT TestataOrdine.Cliente, TestataOrdine.Sede, TestataOrdine.IDOrdineT, TestataOrdine.TipoOrdine, TestataOrdine.NumeroOrdine, TestataOrdine.TipoUtente, " & _
                                                                                         "TestataOrdine.CodAgente, TestataOrdine.Provvigione, TestataOrdine.CodPagamento, TestataOrdine.ScontoOrdine, TestataOrdine.CodSpedizioneMerce, TestataOrdine.CodConsegna, TestataOrdine.DataPrev, " & _
                                                                                         "TestataOrdine.CodZona, TestataOrdine.RifCommessa, TestataOrdine.RifOrdine, TestataOrdine.Data, TestataOrdine.FasciaPrezzo, CliFor_View.Descrizione, SediClienti.Citta, TestataOrdine.DataSped FROM TestataOrdine " & _
                                                                                         "INNER JOIN (SELECT IDOrdineT, Stato FROM MovimentoOrdine WHERE ( Stato = 'ORDINATO' ) GROUP BY IDOrdineT, Stato) AS OrdiniDaProdurre ON TestataOrdine.IDOrdineT = OrdiniDaProdurre.IDOrdineT " & _
                                                                                         "LEFT OUTER JOIN SediClienti ON TestataOrdine.Cliente = SediClienti.ID AND TestataOrdine.Sede = SediClienti.Sede " & _
                                                                                         "LEFT OUTER JOIN CliFor_View ON TestataOrdine.Cliente = CliFor_View.ID AND TestataOrdine.TipoUtente = CliFor_View.TipoUtente " & _
                                                                                         "ORDER BY TestataOrdine.Data", Cnn(0))
        ' Lists headers with at least one line in 'ORDINATO', 'DA PRODURRE' or 'IN PRODUZIONE',
        ' again once each. An order whose lines are all in other states, 'PRODOTTO' for instance,
        ' is left out.
        Generale.cmdLeggiTestateOrdiniPerDiventareProdotte = New SqlClient.SqlCommand("SELECT TestataOrdine.Cliente, TestataOrdine.Sede, TestataOrdine.IDOrdineT, TestataOrdine.TipoOrdine, TestataOrdine.NumeroOrdine, TestataOrdine.TipoUtente, " & _
                                                                                      "TestataOrdine.CodAgente, TestataOrdine.Provvigione, TestataOrdine.CodPagamento, TestataOrdine.ScontoOrdine, TestataOrdine.CodSpedizioneMerce, TestataOrdine.CodConsegna, TestataOrdine.DataPrev, " & _
                                                                                      "TestataOrdine.CodZona, TestataOrdine.RifCommessa, TestataOrdine.RifOrdine, TestataOrdine.Data, TestataOrdine.FasciaPrezzo, CliFor_View.Descrizione, SediClienti.Citta, TestataOrdine.DataSped FROM TestataOrdine " & _
                                                                                      "INNER JOIN ( SELECT IDOrdineT FROM MovimentoOrdine WHERE ( Stato = 'ORDINATO' OR Stato = 'DA PRODURRE' OR Stato = 'IN PRODUZIONE' ) GROUP BY IDOrdineT) AS OrdiniDaProdurre ON TestataOrdine.IDOrdineT = OrdiniDaProdurre.IDOrdineT " & _
                                                                                      "LEFT OUTER JOIN SediClienti ON TestataOrdine.Cliente = SediClienti.ID AND TestataOrdine.Sede = SediClienti.Sede " & _
                                                                                      "LEFT OUTER JOIN CliFor_View ON TestataOrdine.Cliente = CliFor_View.ID AND TestataOrdine.TipoUtente = CliFor_View.TipoUtente " & _
                                                                                      "ORDER BY TestataOrdine.Data", Cnn(0))
        ' Returns one order's lines with the article description. The outer join keeps lines whose
        ' article is missing from Articoli, with a NULL description.
        Generale.cmdLeggiRigheTestataOrdine = New SqlClient.SqlCommand("SELECT MovimentoOrdine.IDOrdineD, MovimentoOrdine.IDOrdineT, MovimentoOrdine.Codice, Articoli.Descrizione, MovimentoOrdine.QtaOrdi, MovimentoOrdine.QtaCons, MovimentoOrdine.Sconto, MovimentoOrdine.Prezzo, MovimentoOrdine.Stato, MovimentoOrdine.DataPrev, " & _
                                                                       "MovimentoOrdine.FasciaPrezzo, MovimentoOrdine.IDprod, MovimentoOrdine.DataSped FROM MovimentoOrdine " & _
                                                                       "LEFT OUTER JOIN Articoli ON MovimentoOrdine.Codice = Articoli.ID " & _
                                                                       "WHERE (MovimentoOrdine.IDOrdineT = @IDOrdineT)", Cnn(0))
        Generale.cmdLeggiRigheTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@IDOrdineT", SqlDbType.Int))
        ' Deletes an order header through Cnn(1). cmdCancellaRigheOrdine deletes its lines through
        ' the same connection, so both can run inside one transaction begun on Cnn(1).
        Generale.cmdCancellaTestataOrdine = New SqlClient.SqlCommand("DELETE FROM TestataOrdine WHERE ( IDOrdineT = @IDOrdineT  )", Cnn(1))
        Generale.cmdCancellaTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@IDOrdineT", SqlDbType.Int))
        Generale.cmdCancellaRigheOrdine = New SqlClient.SqlCommand("DELETE FROM MovimentoOrdine WHERE ( IDOrdineT = @IDOrdineT  )", Cnn(1))
        Generale.cmdCancellaRigheOrdine.Parameters.Add(New SqlClient.SqlParameter("@IDOrdineT", SqlDbType.Int))


        ' The caller supplies IDOrdineT and NumeroOrdine. RifCommessa and RifOrdine are Int slots,
        ' while codes such as CodAgente and ScontoOrdine travel as NVarChar(50).
        Generale.cmdAggiungiTestataOrdine = New SqlClient.SqlCommand(" INSERT INTO [TestataOrdine] ([IDOrdineT],[TipoOrdine],[NumeroOrdine],[Cliente],[Sede],[TipoUtente],[CodAgente],[Provvigione]," & _
                                                                     "[CodPagamento],[ScontoOrdine],[CodSpedizioneMerce],[CodConsegna],[DataPrev],[CodZona],[RifCommessa],[RifOrdine],[Data],[FasciaPrezzo], " & _
                                                                     "[DataSped]) " & _
                                                                     "VALUES ( @IDOrdineT, @TipoOrdine, @NumeroOrdine, @Cliente, @Sede, @TipoUtente, @CodAgente, @Provvigione, @CodPagamento, @ScontoOrdine, @CodSpedizioneMerce, " & _
                                                                             "@CodConsegna, @DataPrev, @CodZona, @RifCommessa, @RifOrdine, @Data, @FasciaPrezzo, @DataSped )  " & _
                                                                     "", Cnn(0))
        Generale.cmdAggiungiTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@IDOrdineT", SqlDbType.Int))
        Generale.cmdAggiungiTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@TipoOrdine", SqlDbType.NVarChar, 50))
        Generale.cmdAggiungiTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@NumeroOrdine", SqlDbType.Int))
        Generale.cmdAggiungiTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 12))
        Generale.cmdAggiungiTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@Sede", SqlDbType.VarChar, 8))
        Generale.cmdAggiungiTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@TipoUtente", SqlDbType.Int))
        Generale.cmdAggiungiTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@CodAgente", SqlDbType.NVarChar, 50))
        Generale.cmdAggiungiTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@Provvigione", SqlDbType.NVarChar, 50))
        Generale.cmdAggiungiTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@CodPagamento", SqlDbType.NVarChar, 50))
        Generale.cmdAggiungiTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@ScontoOrdine", SqlDbType.NVarChar, 50))
        Generale.cmdAggiungiTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@CodSpedizioneMerce", SqlDbType.NVarChar, 50))
        Generale.cmdAggiungiTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@CodConsegna", SqlDbType.NVarChar, 50))
        Generale.cmdAggiungiTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@DataPrev", SqlDbType.DateTime))
        Generale.cmdAggiungiTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@CodZona", SqlDbType.NVarChar, 50))
        Generale.cmdAggiungiTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@RifCommessa", SqlDbType.Int))
        Generale.cmdAggiungiTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@RifOrdine", SqlDbType.Int))
        Generale.cmdAggiungiTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@Data", SqlDbType.DateTime))
        Generale.cmdAggiungiTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@FasciaPrezzo", SqlDbType.NVarChar, 50))
        Generale.cmdAggiungiTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@DataSped", SqlDbType.DateTime))
        ' Rewrites every header field except the key and NumeroOrdine; cmdSettaNumeroOrdine is the
        ' only command here that changes the number.
        Generale.cmdModificaTestataOrdine = New SqlClient.SqlCommand("UPDATE [TestataOrdine] SET [TipoOrdine] = @TipoOrdine, " & _
                                                                      " [Cliente] = @Cliente, [Sede] = @Sede, [TipoUtente] = @TipoUtente, [CodAgente] = @CodAgente, [Provvigione] = @Provvigione, [CodPagamento] = @CodPagamento, [ScontoOrdine] = @ScontoOrdine, [CodSpedizioneMerce] = @CodSpedizioneMerce, [CodConsegna] = @CodConsegna, [DataPrev] = @DataPrev, [CodZona] = @CodZona, [RifCommessa] = @RifCommessa, [RifOrdine] = @RifOrdine, [Data] = @Data, [FasciaPrezzo] = @FasciaPrezzo, [DataSped] = @DataSped " & _
                                                                     "WHERE [IDOrdineT] = @IDOrdineT ", Cnn(0))
        Generale.cmdModificaTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@TipoOrdine", SqlDbType.NVarChar, 50))
        Generale.cmdModificaTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 12))
        Generale.cmdModificaTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@Sede", SqlDbType.VarChar, 8))
        Generale.cmdModificaTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@TipoUtente", SqlDbType.Int))
        Generale.cmdModificaTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@CodAgente", SqlDbType.NVarChar, 50))
        Generale.cmdModificaTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@Provvigione", SqlDbType.NVarChar, 50))
        Generale.cmdModificaTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@CodPagamento", SqlDbType.NVarChar, 50))
        Generale.cmdModificaTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@ScontoOrdine", SqlDbType.NVarChar, 50))
        Generale.cmdModificaTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@CodSpedizioneMerce", SqlDbType.NVarChar, 50))
        Generale.cmdModificaTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@CodConsegna", SqlDbType.NVarChar, 50))
        Generale.cmdModificaTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@DataPrev", SqlDbType.DateTime))
        Generale.cmdModificaTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@CodZona", SqlDbType.NVarChar, 50))
        Generale.cmdModificaTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@RifCommessa", SqlDbType.Int))
        Generale.cmdModificaTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@RifOrdine", SqlDbType.Int))
        Generale.cmdModificaTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@Data", SqlDbType.DateTime))
        Generale.cmdModificaTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@FasciaPrezzo", SqlDbType.NVarChar, 50))
        Generale.cmdModificaTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@DataSped", SqlDbType.DateTime))
        Generale.cmdModificaTestataOrdine.Parameters.Add(New SqlClient.SqlParameter("@IDOrdineT", SqlDbType.Int))

        ' Adds an order line with an explicit IDOrdineD. Stato is free text, and the queries in
        ' this routine compare it with 'ORDINATO', 'DA PRODURRE', 'IN PRODUZIONE' and 'PRODOTTO'.
        Generale.cmdAggiungiMovimentoOrdine = New SqlClient.SqlCommand("INSERT INTO [MovimentoOrdine] ([IDOrdineD],[IDOrdineT],[Codice],[QtaOrdi],[QtaCons],[Sconto],[Prezzo],[Stato],[DataPrev],[FasciaPrezzo],[DataSped]) " & _
                                                                      "VALUES ( @IDOrdineD, @IDOrdineT, @Codice, @QtaOrdi, @QtaCons, @Sconto, @Prezzo, @Stato, @DataPrev, @FasciaPrezzo, @DataSped ) ", Cnn(0))
        Generale.cmdAggiungiMovimentoOrdine.Parameters.Add(New SqlClient.SqlParameter("@IDOrdineD", SqlDbType.Int))
        Generale.cmdAggiungiMovimentoOrdine.Parameters.Add(New SqlClient.SqlParameter("@IDOrdineT", SqlDbType.Int))
        Generale.cmdAggiungiMovimentoOrdine.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.VarChar, 21))
        Generale.cmdAggiungiMovimentoOrdine.Parameters.Add(New SqlClient.SqlParameter("@QtaOrdi", SqlDbType.Real))
        Generale.cmdAggiungiMovimentoOrdine.Parameters.Add(New SqlClient.SqlParameter("@QtaCons", SqlDbType.Real))
        Generale.cmdAggiungiMovimentoOrdine.Parameters.Add(New SqlClient.SqlParameter("@Sconto", SqlDbType.NVarChar, 50))
        Generale.cmdAggiungiMovimentoOrdine.Parameters.Add(New SqlClient.SqlParameter("@Prezzo", SqlDbType.Money))
        Generale.cmdAggiungiMovimentoOrdine.Parameters.Add(New SqlClient.SqlParameter("@Stato", SqlDbType.NVarChar, 50))
        Generale.cmdAggiungiMovimentoOrdine.Parameters.Add(New SqlClient.SqlParameter("@DataPrev", SqlDbType.DateTime))
        Generale.cmdAggiungiMovimentoOrdine.Parameters.Add(New SqlClient.SqlParameter("@FasciaPrezzo", SqlDbType.NVarChar, 50))
        Generale.cmdAggiungiMovimentoOrdine.Parameters.Add(New SqlClient.SqlParameter("@DataSped", SqlDbType.DateTime))
        ' Deletes one order line by IDOrdineD.
        Generale.cmdCancellaRigaOrdine = New SqlClient.SqlCommand("DELETE FROM MovimentoOrdine WHERE ( IDOrdineD = @IDOrdineD )", Cnn(0))
        Generale.cmdCancellaRigaOrdine.Parameters.Add(New SqlClient.SqlParameter("@IDOrdineD", SqlDbType.Int))
        ' Changes only ordered quantity, price, planned date and price band. QtaCons and Stato are
        ' changed by the status and confirmation commands below.
        Generale.cmdModificaMovimentoOrdine = New SqlClient.SqlCommand("UPDATE [MovimentoOrdine] SET [QtaOrdi] = @QtaOrdi, [Prezzo] = @Prezzo, [DataPrev] = @DataPrev, [FasciaPrezzo] = @FasciaPrezzo WHERE ( [IDOrdineD] = @IDOrdineD ) ", Cnn(0))
        Generale.cmdModificaMovimentoOrdine.Parameters.Add(New SqlClient.SqlParameter("@QtaOrdi", SqlDbType.Real))
        Generale.cmdModificaMovimentoOrdine.Parameters.Add(New SqlClient.SqlParameter("@Prezzo", SqlDbType.Money))
        Generale.cmdModificaMovimentoOrdine.Parameters.Add(New SqlClient.SqlParameter("@DataPrev", SqlDbType.DateTime))
        Generale.cmdModificaMovimentoOrdine.Parameters.Add(New SqlClient.SqlParameter("@FasciaPrezzo", SqlDbType.NVarChar, 50))
        Generale.cmdModificaMovimentoOrdine.Parameters.Add(New SqlClient.SqlParameter("@IDOrdineD", SqlDbType.Int))
        ' Returns the lines of one order for one article; several lines with the same article come
        ' back as several rows.
        Generale.cmdLeggiMovimentoOrdinePerCodArt = New SqlClient.SqlCommand("SELECT [IDOrdineD],[IDOrdineT],[QtaOrdi],[QtaCons],[Sconto],[Prezzo],[Stato],[DataPrev],[FasciaPrezzo],[IDProd],[DataSped] FROM [MovimentoOrdine] " & _
                                                                            "WHERE ( IDOrdineT = @IDOrdineT AND [Codice] = @Codice )", Cnn(0))
        Generale.cmdLeggiMovimentoOrdinePerCodArt.Parameters.Add(New SqlClient.SqlParameter("@IDOrdineT", SqlDbType.Int))
        Generale.cmdLeggiMovimentoOrdinePerCodArt.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.VarChar, 21))

        ' Reads an article's base price; cmdLeggiPrezzoBaseArticolo runs the same statement with
        ' the parameter named @CodArt.
        Generale.cmdTrovaPrezzoBaseArt = New SqlClient.SqlCommand("SELECT BasePrice FROM Articoli WHERE ( ID = @IDArticolo ) ", Cnn(0))
        Generale.cmdTrovaPrezzoBaseArt.Parameters.Add(New SqlClient.SqlParameter("@IDArticolo", SqlDbType.VarChar, 21))

        ' Sets the number of an existing order.
        Generale.cmdSettaNumeroOrdine = New SqlClient.SqlCommand("UPDATE TestataOrdine SET NumeroOrdine = @NumeroOrdine WHERE ( IDOrdineT = @IDOrdineT )", Cnn(0))
        Generale.cmdSettaNumeroOrdine.Parameters.Add(New SqlClient.SqlParameter("@NumeroOrdine", SqlDbType.Int))
        Generale.cmdSettaNumeroOrdine.Parameters.Add(New SqlClient.SqlParameter("@IDOrdineT", SqlDbType.Int))

        '-------------------------------------------
        Generale.cmdRigheOrdineDaProdurre = New SqlClient.SqlCommand("SELECT Lotto.CodiceLotto, LottoOUT.CodiceArticolo, Lotto.DescArticolo, LottoOUT.PrezzoEtichetta AS Prezzo, Lotto.DescTipologiaProduzione, Lotto.DescTipologiaProduzione1, " & _
                                                                    "Lotto.Etichetta, Lotto.Descrizione1, Lotto.Descrizione2, Lotto.Temperatura, Lotto.Additivi, Lotto.Scadenza, Lotto.Glassatura, Articoli.SaleBarCode, Lotto.ScadenzaDecongelato, ArtDaProdurre.Qta," & _
                                                                    " ArtDaProdurre.FasciaPrezzo, Articoli.CodIVA FROM LottoOUT INNER JOIN " & _
                                                                    "(SELECT     Codice, SUM(QtaOrdi) AS Qta, FasciaPrezzo FROM MovimentoOrdine WHERE (Stato = N'DA PRODURRE') " & _
                                                                    "GROUP BY Codice, FasciaPrezzo) AS ArtDaProdurre ON LottoOUT.CodiceArticolo = ArtDaProdurre.Codice INNER JOIN " & _
                                                                    "Lotto ON LottoOUT.CodiceLotto = Lotto.CodiceLotto LEFT OUTER JOIN Articoli ON LottoOUT.CodiceArticolo = Articoli.ID " & _
                                                                    "WHERE ( LottoOUT.CodiceLotto = @CodiceLotto )", Cnn(0))
        ' Joins a lot's label and article data with the quantity still 'DA PRODURRE' for that
        ' lot's article, summed per price band. An article ordered in band A for 3 and 2 pieces
        ' and in band B for 4 gives two rows: A with 5 and B with 4. A lot whose article has no
        ' pending line, or that has no Lotto label row, returns nothing.
        Generale.cmdRigheOrdineDaProdurre.Parameters.Add(New SqlClient.SqlParameter("@CodiceLotto", SqlDbType.NVarChar, 50))

        ' Returns the same label and article fields for one lot without the order join, plus
        ' CodIVA and Taglia. It returns a row even when nothing is pending, but still needs a
        ' Lotto row because of the inner join.
        Generale.cmdRigalottoDaProdurre = New SqlClient.SqlCommand(" SELECT Lotto.CodiceLotto, LottoOUT.CodiceArticolo, Lotto.DescArticolo, LottoOUT.PrezzoEtichetta, Lotto.DescTipologiaProduzione, " & _
                                                                   "Lotto.DescTipologiaProduzione1, Lotto.Etichetta, Lotto.Descrizione1, Lotto.Descrizione2, Lotto.Temperatura, Lotto.Additivi, Lotto.Scadenza, Lotto.Glassatura, Articoli.SaleBarCode, Lotto.ScadenzaDecongelato, " & _
                                                                   "Articoli.CodIVA, LottoOUT.Taglia FROM LottoOUT " & _
                                                                   "INNER JOIN Lotto ON LottoOUT.CodiceLotto = Lotto.CodiceLotto " & _
                                                                   "LEFT OUTER JOIN Articoli ON LottoOUT.CodiceArticolo = Articoli.ID WHERE ( LottoOUT.CodiceLotto = @Codicelotto )", Cnn(0))
        Generale.cmdRigalottoDaProdurre.Parameters.Add(New SqlClient.SqlParameter("@CodiceLotto", SqlDbType.NVarChar, 50))
        '-------------------------------------------

        Generale.cmdAggiornaMovOrdiniEsportati = New SqlClient.SqlCommand("UPDATE MovimentoOrdine SET IDProd = ProduzionePlanet.IDOrdineProduzione, Stato = N'IN PRODUZIONE' FROM MovimentoOrdine " & _
                                                                        "RIGHT OUTER JOIN ProduzionePlanet ON MovimentoOrdine.FasciaPrezzo = ProduzionePlanet.FasciaPrezzo AND MovimentoOrdine.Codice = ProduzionePlanet.CodiceArticolo " & _
                                                                        "WHERE ( ProduzionePlanet.Esportata = N'DA ESPORTARE' AND MovimentoOrdine.Stato = 'DA PRODURRE' )", Cnn(0))
        ' The update just above copies IDOrdineProduzione into IDProd and moves to 'IN PRODUZIONE'
        ' each 'DA PRODURRE' line whose article and price band match a production row still marked
        ' 'DA ESPORTARE'; unmatched lines are untouched. This command instead sets one given Stato
        ' on every line of an order.
        Generale.cmdAggiornaStatoMovOrdini = New SqlClient.SqlCommand("UPDATE MovimentoOrdine SET Stato = @Stato WHERE IDOrdineT = @IDOrdineT", Cnn(0))
        Generale.cmdAggiornaStatoMovOrdini.Parameters.Add(New SqlClient.SqlParameter("@Stato", SqlDbType.NVarChar, 50))
        Generale.cmdAggiornaStatoMovOrdini.Parameters.Add(New SqlClient.SqlParameter("@IDOrdineT", SqlDbType.Int))

        ' Marks every pending production row 'ESPORTATO'. cmdAggiornaMovOrdiniEsportati matches
        ' only pending rows, so it has to run before this update, or the matching order lines stay
        ' 'DA PRODURRE'.
        Generale.cmdAggiornaMovProduzioneEsportate = New SqlClient.SqlCommand("UPDATE ProduzionePlanet SET Esportata = N'ESPORTATO' FROM ProduzionePlanet WHERE ( Esportata = N'DA ESPORTARE' )", Cnn(0))
        ' Deletes the pending production rows instead of marking them, which likewise leaves
        ' nothing for cmdAggiornaMovOrdiniEsportati to match afterwards.
        Generale.cmdCancellaMovProduzioneDaEsportare = New SqlClient.SqlCommand("DELETE FROM ProduzionePlanet WHERE ( Esportata = N'DA ESPORTARE' )", Cnn(0))
        ' Reads only production rows still marked 'DA ESPORTARE'; rows already marked 'ESPORTATO'
        ' are not returned.
        Generale.cmdLeggiProduzionePlanet = New SqlClient.SqlCommand(" SELECT [IDOrdineProduzione], [CodiceLotto], [CodiceArticolo], [BarCode], [Italiano], [Latino], [Prezzo], [Stato], [Produzione], [Etichetta], [Temperatura], [Additivi], [Scadenza], [Glassatura], [ScadenzaDecongelato], " & _
                                                                    "[INGR1Italiano], [INGR1Latino], [INGR1Paese], [INGR1ZonaFAO], [INGR1Metodo], [INGR1DataCongelamento], [INGR1Congelatore], [INGR1Sequenza], [Quantita], [FasciaPrezzo], [Esportata], [LineaProduzione], " & _
                                                                    "[Confezione], [EtichettaCartone], [Ordinamento], [IVA] FROM [ProduzionePlanet] WHERE ( Esportata = 'DA ESPORTARE' )", Cnn(0))
        ' GETDATE() sets both DataIns and DataMod from the server clock, not from parameters, and
        ' IDOrdineProduzione is not supplied. The caller gives Esportata, so a row written with
        ' any value other than 'DA ESPORTARE' is invisible to the pending reads.
        Generale.cmdNuovoProduzionePlanet = New SqlClient.SqlCommand(" INSERT INTO [ProduzionePlanet] ( [CodiceLotto],[CodiceArticolo],[BarCode],[Italiano],[Latino],[Prezzo],[Stato],[Produzione],[Etichetta],[Temperatura],[Additivi],[Scadenza],[Glassatura],[ScadenzaDecongelato]," & _
                                                                    "[INGR1Italiano],[INGR1Latino],[INGR1Paese],[INGR1ZonaFAO],[INGR1Metodo],[INGR1DataCongelamento],[INGR1Congelatore],[INGR1Sequenza],[Quantita],[FasciaPrezzo],[Esportata],[LineaProduzione],[Confezione]," & _
                                                                    "[EtichettaCartone],[Ordinamento],[DataIns],[DataMod], [IVA], [Taglia]) " & _
                                                                    "VALUES (@CodiceLotto, @CodiceArticolo, @BarCode, @Italiano, @Latino, @Prezzo, @Stato, @Produzione, @Etichetta, @Temperatura, @Additivi, @Scadenza, @Glassatura, @ScadenzaDecongelato, " & _
                                                                            "@INGR1Italiano, @INGR1Latino, @INGR1Paese, @INGR1ZonaFAO, @INGR1Metodo, @INGR1DataCongelamento, @INGR1Congelatore, @INGR1Sequenza, @Quantita, @FasciaPrezzo, @Esportata, @LineaProduzione, @Confezione, @EtichettaCartone, @Ordinamento, GETDATE(), GETDATE(), @IVA, @Taglia  ) ", Cnn(0))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@CodiceLotto", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@CodiceArticolo", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@BarCode", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@Italiano", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@Latino", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@Prezzo", SqlDbType.Money))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@Stato", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@Produzione", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@Etichetta", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@Temperatura", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@Additivi", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@Scadenza", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@Glassatura", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@ScadenzaDecongelato", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@INGR1Italiano", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@INGR1Latino", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@INGR1Paese", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@INGR1ZonaFAO", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@INGR1Metodo", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@INGR1DataCongelamento", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@INGR1Congelatore", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@INGR1Sequenza", SqlDbType.Int))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@Quantita", SqlDbType.Real))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@FasciaPrezzo", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@Esportata", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@LineaProduzione", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@Confezione", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@EtichettaCartone", SqlDbType.NVarChar, 64))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@Ordinamento", SqlDbType.NVarChar, 64))
        ' IVA goes in as an integer, while every other non-numeric field of this insert is
        ' NVarChar(64).
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@IVA", SqlDbType.Int))
        Generale.cmdNuovoProduzionePlanet.Parameters.Add(New SqlClient.SqlParameter("@Taglia", SqlDbType.NVarChar, 64))

        ' Performs the same base-price lookup as cmdTrovaPrezzoBaseArt under another parameter
        ' name.
        Generale.cmdLeggiPrezzoBaseArticolo = New SqlClient.SqlCommand("SELECT BasePrice FROM Articoli WHERE ( ID = @CodArt )", Cnn(0))
        Generale.cmdLeggiPrezzoBaseArticolo.Parameters.Add(New SqlClient.SqlParameter("@CodArt", SqlDbType.VarChar, 21))

        ' Reads every PrenConfT row, Stato included, with no filter.
        Generale.cmdLeggiPrenConfT = New SqlClient.SqlCommand("SELECT [ID],[TipoRecord],[SocietaCommittente],[DataBolla],[NumeroBolla],[DataFattura],[NumeroFattura],[DataConsegnaRichiesta],[OraConsegnaRichiesta],[CodiceDestinatario],[RagioneSociale],[Localita],[Indirizzo],[Provincia],[Cap],[Telefono],[PesoLordoTotale],[PesoNettoTotale],[NumeroColli],[NumeroEuroPallet],[VolumeFresco],[VolumeSurgelato],[VolumeUova],[VolumeSalumi],[VolumeCarniAppese],[VolumeAttrezzature],[ImportoContrassegno],[NoteTransito],[RiferimentoOrdineCommittente],[TipoOrdine],[StabilimentoProvenienzaMerce],[TargaAutomezzoDiRaccolta],[PiattaformaAiaPrimaria],[PiattaformaAiaSecondaria],[TipoDocumento],[Stato] FROM [PrenConfT]", Cnn(0))
        ' Every value except ID goes in as NVarChar with a fixed maximum, dates and numbers
        ' included: the date slots take 8 characters, the time 6, weights 9 and colli 5, and
        ' anything longer is cut when sent. Stato is read by cmdLeggiPrenConfT, but neither this
        ' insert nor the update sets it.
        Generale.cmdNuovoPrenConfT = New SqlClient.SqlCommand("INSERT INTO [PrenConfT] ( [ID],[TipoRecord],[SocietaCommittente],[DataBolla],[NumeroBolla],[DataFattura],[NumeroFattura],[DataConsegnaRichiesta],[OraConsegnaRichiesta],[CodiceDestinatario],[RagioneSociale],[Localita],[Indirizzo],[Provincia],[Cap],[Telefono],[PesoLordoTotale]," & _
                                                              "[PesoNettoTotale],[NumeroColli],[NumeroEuroPallet],[VolumeFresco],[VolumeSurgelato],[VolumeUova],[VolumeSalumi],[VolumeCarniAppese],[VolumeAttrezzature],[ImportoContrassegno],[NoteTransito],[RiferimentoOrdineCommittente],[TipoOrdine],[StabilimentoProvenienzaMerce],[TargaAutomezzoDiRaccolta],[PiattaformaAiaPrimaria],[PiattaformaAiaSecondaria],[TipoDocumento]) " & _
                                                              "VALUES ( @ID, @TipoRecord, @SocietaCommittente, @DataBolla, @NumeroBolla, @DataFattura, @NumeroFattura, @DataConsegnaRichiesta, @OraConsegnaRichiesta, @CodiceDestinatario, @RagioneSociale, @Localita, @Indirizzo, @Provincia, @Cap, @Telefono, @PesoLordoTotale, " & _
                                                                       "@PesoNettoTotale, @NumeroColli, @NumeroEuroPallet, @VolumeFresco, @VolumeSurgelato, @VolumeUova, @VolumeSalumi, @VolumeCarniAppese, @VolumeAttrezzature, @ImportoContrassegno, @NoteTransito, @RiferimentoOrdineCommittente, @TipoOrdine, " & _
                                                                       "@StabilimentoProvenienzaMerce, @TargaAutomezzoDiRaccolta, @PiattaformaAiaPrimaria, @PiattaformaAiaSecondaria, @TipoDocumento )", Cnn(0))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@ID", SqlDbType.Int))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@TipoRecord", SqlDbType.NVarChar, 1))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@SocietaCommittente", SqlDbType.NVarChar, 3))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@DataBolla", SqlDbType.NVarChar, 8))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@NumeroBolla", SqlDbType.NVarChar, 15))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@DataFattura", SqlDbType.NVarChar, 8))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@NumeroFattura", SqlDbType.NVarChar, 15))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@DataConsegnaRichiesta", SqlDbType.NVarChar, 8))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@OraConsegnaRichiesta", SqlDbType.NVarChar, 6))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@CodiceDestinatario", SqlDbType.NVarChar, 15))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@RagioneSociale", SqlDbType.NVarChar, 35))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@Localita", SqlDbType.NVarChar, 30))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@Indirizzo", SqlDbType.NVarChar, 35))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@Provincia", SqlDbType.NVarChar, 2))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@Cap", SqlDbType.NVarChar, 5))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@Telefono", SqlDbType.NVarChar, 30))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@PesoLordoTotale", SqlDbType.NVarChar, 9))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@PesoNettoTotale", SqlDbType.NVarChar, 9))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@NumeroColli", SqlDbType.NVarChar, 5))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@NumeroEuroPallet", SqlDbType.NVarChar, 5))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@VolumeFresco", SqlDbType.NVarChar, 9))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@VolumeSurgelato", SqlDbType.NVarChar, 9))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@VolumeUova", SqlDbType.NVarChar, 9))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@VolumeSalumi", SqlDbType.NVarChar, 9))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@VolumeCarniAppese", SqlDbType.NVarChar, 9))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@VolumeAttrezzature", SqlDbType.NVarChar, 9))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@ImportoContrassegno", SqlDbType.NVarChar, 9))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@NoteTransito", SqlDbType.NVarChar, 90))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@RiferimentoOrdineCommittente", SqlDbType.NVarChar, 10))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@TipoOrdine", SqlDbType.NVarChar, 2))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@StabilimentoProvenienzaMerce", SqlDbType.NVarChar, 3))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@TargaAutomezzoDiRaccolta", SqlDbType.NVarChar, 9))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@PiattaformaAiaPrimaria", SqlDbType.NVarChar, 3))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@PiattaformaAiaSecondaria", SqlDbType.NVarChar, 3))
        Generale.cmdNuovoPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@TipoDocumento", SqlDbType.NVarChar, 1))
        ' Updates every field except Stato, keyed by ID; the parameter sizes repeat those of the
        ' insert.
        Generale.cmdModificaPrenConfT = New SqlClient.SqlCommand("UPDATE PrenConfT SET TipoRecord = @TipoRecord, SocietaCommittente = @SocietaCommittente, DataBolla = @DataBolla, NumeroBolla = @NumeroBolla, " & _
                                                                     "DataFattura = @DataFattura, NumeroFattura = @NumeroFattura, DataConsegnaRichiesta = @DataConsegnaRichiesta, OraConsegnaRichiesta = @OraConsegnaRichiesta, " & _
                                                                     "CodiceDestinatario = @CodiceDestinatario, RagioneSociale = @RagioneSociale, Localita = @Localita, Indirizzo = @Indirizzo, Provincia = @Provincia, Cap = @Cap, Telefono = @Telefono, " & _
                                                                     "PesoLordoTotale = @PesoLordoTotale, PesoNettoTotale = @PesoNettoTotale, [NumeroColli]=@NumeroColli, NumeroEuroPallet = @NumeroEuroPallet, VolumeFresco = @VolumeFresco, VolumeSurgelato = @VolumeSurgelato, VolumeUova = @VolumeUova, " & _
                                                                     "VolumeSalumi = @VolumeSalumi, VolumeCarniAppese = @VolumeCarniAppese,[VolumeAttrezzature]=@VolumeAttrezzature,[ImportoContrassegno]=@ImportoContrassegno,[NoteTransito]=@NoteTransito, RiferimentoOrdineCommittente=@RiferimentoOrdineCommittente, TipoOrdine = @TipoOrdine, StabilimentoProvenienzaMerce = @StabilimentoProvenienzaMerce, " & _
                                                                     "TargaAutomezzoDiRaccolta = @TargaAutomezzoDiRaccolta, PiattaformaAiaPrimaria = @PiattaformaAiaPrimaria, PiattaformaAiaSecondaria = @PiattaformaAiaSecondaria, " & _
                                                                     "TipoDocumento = @TipoDocumento WHERE ( ID = @ID ) " _
                                                                     , Cnn(0))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@TipoRecord", SqlDbType.NVarChar, 1))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@SocietaCommittente", SqlDbType.NVarChar, 3))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@DataBolla", SqlDbType.NVarChar, 8))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@NumeroBolla", SqlDbType.NVarChar, 15))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@DataFattura", SqlDbType.NVarChar, 8))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@NumeroFattura", SqlDbType.NVarChar, 15))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@DataConsegnaRichiesta", SqlDbType.NVarChar, 8))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@OraConsegnaRichiesta", SqlDbType.NVarChar, 6))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@CodiceDestinatario", SqlDbType.NVarChar, 15))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@RagioneSociale", SqlDbType.NVarChar, 35))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@Localita", SqlDbType.NVarChar, 30))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@Indirizzo", SqlDbType.NVarChar, 35))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@Provincia", SqlDbType.NVarChar, 2))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@Cap", SqlDbType.NVarChar, 5))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@Telefono", SqlDbType.NVarChar, 30))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@PesoLordoTotale", SqlDbType.NVarChar, 9))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@PesoNettoTotale", SqlDbType.NVarChar, 9))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@NumeroColli", SqlDbType.NVarChar, 5))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@NumeroEuroPallet", SqlDbType.NVarChar, 5))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@VolumeFresco", SqlDbType.NVarChar, 9))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@VolumeSurgelato", SqlDbType.NVarChar, 9))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@VolumeUova", SqlDbType.NVarChar, 9))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@VolumeSalumi", SqlDbType.NVarChar, 9))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@VolumeCarniAppese", SqlDbType.NVarChar, 9))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@VolumeAttrezzature", SqlDbType.NVarChar, 9))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@ImportoContrassegno", SqlDbType.NVarChar, 9))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@NoteTransito", SqlDbType.NVarChar, 90))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@RiferimentoOrdineCommittente", SqlDbType.NVarChar, 10))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@TipoOrdine", SqlDbType.NVarChar, 2))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@StabilimentoProvenienzaMerce", SqlDbType.NVarChar, 3))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@TargaAutomezzoDiRaccolta", SqlDbType.NVarChar, 9))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@PiattaformaAiaPrimaria", SqlDbType.NVarChar, 3))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@PiattaformaAiaSecondaria", SqlDbType.NVarChar, 3))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@TipoDocumento", SqlDbType.NVarChar, 1))
        Generale.cmdModificaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@ID", SqlDbType.Int))
        ' Deletes one PrenConfT row. This statement does not touch detail rows that refer to it
        ' through IDPrenConfT.
        Generale.cmdCancellaPrenConfT = New SqlClient.SqlCommand("DELETE PrenConfT WHERE ( ID = @ID ) ", Cnn(0))
        Generale.cmdCancellaPrenConfT.Parameters.Add(New SqlClient.SqlParameter("@ID", SqlDbType.Int))


        ' Reads every detail row with its IDPrenConfT, unfiltered.
        Generale.cmdLeggiPrenConfD = New SqlClient.SqlCommand("SELECT [ID],[IDPrenConfT],[TipoRecord],[SocietaCommittente],[RiferimentoOrdineCommittente],[CodiceProdottoCommittente],[DescrizioneProdottoCommittente],[NColli],[PesoNettoInKG],[Stato] FROM [PrenConfD]", Cnn(0))
        ' Inserts a detail row, all text, with colli limited to 5 characters and net weight to 7.
        Generale.cmdNuovoPrenConfD = New SqlClient.SqlCommand("INSERT INTO [PrenConfD] ( [ID],[IDPrenConfT],[TipoRecord],[SocietaCommittente],[RiferimentoOrdineCommittente],[CodiceProdottoCommittente],[DescrizioneProdottoCommittente],[NColli],[PesoNettoInKG],[Stato]) " & _
                                                              "VALUES (@ID,@IDPrenConfT,@TipoRecord,@SocietaCommittente,@RiferimentoOrdineCommittente,@CodiceProdottoCommittente,@DescrizioneProdottoCommittente,@NColli,@PesoNettoInKG,@Stato)", Cnn(0))
        Generale.cmdNuovoPrenConfD.Parameters.Add(New SqlClient.SqlParameter("@ID", SqlDbType.Int))
        Generale.cmdNuovoPrenConfD.Parameters.Add(New SqlClient.SqlParameter("@IDPrenConfT", SqlDbType.Int))
        Generale.cmdNuovoPrenConfD.Parameters.Add(New SqlClient.SqlParameter("@TipoRecord", SqlDbType.NVarChar, 1))
        Generale.cmdNuovoPrenConfD.Parameters.Add(New SqlClient.SqlParameter("@SocietaCommittente", SqlDbType.NVarChar, 3))
        Generale.cmdNuovoPrenConfD.Parameters.Add(New SqlClient.SqlParameter("@RiferimentoOrdineCommittente", SqlDbType.NVarChar, 10))
        Generale.cmdNuovoPrenConfD.Parameters.Add(New SqlClient.SqlParameter("@CodiceProdottoCommittente", SqlDbType.NVarChar, 20))
        Generale.cmdNuovoPrenConfD.Parameters.Add(New SqlClient.SqlParameter("@DescrizioneProdottoCommittente", SqlDbType.NVarChar, 60))
        Generale.cmdNuovoPrenConfD.Parameters.Add(New SqlClient.SqlParameter("@NColli", SqlDbType.NVarChar, 5))
        Generale.cmdNuovoPrenConfD.Parameters.Add(New SqlClient.SqlParameter("@PesoNettoInKG", SqlDbType.NVarChar, 7))
        Generale.cmdNuovoPrenConfD.Parameters.Add(New SqlClient.SqlParameter("@Stato", SqlDbType.NVarChar, 50))
        ' @ID appears both in the SET list and in the WHERE clause. A SqlParameter has one value,
        ' so the row keeps its ID, and ten parameters serve eleven placeholders.
        Generale.cmdModificaPrenConfD = New SqlClient.SqlCommand("UPDATE [PrenConfD] SET [ID] = @ID, [IDPrenConfT] = @IDPrenConfT, [TipoRecord] = @TipoRecord, [SocietaCommittente] = @SocietaCommittente, [RiferimentoOrdineCommittente] = @RiferimentoOrdineCommittente, [CodiceProdottoCommittente] = @CodiceProdottoCommittente, [DescrizioneProdottoCommittente] = @DescrizioneProdottoCommittente, " & _
                                                                     "[NColli] = @NColli, [PesoNettoInKG] = @PesoNettoInKG, [Stato] = @Stato WHERE ( ID = @ID )", Cnn(0))
        Generale.cmdModificaPrenConfD.Parameters.Add(New SqlClient.SqlParameter("@IDPrenConfT", SqlDbType.Int))
        Generale.cmdModificaPrenConfD.Parameters.Add(New SqlClient.SqlParameter("@TipoRecord", SqlDbType.NVarChar, 1))
        Generale.cmdModificaPrenConfD.Parameters.Add(New SqlClient.SqlParameter("@SocietaCommittente", SqlDbType.NVarChar, 3))
        Generale.cmdModificaPrenConfD.Parameters.Add(New SqlClient.SqlParameter("@RiferimentoOrdineCommittente", SqlDbType.NVarChar, 10))
        Generale.cmdModificaPrenConfD.Parameters.Add(New SqlClient.SqlParameter("@CodiceProdottoCommittente", SqlDbType.NVarChar, 20))
        Generale.cmdModificaPrenConfD.Parameters.Add(New SqlClient.SqlParameter("@DescrizioneProdottoCommittente", SqlDbType.NVarChar, 60))
        Generale.cmdModificaPrenConfD.Parameters.Add(New SqlClient.SqlParameter("@NColli", SqlDbType.NVarChar, 5))
        Generale.cmdModificaPrenConfD.Parameters.Add(New SqlClient.SqlParameter("@PesoNettoInKG", SqlDbType.NVarChar, 7))
        Generale.cmdModificaPrenConfD.Parameters.Add(New SqlClient.SqlParameter("@Stato", SqlDbType.NVarChar, 50))
        Generale.cmdModificaPrenConfD.Parameters.Add(New SqlClient.SqlParameter("@ID", SqlDbType.Int))
        ' Deletes one detail row by ID.
        Generale.cmdCancellaPrenConfD = New SqlClient.SqlCommand("DELETE FROM [PrenConfD] WHERE ( ID = @ID )", Cnn(0))
        Generale.cmdCancellaPrenConfD.Parameters.Add(New SqlClient.SqlParameter("@ID", SqlDbType.Int))

        '-------------------------------------------

        Generale.cmdAggiornaDataSpedTO = New SqlClient.SqlCommand("UPDATE TestataOrdine SET DataSped = @DataSped ", Cnn(0))
        ' The statement has no WHERE clause, so every TestataOrdine row gets the same DataSped.
        Generale.cmdAggiornaDataSpedTO.Parameters.Add(New SqlClient.SqlParameter("@DataSped", SqlDbType.DateTime))
        ' Likewise sets the given DataSped on every MovimentoOrdine row, with no condition.
        Generale.cmdAggiornaDataSpedMO = New SqlClient.SqlCommand("UPDATE MovimentoOrdine SET DataSped = @DataSped ", Cnn(0))
        Generale.cmdAggiornaDataSpedMO.Parameters.Add(New SqlClient.SqlParameter("@DataSped", SqlDbType.DateTime))

        ' Sums order lines per customer, site, order and line planned date, returning the QtaOrdi
        ' totals as Colli. An order whose lines carry two planned dates produces two rows.
        Generale.cmdPrenotazione = New SqlClient.SqlCommand("SELECT TestataOrdine.TipoUtente, TestataOrdine.Cliente, TestataOrdine.Sede, MovimentoOrdine.IDOrdineT AS RifOrd, SUM(MovimentoOrdine.QtaOrdi) AS Colli, MovimentoOrdine.DataPrev " & _
                                                            "FROM MovimentoOrdine INNER JOIN TestataOrdine ON MovimentoOrdine.IDOrdineT = TestataOrdine.IDOrdineT " & _
                                                            "GROUP BY TestataOrdine.Cliente, TestataOrdine.Sede, MovimentoOrdine.IDOrdineT, TestataOrdine.TipoUtente, MovimentoOrdine.DataPrev ", Cnn(0))
        ' Summarises notes per party, site, order reference and note. The outer join attaches
        ' orders of the same TipoUtente, Cliente and Sede whose lines ship on @Data and are 'IN
        ' PRODUZIONE'. The %WHERE% token is not T-SQL, so it must be replaced with a WHERE clause
        ' or with nothing before execution. When two orders match one note, its lines join to each
        ' and are grouped apart, so a note with 10 colli yields two rows of 10.
        Generale.cmdConferme = New SqlClient.SqlCommand("SELECT TestataBolla.TipoUtente, TestataBolla.Cliente, TestataBolla.Sede, SUM(MovimentoBolla.Colli) AS Colli, RifOrd.RifOrd, TestataBolla.NumeroBolla, " & _
                                                        "TestataBolla.Codice, RifOrd.DataPrev FROM  MovimentoBolla INNER JOIN TestataBolla ON MovimentoBolla.CodiceTestataBolla = TestataBolla.Codice " & _
                                                        "LEFT OUTER JOIN ( SELECT TestataOrdine.TipoUtente, TestataOrdine.Cliente, TestataOrdine.Sede, TestataOrdine.IDOrdineT AS RifOrd, TestataOrdine.DataPrev " & _
                                                        "FROM MovimentoOrdine INNER JOIN TestataOrdine ON MovimentoOrdine.IDOrdineT = TestataOrdine.IDOrdineT " & _
                                                        "WHERE ( MovimentoOrdine.DataSped = @Data AND MovimentoOrdine.Stato = 'IN PRODUZIONE' ) GROUP BY TestataOrdine.TipoUtente, TestataOrdine.Cliente, TestataOrdine.Sede, TestataOrdine.IDOrdineT, TestataOrdine.DataPrev ) " & _
                                                        "AS RifOrd ON TestataBolla.TipoUtente = RifOrd.TipoUtente AND TestataBolla.Cliente = RifOrd.Cliente AND TestataBolla.Sede = RifOrd.Sede " & _
                                                        "%WHERE% " & _
                                                        "GROUP BY TestataBolla.TipoUtente, TestataBolla.Cliente, TestataBolla.Sede, RifOrd.RifOrd, TestataBolla.NumeroBolla, TestataBolla.Codice, RifOrd.DataPrev ", Cnn(0))
        ' @Data must equal DataSped exactly, time of day included.
        Generale.cmdConferme.Parameters.Add(New SqlClient.SqlParameter("@Data", SqlDbType.DateTime))
        ' Gives per-article colli for one party and site. For each party, site and article the
        ' derived table keeps only MAX(IDOrdineT), so if orders 7 and 9 both contain the article,
        ' RifOrd is 9 and the lines are not doubled. The %WHERE% token must be replaced before
        ' execution, and HAVING limits the result to the given TipoUtente, Cliente and Sede.
        Generale.cmdConfermeRighe = New SqlClient.SqlCommand("SELECT TestataBolla.TipoUtente, TestataBolla.Cliente, TestataBolla.Sede, RifOrd.RifOrd, LottoOUT.CodiceArticolo, LottoOUT.Articolo, SUM(MovimentoBolla.Colli) AS Colli, TestataBolla.NumeroBolla " & _
                                                             "FROM MovimentoBolla INNER JOIN TestataBolla ON MovimentoBolla.CodiceTestataBolla = TestataBolla.Codice " & _
                                                             "INNER JOIN LottoOUT ON MovimentoBolla.CodiceLottoOUT = LottoOUT.CodiceLotto LEFT OUTER JOIN " & _
                                                             "( SELECT TestataOrdine.TipoUtente, TestataOrdine.Cliente, TestataOrdine.Sede, MovimentoOrdine.Codice AS CodArt, MAX(TestataOrdine.IDOrdineT) AS RifOrd " & _
                                                             "FROM MovimentoOrdine INNER JOIN TestataOrdine ON MovimentoOrdine.IDOrdineT = TestataOrdine.IDOrdineT " & _
                                                             "WHERE ( MovimentoOrdine.DataSped = @Data AND MovimentoOrdine.Stato = 'IN PRODUZIONE' ) GROUP BY TestataOrdine.TipoUtente, TestataOrdine.Cliente, TestataOrdine.Sede, MovimentoOrdine.Codice) AS RifOrd " & _
                                                             "ON LottoOUT.CodiceArticolo = RifOrd.CodArt AND TestataBolla.TipoUtente = RifOrd.TipoUtente AND TestataBolla.Cliente = RifOrd.Cliente AND TestataBolla.Sede = RifOrd.Sede " & _
                                                             "%WHERE% GROUP BY TestataBolla.TipoUtente, TestataBolla.Cliente, TestataBolla.Sede, RifOrd.RifOrd, TestataBolla.NumeroBolla, LottoOUT.CodiceArticolo, LottoOUT.Articolo " & _
                                                             "HAVING (TestataBolla.TipoUtente = @TipoUtente) AND (TestataBolla.Cliente = @Cliente) AND (TestataBolla.Sede = @sede)", Cnn(0))
        Generale.cmdConfermeRighe.Parameters.Add(New SqlClient.SqlParameter("@Data", SqlDbType.DateTime))
        Generale.cmdConfermeRighe.Parameters.Add(New SqlClient.SqlParameter("@TipoUtente", SqlDbType.Int))
        Generale.cmdConfermeRighe.Parameters.Add(New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 12))
        Generale.cmdConfermeRighe.Parameters.Add(New SqlClient.SqlParameter("@Sede", SqlDbType.VarChar, 8))
        ' Totals colli and quantity over all notes of one party and site, using the same
        ' latest-order join and the same %WHERE% token, which must also be replaced before
        ' execution.
        Generale.cmdConfermeTotali = New SqlClient.SqlCommand("SELECT SUM(MovimentoBolla.Colli) AS Colli, SUM(MovimentoBolla.Quantita) AS Qta " & _
                                                             "FROM MovimentoBolla INNER JOIN TestataBolla ON MovimentoBolla.CodiceTestataBolla = TestataBolla.Codice " & _
                                                             "INNER JOIN LottoOUT ON MovimentoBolla.CodiceLottoOUT = LottoOUT.CodiceLotto " & _
                                                             "LEFT OUTER JOIN (SELECT     TestataOrdine.TipoUtente, TestataOrdine.Cliente, TestataOrdine.Sede, MovimentoOrdine.Codice AS CodArt, MAX(TestataOrdine.IDOrdineT) AS RifOrd " & _
                                                             "FROM MovimentoOrdine INNER JOIN TestataOrdine ON MovimentoOrdine.IDOrdineT = TestataOrdine.IDOrdineT WHERE ( MovimentoOrdine.DataSped = @Data) AND (MovimentoOrdine.Stato = 'IN PRODUZIONE') " & _
                                                             "GROUP BY TestataOrdine.TipoUtente, TestataOrdine.Cliente, TestataOrdine.Sede, MovimentoOrdine.Codice) AS RifOrd ON LottoOUT.CodiceArticolo = RifOrd.CodArt AND TestataBolla.TipoUtente = RifOrd.TipoUtente AND TestataBolla.Cliente = RifOrd.Cliente AND TestataBolla.Sede = RifOrd.Sede " & _
                                                             "%WHERE% GROUP BY TestataBolla.TipoUtente, TestataBolla.Cliente, TestataBolla.Sede HAVING ( TestataBolla.TipoUtente = @TipoUtente) AND (TestataBolla.Cliente = @Cliente) AND (TestataBolla.Sede = @sede)", Cnn(0))
        Generale.cmdConfermeTotali.Parameters.Add(New SqlClient.SqlParameter("@Data", SqlDbType.DateTime))
        Generale.cmdConfermeTotali.Parameters.Add(New SqlClient.SqlParameter("@TipoUtente", SqlDbType.Int))
        Generale.cmdConfermeTotali.Parameters.Add(New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 12))
        Generale.cmdConfermeTotali.Parameters.Add(New SqlClient.SqlParameter("@Sede", SqlDbType.VarChar, 8))
        ' Writes confirmed colli into order lines and sets them to 'PRODOTTO'. The inner query
        ' sums note colli per note, article and latest matching order for lines shipping on @Data
        ' that are still 'IN PRODUZIONE', keeping only rows that found an order. The %Codice%
        ' token closes the GROUP BY list and must be replaced, with extra grouping text or
        ' nothing, before execution. If one order line matches rows from two notes, SQL Server
        ' applies one of them, not their sum.
        Generale.cmdModificaQtaConfRigheOrdine = New SqlClient.SqlCommand("UPDATE MovimentoOrdine SET QtaCons = RigheOrdineDaAggiornare.Colli, Stato = 'PRODOTTO' " & _
                                                                    "FROM MovimentoOrdine INNER JOIN " & _
                                                                    "( SELECT RifOrd.RifOrd, LottoOUT.CodiceArticolo, LottoOUT.Articolo, SUM(MovimentoBolla.Colli) AS Colli " & _
                                                                    "FROM MovimentoBolla INNER JOIN TestataBolla ON MovimentoBolla.CodiceTestataBolla = TestataBolla.Codice INNER JOIN LottoOUT ON MovimentoBolla.CodiceLottoOUT = LottoOUT.CodiceLotto LEFT OUTER JOIN " & _
                                                                    "( SELECT TestataOrdine.TipoUtente, TestataOrdine.Cliente, TestataOrdine.Sede, MovimentoOrdine_1.Codice AS CodArt, MAX(TestataOrdine.IDOrdineT) AS RifOrd " & _
                                                                    "FROM MovimentoOrdine AS MovimentoOrdine_1 INNER JOIN TestataOrdine ON MovimentoOrdine_1.IDOrdineT = TestataOrdine.IDOrdineT WHERE ( MovimentoOrdine_1.DataSped = @data AND MovimentoOrdine_1.Stato = 'IN PRODUZIONE' ) " & _
                                                                    "GROUP BY TestataOrdine.TipoUtente, TestataOrdine.Cliente, TestataOrdine.Sede, MovimentoOrdine_1.Codice) AS RifOrd ON LottoOUT.CodiceArticolo = RifOrd.CodArt AND TestataBolla.TipoUtente = RifOrd.TipoUtente AND TestataBolla.Cliente = RifOrd.Cliente AND TestataBolla.Sede = RifOrd.Sede " & _
                                                                    "WHERE ( (NOT (RifOrd.RifOrd IS NULL)) ) GROUP BY TestataBolla.TipoUtente, TestataBolla.Cliente, TestataBolla.Sede, RifOrd.RifOrd, TestataBolla.NumeroBolla, LottoOUT.CodiceArticolo, LottoOUT.Articolo, TestataBolla.Codice %Codice% ) AS RigheOrdineDaAggiornare " & _
                                                                    "ON MovimentoOrdine.IDOrdineT = RigheOrdineDaAggiornare.RifOrd AND MovimentoOrdine.Codice = RigheOrdineDaAggiornare.CodiceArticolo", Cnn(0))
        Generale.cmdModificaQtaConfRigheOrdine.Parameters.Add(New SqlClient.SqlParameter("@Data", SqlDbType.DateTime))

        ' The statement has no WHERE clause, so every TestataBolla row gets the given Spedizione.
        ' A non-null value therefore removes every header from the lists filtered on Spedizione IS
        ' NULL.
        Generale.settaSpedizioneBolle = New SqlClient.SqlCommand("UPDATE TestataBolla SET Spedizione = @Spedizione ", Cnn(0))
        Generale.settaSpedizioneBolle.Parameters.Add(New SqlClient.SqlParameter("@Spedizione", SqlDbType.NVarChar, 50))
        ' Applies the same unconditional update to TestataOrdine, which empties the order lists
        ' filtered on Spedizione IS NULL when the value is not NULL.
        Generale.settaSpedizioneOrdini = New SqlClient.SqlCommand("UPDATE TestataOrdine SET Spedizione = @Spedizione ", Cnn(0))
        Generale.settaSpedizioneOrdini.Parameters.Add(New SqlClient.SqlParameter("@Spedizione", SqlDbType.NVarChar, 50))

    End Sub

End Module
