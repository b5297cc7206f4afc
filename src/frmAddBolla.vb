Imports PRIRIMEXLibrary.Connessione

''' <summary>
''' A delivery note: its header (customer or supplier, site, date, type, notes) and its lines, one
''' per production lot. Each line moves its quantity out of the lot with a Stato 'B' movement and
''' takes its packages and pieces off the lot's Colli and Pezzi. The header is written before the
''' first line, so the lines always have their note.
''' </summary>
Public Class frmAddBolla

    ' TipoUtente of the header, as CliFor_View tells customers from suppliers.
    Const TipoCliente As Integer = 3211264
    Const TipoFornitore As Integer = 3211265

    ''' <summary>
    ''' Codice of the note being edited, and the key of every header and line query; avvia sets it
    ''' before ShowDialog, so Load and all handlers see it.
    ''' </summary>
    Dim CodBolla As Long
    ''' <summary>
    ''' True until the header is first written; salvaTestata then turns it False, so later saves
    ''' update the row instead of inserting it again.
    ''' </summary>
    Dim Nuovo As Boolean

    ''' <summary>
    ''' An empty CodBolla with Nuovo True opens a new note, whose Codice comes from the counter.
    ''' </summary>
    Public Sub avvia(ByVal CodBolla As String, ByVal Nuovo As Boolean)
        Me.Nuovo = Nuovo
        If Nuovo Then
            ' A new note takes its Codice now, before the form opens, so a note closed with
            ' Annulla still uses up a counter value.
            Me.CodBolla = assegnaProgressivo("TestataBolla")
            ' assegnaProgressivo returns 0 when it fails, after showing its own message; the form
            ' is then never shown.
            If Me.CodBolla = 0 Then
                MsgBox("Errore nella creazione del codice della bolla!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        Else
            ' The code arrives as text and is converted to Long on assignment.
            Me.CodBolla = CodBolla
        End If
        ' Blocks until the form closes; Load runs first and finds CodBolla and Nuovo already set.
        Me.ShowDialog()
    End Sub

    Private Sub frmAddBolla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lots are loaded for new and existing notes alike; caricaLotti also empties the line
        ' fields.
        BBTipoBolla.PRIRIMEX_LoadBomboBox()
        caricaLotti()
        lblCodice.Text = CodBolla
        ' A new note only has its date preset; an existing one loads its header, then its lines.
        If Nuovo Then
            DTData.Value = Today
        Else
            caricaTestata()
            caricaRighe()
        End If
    End Sub

    Private Sub caricaTestata()
        Dim dtr As SqlClient.SqlDataReader
        ' Kept in a local so the site can be applied only after caricaSedi has refilled the list.
        Dim Sede As String = ""

        Cnn(0).Open()
        cmdLeggiTestataBollaCliFor.Parameters.Item("@Codice").Value = CodBolla
        dtr = cmdLeggiTestataBollaCliFor.ExecuteReader
        If dtr.Read Then
            DTData.Value = dtr.Item("Data")
            ' The type goes first, while the customer is still empty.
            RBFornitore.Checked = (dtr.Item("TipoUtente") = TipoFornitore)
            BTCliente.Text = dtr.Item("Cliente")
            BTDescrizione.Text = dtr.Item("Descrizione").ToString
            Sede = dtr.Item("Sede").ToString
            BBTipoBolla.PRIRIMEX_SetValoreBomboBox(dtr.Item("TipoBolla").ToString)
            BTNote.Text = dtr.Item("Note").ToString
            ' NULL until the note is confirmed, which leaves the label empty; btnConfermaBolla
            ' reads an empty label as not yet confirmed.
            lblNumeroBolla.Text = dtr.Item("NumeroBolla").ToString
        End If
        dtr.Close()
        ' Closing here matters: caricaSedi and the site handlers it triggers open Cnn(0)
        ' themselves, and opening an already open connection throws.
        Cnn(0).Close()

        caricaSedi()
        ' Choosing the site raises CBSedi_SelectedIndexChanged, which copies it to BTSede; the
        ' next line sets the text anyway, so a site missing from the list, or a supplier with no
        ' sites, still shows its code.
        CBSedi.SelectedValue = Sede
        BTSede.Text = Sede
    End Sub

    Private Sub caricaRighe()
        Dim dta As New SqlClient.SqlDataAdapter(cmdLeggiMovimentiTestataBolla)
        Dim dt As New DataTable

        Cnn(0).Open()
        cmdLeggiMovimentiTestataBolla.Parameters.Item("@CodiceTestataBolla").Value = CodBolla
        dta.Fill(dt)
        ' Fill leaves an already open connection open, so it is closed here by hand.
        Cnn(0).Close()

        DBGRighe.DataSource = dt
        ' The hidden columns stay in the table: btnEliminaRiga reads Codice from the current row,
        ' and DBGRighe_Click reads the lot, quantity, price, Colli and Confezioni cells.
        DBGRighe.Columns.Item("Codice").Visible = False
        DBGRighe.Columns.Item("CodiceTestataBolla").Visible = False
    End Sub

    ''' <summary>
    ''' The production lots of the last year, each shown with its article and residual.
    ''' </summary>
    Private Sub caricaLotti()
        Dim dta As New SqlClient.SqlDataAdapter(cmdLeggiLottiOUT)
        Dim dt As New DataTable

        Cnn(0).Open()
        dta.Fill(dt)
        ' Closed before binding, because binding selects the first lot and
        ' CBLotto_SelectedIndexChanged then opens Cnn(0) for the price.
        Cnn(0).Close()

        ' ISNULL puts an empty article and a residue of 0 in place of NULLs, so lot A1 with
        ' neither shows as "A1 -  (residuo 0)".
        dt.Columns.Add("Lotto", GetType(String), "CodiceLotto + ' - ' + ISNULL(Articolo, '') + ' (residuo ' + ISNULL(QuantitaResidua, 0) + ')'")
        CBLotto.DisplayMember = "Lotto"
        CBLotto.ValueMember = "CodiceLotto"
        CBLotto.DataSource = dt
        ' Binding has selected the first lot and filled in its price; this puts the selection and
        ' the fields back to empty.
        pulisciRiga()
    End Sub

    Private Sub pulisciRiga()
        ' Index -1 still raises CBLotto_SelectedIndexChanged, which returns at once for a negative
        ' index.
        CBLotto.SelectedIndex = -1
        BTQuantita.Text = ""
        BTPrezzo.Text = ""
        ' Colli and Confezioni start at "0" rather than empty so they pass the numeric check in
        ' btnSalvaRiga.
        BTColli.Text = "0"
        BTConfezioni.Text = "0"
    End Sub

    ''' <summary>
    ''' The sites of the chosen customer, the first one chosen; a supplier has none.
    ''' </summary>
    Private Sub caricaSedi()
        Dim dta As New SqlClient.SqlDataAdapter(cmdLeggiSediCliente)
        Dim dt As New DataTable

        Cnn(0).Open()
        cmdLeggiSediCliente.Parameters.Item("@Codice").Value = BTCliente.Text
        dta.Fill(dt)
        ' Closed before DataSource for the same reason as in caricaLotti: binding a non-empty list
        ' selects its first site, and the chain through BTSede_TextChanged opens Cnn(0).
        Cnn(0).Close()

        dt.Columns.Add("Testo", GetType(String), "Sede + ' - ' + ISNULL(Descrizione, '') + ' ' + ISNULL(Citta, '')")
        CBSedi.DisplayMember = "Testo"
        CBSedi.ValueMember = "Sede"
        CBSedi.DataSource = dt
    End Sub

    ''' <summary>
    ''' Switching between customer and supplier empties the one chosen.
    ''' </summary>
    Private Sub RBCliente_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBCliente.CheckedChanged
        ' Raised both when RBCliente becomes checked and when it becomes unchecked; with no
        ' customer chosen there is nothing to clear.
        If BTCliente.Text = "" Then Exit Sub
        BTCliente.Text = ""
        BTDescrizione.Text = ""
        BTSede.Text = ""
        ' With BTCliente now empty, the site list is refilled for an empty code.
        caricaSedi()
    End Sub

    Private Sub btnCercaCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCercaCliente.Click
        Dim scelta As Selezionato

        ' frmClienti empties BTSede itself when a customer is confirmed.
        If RBCliente.Checked Then
            frmClienti = Nothing
            scelta = frmClienti.avvia()
        Else
            frmFornitori = Nothing
            scelta = frmFornitori.avvia()
            ' A supplier has no sites to pick, so the previous site is cleared here once a
            ' supplier is chosen.
            If scelta.Valore_1 <> "" Then BTSede.Text = ""
        End If

        ' Only a non-empty Valore_1 replaces the customer; Valore_1 becomes the code and Valore_2
        ' the description shown.
        If scelta.Valore_1 <> "" Then
            BTCliente.Text = scelta.Valore_1
            BTDescrizione.Text = scelta.Valore_2
            ' Refilling the sites selects the new customer's first site, if there is one.
            caricaSedi()
        End If
    End Sub

    Private Sub CBSedi_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBSedi.SelectedIndexChanged
        ' The guard skips the -1 index that clearing and rebinding produce.
        If CBSedi.SelectedIndex >= 0 Then BTSede.Text = CBSedi.SelectedValue
    End Sub

    Private Sub BTSede_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTSede.TextChanged
        Dim dtr As SqlClient.SqlDataReader

        lblSede.Text = ""
        ' An empty site leaves the label empty and skips the query.
        If BTSede.Text = "" Then Exit Sub

        Cnn(0).Open()
        cmdLeggiSedeCliente.Parameters.Item("@Codice").Value = BTCliente.Text
        cmdLeggiSedeCliente.Parameters.Item("@Sede").Value = BTSede.Text
        dtr = cmdLeggiSedeCliente.ExecuteReader
        If dtr.Read Then
            lblSede.Text = dtr.Item("Descrizione") & " - " & dtr.Item("Indirizzo") & ", " & dtr.Item("Cap") & " " & dtr.Item("Citta") & " (" & dtr.Item("Provincia") & ")"
        End If
        dtr.Close()
        Cnn(0).Close()
    End Sub

    ''' <summary>
    ''' Writes the header, inserting it the first time. False, with a message, when it cannot.
    ''' </summary>
    Private Function salvaTestata() As Boolean
        Dim cmd As SqlClient.SqlCommand

        ' The header needs a customer or supplier; this also stops line saving and confirmation,
        ' which both call salvaTestata first.
        If BTCliente.Text = "" Then
            MsgBox("Devi selezionare un cliente!", MsgBoxStyle.Information)
            Return False
        End If

        If Nuovo Then
            cmd = cmdAggiungiTestataBolla
            ' An inserted header has no number yet; btnConfermaBolla assigns it later.
            cmd.Parameters.Item("@NumeroBolla").Value = System.Convert.DBNull
        Else
            cmd = cmdModificaTestataBolla
        End If

        Try
            Cnn(0).Open()
            cmd.Parameters.Item("@Codice").Value = CodBolla
            ' Only the date part is stored, dropping any time the picker holds.
            cmd.Parameters.Item("@Data").Value = DTData.Value.Date
            cmd.Parameters.Item("@Cliente").Value = BTCliente.Text
            cmd.Parameters.Item("@Sede").Value = BTSede.Text
            cmd.Parameters.Item("@TipoBolla").Value = BBTipoBolla.PRIRIMEX_GetValoreBomboBox("")
            cmd.Parameters.Item("@TipoUtente").Value = IIf(RBCliente.Checked, TipoCliente, TipoFornitore)
            cmd.Parameters.Item("@Note").Value = BTNote.Text
            cmd.ExecuteNonQuery()
            ' After the first successful insert, further saves take the update branch.
            Nuovo = False
            Return True
        Catch ex As Exception
            MsgBox("Errore nel salvataggio della bolla: " & ex.Message)
            Return False
        Finally
            ' Runs after either Return above, so the connection is closed on every path.
            Cnn(0).Close()
        End Try
    End Function

    Private Sub btnSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalva.Click
        ' Only the header is saved here; each line was already written when btnSalvaRiga saved it.
        If salvaTestata() Then Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Gives the note its NumeroBolla; from then on frmBolle lets it be neither edited nor deleted.
    ''' </summary>
    Private Sub btnConfermaBolla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfermaBolla.Click
        Dim Numero As Long

        ' A number on the label means the note is already confirmed.
        If lblNumeroBolla.Text <> "" Then
            MsgBox("La bolla è gia stata confermata!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If DBGRighe.Rows.Count = 0 Then
            MsgBox("La bolla non ha righe!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Vuoi confermare la bolla? Non potrà più essere modificata.", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ' The header is saved first, so a new note exists and unsaved header edits are kept before
        ' the number is fixed.
        If Not salvaTestata() Then Exit Sub

        ' Numbers come from their own counter column, separate from the TestataBolla codes, and
        ' assegnaProgressivo does not range-check this one.
        Numero = assegnaProgressivo("NumeroBolla")
        ' 0 means the counter failed and its message has been shown; the note stays unconfirmed.
        If Numero = 0 Then Exit Sub

        Cnn(0).Open()
        cmdSettaNumeroBolla.Parameters.Item("@NumeroBolla").Value = Numero
        cmdSettaNumeroBolla.Parameters.Item("@Codice").Value = CodBolla
        cmdSettaNumeroBolla.ExecuteNonQuery()
        Cnn(0).Close()

        MsgBox("Bolla confermata con il numero " & Numero, MsgBoxStyle.Information)
        Me.Close()
    End Sub

    ''' <summary>
    ''' The unit price of the lot's article for the customer: the customer's price for the article
    ''' (ArtCli) with its two discounts; without such a row, the article's base price with the
    ''' customer's discounts. Discounts are percentages, one after the other.
    ''' </summary>
    Private Function prezzoUnitario(ByVal CodiceArticolo As String) As Decimal
        Dim dtr As SqlClient.SqlDataReader
        Dim Prezzo As Decimal = 0
        Dim Sconto1 As Decimal = 0
        Dim Sconto2 As Decimal = 0
        Dim Base As Object

        Cnn(0).Open()
        cmdTrovaSconto_ArtCli.Parameters.Item("@IDArticolo").Value = CodiceArticolo
        cmdTrovaSconto_ArtCli.Parameters.Item("@IDCliente").Value = BTCliente.Text
        dtr = cmdTrovaSconto_ArtCli.ExecuteReader
        ' A customer-article row, when found, supplies both price and discounts; IIf turns each
        ' NULL into 0.
        If dtr.Read Then
            Prezzo = IIf(IsDBNull(dtr.Item("PrzTipico")), 0, dtr.Item("PrzTipico"))
            Sconto1 = IIf(IsDBNull(dtr.Item("Sconto1")), 0, dtr.Item("Sconto1"))
            Sconto2 = IIf(IsDBNull(dtr.Item("Sconto2")), 0, dtr.Item("Sconto2"))
            dtr.Close()
        Else
            ' The reader must be closed before the next command runs on Cnn(0).
            dtr.Close()
            cmdTrovaSconto_Cli.Parameters.Item("@IDCliente").Value = BTCliente.Text
            dtr = cmdTrovaSconto_Cli.ExecuteReader
            If dtr.Read Then
                Sconto1 = IIf(IsDBNull(dtr.Item("ScontoTip1")), 0, dtr.Item("ScontoTip1"))
                Sconto2 = IIf(IsDBNull(dtr.Item("ScontoTip2")), 0, dtr.Item("ScontoTip2"))
            End If
            dtr.Close()
        End If

        ' A customer's price of 0 falls back to the base price too.
        If Prezzo = 0 Then
            cmdLeggiPrezzoBaseArticolo.Parameters.Item("@CodArt").Value = CodiceArticolo
            Base = cmdLeggiPrezzoBaseArticolo.ExecuteScalar
            ' ExecuteScalar gives Nothing when the article has no row and DBNull for a NULL price;
            ' in both cases Prezzo stays 0.
            If Base IsNot Nothing AndAlso Not IsDBNull(Base) Then Prezzo = Base
        End If
        Cnn(0).Close()

        ' Price 10 with discounts 10 and 5 gives 10 × 0.90 × 0.95 = 8.55. When a customer-article
        ' row has price 0, its own discounts are applied to the base price.
        Return Prezzo * (1 - Sconto1 / 100) * (1 - Sconto2 / 100)
    End Function

    Private Sub CBLotto_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBLotto.SelectedIndexChanged
        If CBLotto.SelectedIndex < 0 Then Exit Sub
        ' SelectedItem is the bound DataRowView, whose CodiceArticolo column comes from the lot
        ' query. Each new lot choice overwrites any price typed in.
        BTPrezzo.Text = formattaPrezzo(prezzoUnitario(CBLotto.SelectedItem("CodiceArticolo").ToString))
    End Sub

    ''' <summary>
    ''' A clicked line comes back into the fields, to be changed and saved again.
    ''' </summary>
    Private Sub DBGRighe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DBGRighe.Click
        If DBGRighe.CurrentRow Is Nothing Then Exit Sub
        With DBGRighe.CurrentRow
            ' Setting the lot raises CBLotto_SelectedIndexChanged, which writes the list price;
            ' the line's own price is written after it, so the saved price wins.
            CBLotto.SelectedValue = .Cells("CodiceLottoOUT").Value
            BTQuantita.Text = formattaDecimal(.Cells("Quantita").Value)
            BTPrezzo.Text = formattaPrezzo(.Cells("PrezzoUnitario").Value)
            BTColli.Text = .Cells("Colli").Value
            BTConfezioni.Text = .Cells("Confezioni").Value
        End With
    End Sub

    ''' <summary>
    ''' Saves the line of the chosen lot: a lot already on the note has its line and its movement
    ''' changed, otherwise both are added. The lot's Pezzi and Colli change by the difference, and
    ''' its quantities are recomputed from its movements.
    ''' </summary>
    Private Sub btnSalvaRiga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvaRiga.Click
        Dim dtr As SqlClient.SqlDataReader
        Dim Lotto As String
        Dim Esiste As Boolean = False
        Dim VecchiaQuantita As Decimal = 0
        Dim VecchiColli As Integer = 0
        Dim VecchieConfezioni As Integer = 0
        Dim CodiceRiga As Long
        Dim CodiceMovimento As Long

        If CBLotto.SelectedIndex < 0 Then
            MsgBox("Devi selezionare un lotto!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' OrElse keeps CDec from running on text that is not a number.
        If Not IsNumeric(BTQuantita.Text) OrElse CDec(BTQuantita.Text) <= 0 Then
            MsgBox("Inserire una quantità maggiore di zero!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If Not IsNumeric(BTPrezzo.Text) Or Not IsNumeric(BTColli.Text) Or Not IsNumeric(BTConfezioni.Text) Then
            MsgBox("Prezzo, colli e confezioni devono essere numeri!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The header is saved before any line, so a new note is inserted and the line has a note
        ' to belong to.
        If Not salvaTestata() Then Exit Sub

        Lotto = CBLotto.SelectedValue

        Cnn(0).Open()
        ' The note keeps at most one line per lot: a lot already on it is found here and changed
        ' rather than added again.
        cmdLeggiMovimentoBollaPerCodiceLottoOut.Parameters.Item("@CodiceTestataBolla").Value = CodBolla
        cmdLeggiMovimentoBollaPerCodiceLottoOut.Parameters.Item("@CodiceLottoOUT").Value = Lotto
        dtr = cmdLeggiMovimentoBollaPerCodiceLottoOut.ExecuteReader
        If dtr.Read Then
            Esiste = True
            VecchiaQuantita = dtr.Item("Quantita")
            VecchiColli = dtr.Item("Colli")
            VecchieConfezioni = dtr.Item("Confezioni")
        End If
        dtr.Close()
        ' For a new line the old values stay 0, so the check and the differences below need no
        ' separate case.
        Cnn(0).Close()

        ' The line's own quantity is still out of the lot, so it counts as available.
        If CDec(BTQuantita.Text) > calcolaQuantitaResidua(Lotto, "OUT") + VecchiaQuantita Then
            MsgBox("La quantità supera la quantità residua del lotto!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Not Esiste Then
            ' Both codes are drawn before the transaction opens; assegnaProgressivo commits them
            ' on Cnn(1) in its own transaction, so a later rollback does not return them.
            CodiceRiga = assegnaProgressivo("MovimentoBolla")
            CodiceMovimento = assegnaProgressivo("Movimento")
            If CodiceRiga = 0 Or CodiceMovimento = 0 Then Exit Sub
        End If

        Try
            Cnn(0).Open()
            ' Line, movement and lot counts share this transaction on Cnn(0), so they are
            ' committed together or not at all.
            TransactionReadCommitted_1 = Cnn(0).BeginTransaction(IsolationLevel.ReadCommitted)

            If Esiste Then
                ' An existing line is matched by note and lot, not by its Codice.
                With cmdModificaMovimentoBollaPerCodiceLottoOUT
                    .Transaction = TransactionReadCommitted_1
                    .Parameters.Item("@Quantita").Value = CDec(BTQuantita.Text)
                    .Parameters.Item("@PrezzoUnitario").Value = CDec(BTPrezzo.Text)
                    .Parameters.Item("@Colli").Value = CInt(BTColli.Text)
                    .Parameters.Item("@Confezioni").Value = CInt(BTConfezioni.Text)
                    .Parameters.Item("@CodiceTestataBolla").Value = CodBolla
                    .Parameters.Item("@CodiceLottoOUT").Value = Lotto
                    .ExecuteNonQuery()
                End With
                With cmdModificaMovimentoBollaPerCodiceLotto
                    .Transaction = TransactionReadCommitted_1
                    ' The movement carries the line's quantity with its sign flipped, so 4 becomes
                    ' -4.
                    .Parameters.Item("@Quantita").Value = -CDec(BTQuantita.Text)
                    .Parameters.Item("@Data").Value = DTData.Value.Date
                    .Parameters.Item("@CodiceLottoIN").Value = ""
                    .Parameters.Item("@CodiceLottoOUT").Value = Lotto
                    .Parameters.Item("@CodBolla").Value = CodBolla
                    .ExecuteNonQuery()
                End With
            Else
                With cmdAggiungiMovimentoBolla
                    .Transaction = TransactionReadCommitted_1
                    .Parameters.Item("@Codice").Value = CodiceRiga
                    .Parameters.Item("@CodiceTestataBolla").Value = CodBolla
                    .Parameters.Item("@CodiceLottoOUT").Value = Lotto
                    .Parameters.Item("@Quantita").Value = CDec(BTQuantita.Text)
                    .Parameters.Item("@PrezzoUnitario").Value = CDec(BTPrezzo.Text)
                    .Parameters.Item("@Colli").Value = CInt(BTColli.Text)
                    .Parameters.Item("@Confezioni").Value = CInt(BTConfezioni.Text)
                    .ExecuteNonQuery()
                End With
                ' The movement draws on the production lot alone: no IN lot, a negative quantity.
                With cmdAggiungiMovimento
                    .Transaction = TransactionReadCommitted_1
                    .Parameters.Item("@Codice").Value = CodiceMovimento
                    .Parameters.Item("@CodiceLottoIN").Value = ""
                    .Parameters.Item("@CodiceLottoOUT").Value = Lotto
                    .Parameters.Item("@Quantita").Value = -CDec(BTQuantita.Text)
                    .Parameters.Item("@Data").Value = DTData.Value.Date
                    .Parameters.Item("@Stato").Value = "B"
                    .Parameters.Item("@CodBolla").Value = CodBolla
                    .Parameters.Item("@Reso").Value = 0
                    .ExecuteNonQuery()
                End With
            End If

            cmdModifica_Pezzi_Colli_LottoOUT.Transaction = TransactionReadCommitted_1
            ' Old minus new: Confezioni going from 5 to 8 passes -3, and a new line, whose old
            ' value is 0, passes minus its full count.
            cmdModifica_Pezzi_Colli_LottoOUT.Parameters.Item("@Pezzi").Value = VecchieConfezioni - CInt(BTConfezioni.Text)
            cmdModifica_Pezzi_Colli_LottoOUT.Parameters.Item("@Colli").Value = VecchiColli - CInt(BTColli.Text)
            cmdModifica_Pezzi_Colli_LottoOUT.Parameters.Item("@CodiceLotto").Value = Lotto
            cmdModifica_Pezzi_Colli_LottoOUT.ExecuteNonQuery()

            TransactionReadCommitted_1.Commit()
        Catch ex As Exception
            MsgBox("Errore: " & ex.Message)
            Try
                TransactionReadCommitted_1.Rollback()
            Catch
            End Try
        Finally
            Cnn(0).Close()
        End Try

        ' Runs after commit or rollback alike, recomputing the lot's stored quantities from its
        ' movements outside the transaction.
        aggiornaQuantitaLottoOUT(Lotto)
        caricaRighe()
        ' Refreshes the residue shown in the lot list and, through pulisciRiga, empties the line
        ' fields.
        caricaLotti()
    End Sub

    ''' <summary>
    ''' Removes the chosen line and its movement, and gives its packages and pieces back to the lot.
    ''' </summary>
    Private Sub btnEliminaRiga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminaRiga.Click
        Dim Lotto As String

        If DBGRighe.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare una riga!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Vuoi davvero eliminare la riga?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        Lotto = DBGRighe.CurrentRow.Cells("CodiceLottoOUT").Value
        Try
            Cnn(0).Open()
            TransactionReadCommitted_1 = Cnn(0).BeginTransaction(IsolationLevel.ReadCommitted)

            cmdCancellaMovimentoDellaBolla.Transaction = TransactionReadCommitted_1
            cmdCancellaMovimentoDellaBolla.Parameters.Item("@CodiceLottoOUT").Value = Lotto
            cmdCancellaMovimentoDellaBolla.Parameters.Item("@CodBolla").Value = CodBolla
            ' The movement is found by lot and note, the same way btnSalvaRiga finds it when it
            ' edits one.
            cmdCancellaMovimentoDellaBolla.ExecuteNonQuery()

            cmdModifica_Pezzi_Colli_LottoOUT.Transaction = TransactionReadCommitted_1
            ' The counts go in positive, the opposite of the negative difference a new line
            ' passes, so the lot gets its packages and pieces back.
            cmdModifica_Pezzi_Colli_LottoOUT.Parameters.Item("@Pezzi").Value = DBGRighe.CurrentRow.Cells("Confezioni").Value
            cmdModifica_Pezzi_Colli_LottoOUT.Parameters.Item("@Colli").Value = DBGRighe.CurrentRow.Cells("Colli").Value
            cmdModifica_Pezzi_Colli_LottoOUT.Parameters.Item("@CodiceLotto").Value = Lotto
            cmdModifica_Pezzi_Colli_LottoOUT.ExecuteNonQuery()

            cmdCancellaMovimentoBolla.Transaction = TransactionReadCommitted_1
            ' The line is deleted by its Codice, read from the hidden column of the current row.
            cmdCancellaMovimentoBolla.Parameters.Item("@Codice").Value = DBGRighe.CurrentRow.Cells("Codice").Value
            cmdCancellaMovimentoBolla.ExecuteNonQuery()

            TransactionReadCommitted_1.Commit()
        Catch ex As Exception
            MsgBox("Errore: " & ex.Message)
            Try
                TransactionReadCommitted_1.Rollback()
            Catch
            End Try
        Finally
            Cnn(0).Close()
        End Try

        ' As after saving, the lot's quantities are recomputed once the transaction has ended.
        aggiornaQuantitaLottoOUT(Lotto)
        caricaRighe()
        caricaLotti()
    End Sub

End Class
