' Shows incoming lots from the LottoIN table in a grid and lets the user add, copy, edit, delete,
' label and print them, or move part of a lot into production. aggiornaDBG is the hub: the
' data-changing actions end by calling it, and it rebuilds the grid from a query chosen by two
' menu checks on frmMain, restores the selected lot, hides and sizes columns and colours low-stock
' rows. Editing goes through frmAddLottoIN.avvia. Quantities, package counts and prices come from
' small dialogs, and a zero result makes the caller stop. Database work shares the connections
' Connessione.Cnn(0) and Cnn(1), which each method opens and closes itself, and the shared
' TransactionReadCommitted object; single-lot reads through cmdLeggiLottoIN run on Cnn(1) while
' transactional writes run on Cnn(0).
Imports System.Data.SqlClient
Imports System.IO
Imports PRIRIMEXLibrary
Public Class frmLottiIN


    ''' <summary>
    ''' Runs on btnNuovo clicks despite its name: opens frmAddLottoIN with an empty lot code and the
    ''' second flag set, then reloads the grid.
    ''' </summary>
    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        frmAddLottoIN = Nothing
        frmAddLottoIN.avvia("", True, False, False, False, 0)
        aggiornaDBG()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from LottoIN and puts the cursor back on the lot that was current before
    ''' the reload. QuantitaResidueNulle checked drops lots whose QuantitaResidua is 0, StatoChiuso
    ''' checked drops lots whose Chiuso is not 0, and both checked apply both filters.
    ''' </summary>
    Sub aggiornaDBG()

        Dim codice As String
        Dim Ad As SqlDataAdapter = Nothing
        Dim Dt As New DataTable

        ' Each of the four combinations of the two menu checks has its own branch, so Ad is always
        ' assigned before Fill.
        If frmMain.QuantitaResidueNulleToolStripMenuItem.Checked = False And frmMain.StatoChiusoToolStripMenuItem.Checked = False Then

            ' DataScadenza is converted to an integer and added as days to DataArrivo, so a row
            ' with DataScadenza 5 shows the arrival date plus five days; all four queries repeat
            ' this expression.
            Ad = New SqlDataAdapter(New SqlCommand("SELECT CodiceLotto, DataArrivo, CodiceArticolo, Articolo, NomeItaliano, NomeLatino, NomeVariante, MetodoCattura, Finitura, Taglia, StatoFisico, TipoCongelamento, PaeseDiOrigine, ZonaFAO, DATEADD(DAY,CONVERT(INT,DataScadenza),DataArrivo) as DataScadenza, CodiceFornitore, Fornitore, DDTFornitore, LottoFornitore, Quantita, Prezzo, Colli, QuantitaResidua, Note, DataCongelamento, Congelatore, Additivi FROM LottoIN ORDER BY CodiceLotto ", Connessione.Cnn(0)))

        Else
            If frmMain.QuantitaResidueNulleToolStripMenuItem.Checked = False And frmMain.StatoChiusoToolStripMenuItem.Checked = True Then
                Ad = New SqlDataAdapter(New SqlCommand("SELECT CodiceLotto, DataArrivo, CodiceArticolo, Articolo, NomeItaliano, NomeLatino, NomeVariante, MetodoCattura, Finitura, Taglia, StatoFisico, TipoCongelamento, PaeseDiOrigine, ZonaFAO, DATEADD(DAY,CONVERT(INT,DataScadenza),DataArrivo) as DataScadenza, CodiceFornitore, Fornitore, DDTFornitore, LottoFornitore, Quantita, Prezzo, Colli, QuantitaResidua, Note, DataCongelamento, Congelatore, Additivi FROM LottoIN WHERE ( Chiuso = 0 ) ORDER BY CodiceLotto ", Connessione.Cnn(0)))
            Else
                If frmMain.QuantitaResidueNulleToolStripMenuItem.Checked = True And frmMain.StatoChiusoToolStripMenuItem.Checked = True Then
                    Ad = New SqlDataAdapter(New SqlCommand("SELECT CodiceLotto, DataArrivo, CodiceArticolo, Articolo, NomeItaliano, NomeLatino, NomeVariante, MetodoCattura, Finitura, Taglia, StatoFisico, TipoCongelamento, PaeseDiOrigine, ZonaFAO, DATEADD(DAY,CONVERT(INT,DataScadenza),DataArrivo) as DataScadenza, CodiceFornitore, Fornitore, DDTFornitore, LottoFornitore, Quantita, Prezzo, Colli, QuantitaResidua, Note, DataCongelamento, Congelatore, Additivi FROM LottoIN WHERE ( Chiuso = 0 AND QuantitaResidua <> 0 ) ORDER BY CodiceLotto ", Connessione.Cnn(0)))
                Else
                    If frmMain.QuantitaResidueNulleToolStripMenuItem.Checked = True And frmMain.StatoChiusoToolStripMenuItem.Checked = False Then
                        Ad = New SqlDataAdapter(New SqlCommand("SELECT CodiceLotto, DataArrivo, CodiceArticolo, Articolo, NomeItaliano, NomeLatino, NomeVariante, MetodoCattura, Finitura, Taglia, StatoFisico, TipoCongelamento, PaeseDiOrigine, ZonaFAO, DATEADD(DAY,CONVERT(INT,DataScadenza),DataArrivo) as DataScadenza, CodiceFornitore, Fornitore, DDTFornitore, LottoFornitore, Quantita, Prezzo, Colli, QuantitaResidua, Note, DataCongelamento, Congelatore, Additivi FROM LottoIN WHERE ( QuantitaResidua <> 0 ) ORDER BY CodiceLotto ", Connessione.Cnn(0)))
                    End If
                End If
            End If
        End If

        ' The current lot code is read before the DataSource is replaced, because rebinding resets
        ' the current row; an empty string means there is nothing to restore.
        If DBGLottiIN.CurrentRow Is Nothing Then
            codice = ""
        Else
            codice = DBGLottiIN.CurrentRow.Cells("CodiceLotto").Value
        End If

        Connessione.Cnn(0).Open()
        Ad.Fill(Dt)
        ' Binding to DefaultView is what lets the Sort and Find below and the DirectCast in the
        ' search box work. A new table on each reload also drops any filter typed into the search
        ' box.
        DBGLottiIN.DataSource = Dt.DefaultView
        Connessione.Cnn(0).Close()


        If Not codice = "" Then
            ' Find searches on the view's Sort key, so the view is sorted by CodiceLotto first.
            ' The index it returns is a position in that sorted view, which the grid shows in the
            ' same order. -1 means the lot is no longer in the result, for example after deletion
            ' or when the menu filters exclude it.
            DBGLottiIN.DataSource.sort = "CodiceLotto"
            Dim riga As Long = DBGLottiIN.DataSource.find(codice)
            If riga <> -1 Then
                DBGLottiIN.Rows(riga).Selected = True
                ' Setting CurrentCell as well as Selected makes the restored row the CurrentRow
                ' that the button handlers read.
                DBGLottiIN.CurrentCell = DBGLottiIN.Rows(riga).Cells(0)
            End If
        End If

        ' These names must match the SELECT aliases, case included: Mono's column collection looks
        ' names up with regard to case.
        DBGLottiIN.Columns("CodiceArticolo").Visible = False
        ' This is the computed date alias from the query, not the stored day count.
        DBGLottiIN.Columns("DataScadenza").Visible = True

        ' Hiding only affects display; hidden columns stay in the table and can still be read by
        ' name.
        DBGLottiIN.Columns("Prezzo").Visible = False
        DBGLottiIN.Columns("NomeVariante").Visible = False
        DBGLottiIN.Columns("MetodoCattura").Visible = False
        DBGLottiIN.Columns("Finitura").Visible = False
        DBGLottiIN.Columns("StatoFisico").Visible = False
        DBGLottiIN.Columns("TipoCongelamento").Visible = False
        DBGLottiIN.Columns("CodiceFornitore").Visible = False
        DBGLottiIN.Columns("Fornitore").Visible = False
        DBGLottiIN.Columns("DDTFornitore").Visible = False
        DBGLottiIN.Columns("LottoFornitore").Visible = False
        DBGLottiIN.Columns("Colli").Visible = False
        DBGLottiIN.Columns("NomeLatino").Visible = False
        DBGLottiIN.Columns("NomeItaliano").Visible = False
        DBGLottiIN.Columns("DataCongelamento").Visible = False
        DBGLottiIN.Columns("Congelatore").Visible = False

        DBGLottiIN.Columns("CodiceLotto").Width = 100
        DBGLottiIN.Columns("DataArrivo").Width = 90
        DBGLottiIN.Columns("Articolo").Width = 270
        DBGLottiIN.Columns("Taglia").Width = 70
        DBGLottiIN.Columns("PaeseDiOrigine").Width = 80
        DBGLottiIN.Columns("ZonaFAO").Width = 280
        DBGLottiIN.Columns("Quantita").Width = 85
        DBGLottiIN.Columns("QuantitaResidua").Width = 85
        DBGLottiIN.Columns("Note").Width = 280

        ' Rows created by the new binding start with the default style, so colours reflect only
        ' the current data and a lot that rises above the threshold loses its colour on the next
        ' reload.
        segnalaRighePocoPesanti()

        DBGLottiIN.Refresh()

    End Sub

    ''' <summary>
    ''' Colours with My.Settings.ColoreAllarme each row whose remaining quantity, as a whole
    ''' percentage of Quantita, is at or below My.Settings.PercentualeAllarmeQuantitaResidua. For
    ''' example Quantita 50 and QuantitaResidua 4 give CInt(400 / 50) = 8, which is coloured with a
    ''' threshold of 10. This method never removes colours.
    ''' </summary>
    Private Sub segnalaRighePocoPesanti()

        Dim I As Long
        For I = 0 To (DBGLottiIN.RowCount - 1)

            ' AndAlso stops before the division when Quantita is 0, so such rows are never
            ' coloured and never divided by. A fully used lot with QuantitaResidua 0 gives 0
            ' percent and is coloured for any threshold of 0 or more.
            If (DBGLottiIN.Rows(I).Cells("Quantita").Value <> 0) AndAlso CInt((DBGLottiIN.Rows(I).Cells("QuantitaResidua").Value * 100) / DBGLottiIN.Rows(I).Cells("Quantita").Value) <= My.Settings.PercentualeAllarmeQuantitaResidua Then

                DBGLottiIN.Rows(I).DefaultCellStyle.BackColor = My.Settings.ColoreAllarme

            End If

        Next
    End Sub

    ''' <summary>
    ''' Activated fires whenever the form becomes active again, for example after a dialog closes.
    ''' Each time it maximizes the form and reloads the grid, which also reapplies the menu filters
    ''' and clears any search filter.
    ''' </summary>
    Private Sub frmLottiIN_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        Me.WindowState = FormWindowState.Maximized

        aggiornaDBG()

    End Sub


    Private Sub btnModifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica.Click


        BottoneModifica()

    End Sub

    ''' <summary>
    ''' Used by the Modifica button and by a double-click on the grid. It opens frmAddLottoIN on the
    ''' current lot's code, reloads, then offers to print the label. etichetta reads CurrentRow
    ''' again, which aggiornaDBG has set back to the same lot if it is still listed.
    ''' </summary>
    Private Sub BottoneModifica()

        Dim codice As String

        If DBGLottiIN.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Lotto!", MsgBoxStyle.Information)
            Exit Sub
        End If

        codice = DBGLottiIN.CurrentRow.Cells("CodiceLotto").Value

        frmAddLottoIN = Nothing
        frmAddLottoIN.avvia(codice, False, False, False, False, 0)
        aggiornaDBG()

        If MsgBox("Vuoi stampare l'etichetta ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            etichetta()
        End If

    End Sub

    ''' <summary>
    ''' Deletes the current lot only after checks in this order: possoModificareMovimento must allow
    ''' changes to its movements, cmdHaSottoLavorazioni_IN must count no sub-processing, the user
    ''' must confirm, and cmdTrovaAssociazioneLottoIN must count no associations.
    ''' </summary>
    Private Sub btnCancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancella.Click

        Dim codice As String
        Dim N As Object
        Dim NumeroAssociazioni As Long


        If DBGLottiIN.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Lotto!", MsgBoxStyle.Information)
            Exit Sub
        End If

        codice = DBGLottiIN.CurrentRow.Cells("CodiceLotto").Value

        ' Only the IN lot code is passed. A False result stops the deletion with the message that
        ' its movements are already exported.
        If possoModificareMovimento("", codice, "") = False Then
            MsgBox("Il lotto non può subire modifiche in quanto i suoi movimenti sono gia esportati!")
            Exit Sub
        End If

        Connessione.Cnn(0).Open()
        cmdHaSottoLavorazioni_IN.Parameters("@CodiceLottoIN").Value = codice
        N = cmdHaSottoLavorazioni_IN.ExecuteScalar()
        Connessione.Cnn(0).Close()
        ' Any positive count blocks the deletion before the user is asked to confirm.
        If N > 0 Then
            MsgBox("Il lotto presenta sottolavorazioni e non può essere cancellato!")
            Exit Sub
        End If

        If MsgBox("Vuoi davvero eliminare il Lotto?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            Connessione.Cnn(0).Open()
            cmdTrovaAssociazioneLottoIN.Parameters("@CodiceLottoIN").Value = codice
            NumeroAssociazioni = cmdTrovaAssociazioneLottoIN.ExecuteScalar()
            Connessione.Cnn(0).Close()

            ' A nonzero count means the lot is already used by a production, so the deletion is
            ' refused even after confirmation.
            If NumeroAssociazioni = 0 Then

                Try
                    Connessione.Cnn(0).Open()
                    ' The three deletes share one ReadCommitted transaction on Cnn(0). They all
                    ' take effect at Commit, or Rollback undoes the ones already run if any of
                    ' them throws.
                    TransactionReadCommitted = Connessione.Cnn(0).BeginTransaction(IsolationLevel.ReadCommitted)
                    cmdCancellaLottoIN.Transaction = TransactionReadCommitted
                    cmdCancellaLottoIN.Parameters("@CodiceLotto").Value = codice
                    cmdCancellaLottoIN.ExecuteNonQuery()
                    cmdCancellaMovimentoAssociazione.Transaction = TransactionReadCommitted
                    cmdCancellaMovimentoAssociazione.Parameters("@CodiceLottoIN").Value = codice
                    cmdCancellaMovimentoAssociazione.Parameters("@CodiceLottoOUT").Value = ""
                    cmdCancellaMovimentoAssociazione.ExecuteNonQuery()
                    cmdCancellaAssociazioniLottoIN.Transaction = TransactionReadCommitted
                    cmdCancellaAssociazioniLottoIN.Parameters("@CodiceLottoINAssociato").Value = codice
                    cmdCancellaAssociazioniLottoIN.ExecuteNonQuery()
                    TransactionReadCommitted.Commit()

                Catch exc_rb As Exception
                    MsgBox("Errore nella cancellazione del LottoIN : " & exc_rb.Message)
                    Try
                        ' Rollback errors are discarded so that Finally still closes the
                        ' connection; the user has already seen the first error.
                        TransactionReadCommitted.Rollback()
                    Catch exc2 As Exception

                    End Try
                Finally
                    Connessione.Cnn(0).Close()
                End Try
            Else

                MsgBox("Il lotto è già usato per una produzione: non si può cancellare!", MsgBoxStyle.Exclamation)

            End If

        End If
        ' Reached after a deletion, a failed deletion, a No answer or the association refusal. The
        ' earlier Exit Sub refusals skip the reload.
        aggiornaDBG()

    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Opens frmAddLottoIN from the current lot with the second and third flags set, where the
    ''' new-lot button sets only the second, then reloads.
    ''' </summary>
    Private Sub btnNuovoDa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovoDa.Click

        Dim codice As String

        If DBGLottiIN.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Lotto!", MsgBoxStyle.Information)
            Exit Sub
        End If

        codice = DBGLottiIN.CurrentRow.Cells("CodiceLotto").Value

        frmAddLottoIN = Nothing
        frmAddLottoIN.avvia(codice, True, True, False, False, 0)
        aggiornaDBG()

    End Sub

    Private Sub DBGLottiIN_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DBGLottiIN.DoubleClick

        BottoneModifica()

    End Sub

    ''' <summary>
    ''' Pressing Enter filters the current view to rows whose Articolo contains the typed text; the
    ''' * wildcards at both ends make it a substring match.
    ''' </summary>
    Private Sub TSDescrizioneArticolo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TSDescrizioneArticolo.KeyPress
        If e.KeyChar = vbCr Then
            ' The cast relies on aggiornaDBG binding a DataView. The filter lasts until the next
            ' reload replaces that view.
            Dim dv As DataView = DirectCast(DBGLottiIN.DataSource, DataView)
            dv.ApplyDefaultSort = False
            ' Doubling single quotes stops a typed apostrophe from ending the string literal in
            ' the filter expression, so a name like D'Oro is searched as typed.
            dv.RowFilter = "Articolo LIKE '*" + TSDescrizioneArticolo.Text.Replace("'", "''") + "*'"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEtichetta.Click

        etichetta()

    End Sub

    Private Sub etichettaCliente()

    End Sub

    ''' <summary>
    ''' Needs a current row. creaEtichetta does the work and stops if the package dialog returns 0.
    ''' </summary>
    Private Sub etichetta()

        Dim codiceLotto As String

        If DBGLottiIN.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Lotto!", MsgBoxStyle.Information)
            Exit Sub
        End If

        codiceLotto = DBGLottiIN.CurrentRow.Cells("CodiceLotto").Value


        creaEtichetta(codiceLotto)

    End Sub

    ''' <summary>
    ''' Builds and prints a label for one lot. It asks for the number of packages, reads the lot
    ''' through cmdLeggiLottoIN, and fills the $ placeholders in Etichetta_2.prn under
    ''' My.Settings.PathEtichetta. It then writes Etichetta_finale.prn as a copy of Etichetta_1.prn
    ''' followed by the filled template, and passes that file to stampaEtichetta.
    ''' </summary>
    Private Sub creaEtichetta(ByVal Codice As String)

        Dim nomeArticolo As String
        Dim DataProd As DateTime
        Dim DataCongel As DateTime
        Dim NomeProdLat As String
        Dim CodProd As String
        Dim dataScad As DateTime
        Dim errore As String
        Dim metodo As String
        Dim paeseOrigine As String
        Dim zonaFAO As String
        Dim numeroColli As Long
        Dim statoFisico As String
        Dim taglia As String
        Dim ScadenzaStr As String

        Dim etichetta1 As Object
        Dim etichetta2 As Object
        Dim etichetta2_tmp As Object
        Dim etichettaFinale As Object


        Dim datiEtichetta As String
        Dim drLett As SqlDataReader

        datiEtichetta = ""
        NomeProdLat = ""
        CodProd = ""
        errore = ""
        metodo = ""
        nomeArticolo = ""
        paeseOrigine = ""
        zonaFAO = ""

        ' These initial values remain if the reader returns no row, so a label is still produced
        ' with empty texts and the current time as arrival date.
        DataProd = Now()
        dataScad = Now()
        DataCongel = Now()
        ScadenzaStr = ""
        statoFisico = ""
        taglia = ""

        etichetta1 = "Etichetta_1.prn"
        etichetta2 = "Etichetta_2.prn"
        etichetta2_tmp = "Etichetta_2_tmp.prn"
        etichettaFinale = "Etichetta_finale.prn"

        frmQuantitaColli = Nothing
        numeroColli = frmQuantitaColli.avvia(Codice)
        ' A result of 0 from the package dialog ends the method before any database or file work.
        If numeroColli = 0 Then
            Exit Sub
        End If

        Connessione.Cnn(1).Open()
        Try
            cmdLeggiLottoIN.Parameters("@CodiceLotto").Value = Codice
            drLett = cmdLeggiLottoIN.ExecuteReader
            If drLett.Read() Then
                ' CLng needs Codice to be whole-number text; otherwise it throws here, and Finally
                ' still closes Cnn(1).
                CodProd = CLng(Codice).ToString
                ' These String fields must be non-null for the assignments to succeed; only
                ' DataCongelamento is tested for DBNull.
                nomeArticolo = drLett("Articolo")
                NomeProdLat = drLett("NomeLatino")
                metodo = drLett("MetodoCattura")
                paeseOrigine = drLett("PaeseDiOrigine")
                zonaFAO = drLett("ZonaFAO")
                DataProd = drLett("DataArrivo")
                ScadenzaStr = drLett("DataScadenza")
                If Not drLett("DataCongelamento") Is DBNull.Value Then
                    DataCongel = drLett("DataCongelamento")
                Else
                    ' New Date() equals Nothing for a Date, so the frozen-date test below treats a
                    ' missing DataCongelamento as no date.
                    DataCongel = New Date()
                End If
                statoFisico = drLett("StatoFisico")
                taglia = drLett("Taglia")

            End If
            drLett.Close()
        Finally
            Connessione.Cnn(1).Close()
        End Try

        ' Only an empty errore after reading the template counts as success. Any other
        ' value skips the label without a message.
        datiEtichetta = getFileContents(My.Settings.PathEtichetta & etichetta2, errore)
        If errore = "" Then

            nomeArticolo = nomeArticolo.ToUpper
            ' Upper-cased and cut to 27 characters, so a 30-character name loses its last 3.
            If nomeArticolo.Length > 27 Then
                nomeArticolo = nomeArticolo.Substring(0, 27)
            End If
            ' A freezing line is written only for a frozen lot that has a freezing date different
            ' from its arrival date. Every other case falls through to the blank replacement
            ' below, which removes the placeholder.
            If statoFisico = "Congelato" Then
                If DataCongel <> Nothing Then
                    If DataCongel.Date <> DataProd.Date Then
                        ' Replace on a Date first turns it into text in the current culture's
                        ' short date form, then swaps slashes for dashes.
                        datiEtichetta = datiEtichetta.Replace("$congelamento", "Congelato il : " & Replace(DataCongel.Date, "/", "-"))
                    End If
                End If
            End If
            ' Runs after the conditional replacement. It clears a placeholder that was left in
            ' place, and finds nothing if the freezing line was already written.
            datiEtichetta = datiEtichetta.Replace("$congelamento", "")
            datiEtichetta = datiEtichetta.Replace("$stato", statoFisico)
            datiEtichetta = datiEtichetta.Replace("$nomePesce", nomeArticolo)
            ' The parentheses are added even when the Latin name is empty, which gives ().
            datiEtichetta = datiEtichetta.Replace("$nomeLatino", "(" & NomeProdLat & ")")
            datiEtichetta = datiEtichetta.Replace("$paeseOrigine", paeseOrigine)
            datiEtichetta = datiEtichetta.Replace("$zonaFAO", zonaFAO)
            datiEtichetta = datiEtichetta.Replace("$metodo", metodo)
            datiEtichetta = datiEtichetta.Replace("$codiceLotto", Codice)
            datiEtichetta = datiEtichetta.Replace("$taglia", taglia)

            ' ScadenzaStr is treated as a day count; empty or 0 means no expiry line. Otherwise
            ' the days are added to the arrival date as in the grid query, so 5 gives the arrival
            ' date plus five days.
            If ScadenzaStr <> "" And ScadenzaStr <> "0" Then
                dataScad = DataProd.AddDays(CDbl(ScadenzaStr))
                datiEtichetta = datiEtichetta.Replace("$scadenza", "Scadenza : " & Replace(dataScad.Date, "/", "-"))
            Else
                datiEtichetta = datiEtichetta.Replace("$scadenza", "")
            End If

            ' These literal sequences are replaced wherever they occur in the template, so the
            ' template must not contain them anywhere else. With numeroColli 3, P88 becomes P3.
            datiEtichetta = datiEtichetta.Replace("1234567890", Codice)
            datiEtichetta = datiEtichetta.Replace("P88", "P" & numeroColli.ToString)

            ' Etichetta_2_tmp.prn is written only as a success check. The printed file is rebuilt
            ' from Etichetta_1.prn, which File.Copy overwrites each time, and the filled text is
            ' then appended.
            If saveTextToFile(datiEtichetta, My.Settings.PathEtichetta & etichetta2_tmp, errore) Then
                File.Copy(My.Settings.PathEtichetta & etichetta1, My.Settings.PathEtichetta & etichettaFinale, True)
                File.AppendAllText(My.Settings.PathEtichetta & etichettaFinale, datiEtichetta)
                ' stampaEtichetta receives only the file name, without My.Settings.PathEtichetta.
                stampaEtichetta(etichettaFinale)
            Else
                MsgBox("Errore nella scrittura del file!")
            End If
        End If

    End Sub

    'NUOVA LAVORAZIONE DI UN LOTTO SE GIA ' STATO VENDUTO 
    Private Sub btnNuovaLavorazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovaLavorazione.Click

        Dim Codice As String
        Dim Quantita As Decimal

        If DBGLottiIN.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Lotto!", MsgBoxStyle.Information)
            Exit Sub
        End If

        Codice = DBGLottiIN.CurrentRow.Cells("CodiceLotto").Value

        ' Asks how much of the lot to process again; 0 cancels. The quantity goes to frmAddLottoIN
        ' as the last argument along with the fourth flag, and the grid is reloaded afterwards.
        frmQuantita = Nothing
        Quantita = frmQuantita.avvia(Codice, "IN")
        If Quantita = 0 Then
            Exit Sub
        End If

        frmAddLottoIN = Nothing
        frmAddLottoIN.avvia(Codice, True, True, False, True, Quantita)
        aggiornaDBG()

    End Sub

    Private Sub btnStampaLottiIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampaLottiIN.Click
        ' DoEvents lets the wait cursor paint before the selection dialog opens.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Dim lottiScelti = frmScegliLottoINXStampa.avvia()
        Application.DoEvents()
        ' A Nothing result from frmScegliLottoINXStampa skips printing. Otherwise frmStampa
        ' receives the chosen lots with the arguments LSTIN and Default.
        If Not lottiScelti Is Nothing Then
            frmStampa.avvia(Nothing, "LSTIN", Nothing, Nothing, "Default", lottiScelti)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles Button1: sends the current lot code to CreaLottoInProduzioneMaiLavorato.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim Codice As String

        If DBGLottiIN.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Lotto!", MsgBoxStyle.Information)
            Exit Sub
        End If

        Codice = DBGLottiIN.CurrentRow.Cells("CodiceLotto").Value


        CreaLottoInProduzioneMaiLavorato(Codice)

    End Sub

    ''' <summary>
    ''' Looks the code up as an incoming lot through cmdLeggiLottoIN on Cnn(1) and as a produced lot
    ''' through cmdLeggiLottoOUT on Cnn(0). Neither, or OUT only, shows an error. Both found calls
    ''' caricaLottoNonLavorato. IN only asks for confirmation, then calls
    ''' caricaLottoNonLavoratoMaiVenduto. The four If blocks each cover one combination.
    ''' </summary>
    Private Sub CreaLottoInProduzioneMaiLavorato(ByVal Codice As String)

        Dim dr As SqlDataReader

        Dim trovatoIN As Boolean = False
        Dim trovatoOUT As Boolean = False

        Connessione.Cnn(1).Open()
        cmdLeggiLottoIN.Parameters("@CodiceLotto").Value = Codice
        dr = cmdLeggiLottoIN.ExecuteReader
        ' Only whether a row exists matters; no fields are read.
        If dr.Read() Then
            If Not dr Is Nothing Then
                trovatoIN = True
            End If
        End If
        dr.Close()
        Connessione.Cnn(1).Close()

        Connessione.Cnn(0).Open()
        cmdLeggiLottoOUT.Parameters("@CodiceLotto").Value = Codice
        dr = cmdLeggiLottoOUT.ExecuteReader
        If dr.Read() Then
            If Not dr Is Nothing Then
                trovatoOUT = True
            End If
        End If
        dr.Close()
        Connessione.Cnn(0).Close()

        If trovatoIN = False And trovatoOUT = False Then
            MsgBox("Codice inesistente!")
        End If

        If trovatoIN = False And trovatoOUT = True Then
            MsgBox("Errore: codice di lotto prodotto !!")
        End If

        If trovatoIN = True And trovatoOUT = True Then
            caricaLottoNonLavorato(Codice)
        End If

        If trovatoIN = True And trovatoOUT = False Then
            If MsgBox("Sei sicuro di passare parte della merce in produzione?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                caricaLottoNonLavoratoMaiVenduto(Codice)
            End If
        End If

    End Sub

    Private Sub caricaLottoNonLavoratoMaiVenduto(ByVal Codice As String)

        Dim idmovimento As Long
        Dim idmovimento2 As Long
        Dim prezzo As Decimal

        Dim result As Decimal

        Dim drLett As SqlDataReader

        frmQuantita = Nothing
        result = frmQuantita.avvia(Codice, "IN")
        If result = 0 Then
            Exit Sub
        End If

        ' Both movement codes are requested only after a nonzero quantity, so a cancelled quantity
        ' requests none.
        idmovimento = assegnaProgressivo("Movimento")
        idmovimento2 = assegnaProgressivo("Movimento")

        frmPrezzo = Nothing
        ' Unlike the quantity, the returned price is used as is, including 0.
        prezzo = frmPrezzo.avvia()

        Connessione.Cnn(1).Open()

        cmdLeggiLottoIN.Parameters("@CodiceLotto").Value = Codice

        ' The reader stays open on Cnn(1) while the inserts run on Cnn(0), because its fields feed
        ' the insert parameters and a second connection lets both be active at once.
        drLett = cmdLeggiLottoIN.ExecuteReader

        If drLett.Read() Then

            Try

                Connessione.Cnn(0).Open()
                TransactionReadCommitted = Connessione.Cnn(0).BeginTransaction(System.Data.IsolationLevel.ReadCommitted)

                cmdAggiungiLottoOUT.Transaction = TransactionReadCommitted
                cmdAggiungiLottoOUT.Parameters("@CodiceLotto").Value = Codice
                cmdAggiungiLottoOUT.Parameters("@CodiceArticolo").Value = drLett("CodiceArticolo")
                cmdAggiungiLottoOUT.Parameters("@Articolo").Value = drLett("Articolo")
                cmdAggiungiLottoOUT.Parameters("@NomeItaliano").Value = drLett("NomeItaliano")
                cmdAggiungiLottoOUT.Parameters("@NomeLatino").Value = drLett("NomeLatino")

                cmdAggiungiLottoOUT.Parameters("@DataScadenza").Value = drLett("DataScadenza")
                cmdAggiungiLottoOUT.Parameters("@DataProduzione").Value = Now().Date
                ' Quantita is the amount moved now, while QuantitaResidua starts from the incoming
                ' lot's whole Quantita; the residual recalculations run only after the commit.
                cmdAggiungiLottoOUT.Parameters("@Quantita").Value = formattaDecimal(result)
                cmdAggiungiLottoOUT.Parameters("@Prezzo").Value = prezzo
                cmdAggiungiLottoOUT.Parameters("@PrezzoEtichetta").Value = 0
                cmdAggiungiLottoOUT.Parameters("@Pezzi").Value = 0
                cmdAggiungiLottoOUT.Parameters("@Colli").Value = 0
                cmdAggiungiLottoOUT.Parameters("@Note").Value = drLett("Note")
                cmdAggiungiLottoOUT.Parameters("@QuantitaResidua").Value = formattaDecimal(drLett("Quantita"))
                cmdAggiungiLottoOUT.Parameters("@TipologiaProduzione").Value = 0
                cmdAggiungiLottoOUT.Parameters("@Glassatura").Value = ""
                cmdAggiungiLottoOUT.Parameters("@Temperatura").Value = ""
                cmdAggiungiLottoOUT.Parameters("@Additivi").Value = ""
                cmdAggiungiLottoOUT.Parameters("@Chiuso").Value = False
                cmdAggiungiLottoOUT.Parameters("@Stato").Value = ""
                cmdAggiungiLottoOUT.Parameters("@ScadenzaDecongelato").Value = ""
                cmdAggiungiLottoOUT.Parameters("@Taglia").Value = drLett("Taglia")
                cmdAggiungiLottoOUT.ExecuteNonQuery()

                cmdAggiungiAssociazione.Transaction = TransactionReadCommitted
                cmdAggiungiAssociazione.Parameters("@CodiceLottoIN").Value = Codice
                cmdAggiungiAssociazione.Parameters("@CodiceLottoOUT").Value = Codice
                cmdAggiungiAssociazione.Parameters("@Sequenza").Value = 0
                cmdAggiungiAssociazione.ExecuteNonQuery()

                cmdAggiungiMovimento.Transaction = TransactionReadCommitted
                cmdAggiungiMovimento.Parameters("@Codice").Value = idmovimento
                cmdAggiungiMovimento.Parameters("@CodiceLottoIN").Value = Codice
                cmdAggiungiMovimento.Parameters("@CodiceLottoOUT").Value = Codice
                cmdAggiungiMovimento.Parameters("@Quantita").Value = formattaDecimal(result * -1)
                cmdAggiungiMovimento.Parameters("@Data").Value = Now
                cmdAggiungiMovimento.Parameters("@Stato").Value = "I"
                cmdAggiungiMovimento.Parameters("@CodBolla").Value = Convert.DBNull
                cmdAggiungiMovimento.Parameters("@Reso").Value = 0
                cmdAggiungiMovimento.ExecuteNonQuery()

                ' The same command object is reused, so each parameter is set again for the second
                ' movement.
                cmdAggiungiMovimento.Transaction = TransactionReadCommitted
                cmdAggiungiMovimento.Parameters("@Codice").Value = idmovimento2
                cmdAggiungiMovimento.Parameters("@CodiceLottoIN").Value = ""
                cmdAggiungiMovimento.Parameters("@CodiceLottoOUT").Value = Codice
                cmdAggiungiMovimento.Parameters("@Quantita").Value = formattaDecimal(result)
                cmdAggiungiMovimento.Parameters("@Data").Value = Now
                cmdAggiungiMovimento.Parameters("@Stato").Value = "M"
                cmdAggiungiMovimento.Parameters("@CodBolla").Value = ("-1")
                cmdAggiungiMovimento.Parameters("@Reso").Value = 0
                cmdAggiungiMovimento.ExecuteNonQuery()

                TransactionReadCommitted.Commit()

            Catch exc As Exception

                ' After a failure the message is shown and the work rolled back, but execution
                ' still continues to ciSiamoIn and the recalculations.
                MsgBox(exc.Message())
                Try
                    TransactionReadCommitted.Rollback()
                Catch ex2 As Exception
                End Try

            Finally

                If Connessione.Cnn(0).State = ConnectionState.Open Then Connessione.Cnn(0).Close()
            End Try

            ' The GoTo skips the invalid-code message. Both paths meet at ciSiamoIn, which closes
            ' the reader and Cnn(1).
            GoTo ciSiamoIn  ' true-> codice presente nei lotti in

        End If


        MsgBox("Devi inserire un codice lotto valido!", MsgBoxStyle.Exclamation)

ciSiamoIn:

        drLett.Close()
        Connessione.Cnn(1).Close()

        ' The recalculations and reload run after every outcome that reaches this point, including
        ' a failed transaction or a lot not found.
        settaQuantitaResiduaLottoIN(Codice)

        aggiornaQuantitaLottoOUT(Codice)

        aggiornaIngredienti(Codice)

        aggiornaDBG()

    End Sub

    'Metodo per ricaricare parte di un lotto già calato in produzione: si deve duplicare lo stesso lotto nel lotto IN e quindi progredire
    'la sua lavorazione tirando lo stesso dal lotto IN : bisogna stare attenti quando si tira su dal lotto IN no produrre duplicati!
    Private Sub caricaLottoNonLavorato(ByVal Codice As String)

        ' Takes more of an incoming lot into a produced lot with the same code. The quantity must
        ' not exceed disponibilita, the IN residual from calcolaQuantitaResidua: with 20
        ' available, 25 is refused and 20 accepted.
        Dim result As Decimal
        Dim drLett As SqlDataReader
        Dim disponibilita As Decimal
        Dim giaLavorato As Decimal
        Dim idmovimento As Long
        Dim idmovimento2 As Long

        frmQuantita = Nothing
        result = frmQuantita.avvia(Codice, "IN")
        ' Both residuals are computed before the 0 check, so they are queried even when the user
        ' cancels.
        disponibilita = calcolaQuantitaResidua(Codice, "IN")
        giaLavorato = calcolaQuantitaResidua(Codice, "OUT")

        If result = 0 Then
            Exit Sub
        End If

        If result <= disponibilita Then

            idmovimento = assegnaProgressivo("Movimento")
            idmovimento2 = assegnaProgressivo("Movimento")

            Connessione.Cnn(1).Open()

            cmdLeggiLottoIN.Parameters("@CodiceLotto").Value = Codice
            drLett = cmdLeggiLottoIN.ExecuteReader

            If drLett.Read() Then

                Try
                    Connessione.Cnn(0).Open()
                    TransactionReadCommitted = Connessione.Cnn(0).BeginTransaction(System.Data.IsolationLevel.ReadCommitted)

                    cmdAggiornaMovimentoAssociazione.Transaction = TransactionReadCommitted
                    cmdAggiornaMovimentoAssociazione.Parameters("@Quantita").Value = formattaDecimal(result * -1)
                    cmdAggiornaMovimentoAssociazione.Parameters("@CodiceLottoIN").Value = Codice
                    cmdAggiornaMovimentoAssociazione.Parameters("@CodiceLottoOUT").Value = Codice
                    cmdAggiornaMovimentoAssociazione.ExecuteNonQuery()

                    cmdAggiungiMovimento.Transaction = TransactionReadCommitted
                    cmdAggiungiMovimento.Parameters("@Codice").Value = idmovimento2
                    cmdAggiungiMovimento.Parameters("@CodiceLottoIN").Value = ""
                    cmdAggiungiMovimento.Parameters("@CodiceLottoOUT").Value = Codice
                    cmdAggiungiMovimento.Parameters("@Quantita").Value = formattaDecimal(result)
                    cmdAggiungiMovimento.Parameters("@Data").Value = Now
                    cmdAggiungiMovimento.Parameters("@Stato").Value = "M"
                    cmdAggiungiMovimento.Parameters("@CodBolla").Value = Convert.DBNull
                    cmdAggiungiMovimento.Parameters("@Reso").Value = 0
                    cmdAggiungiMovimento.ExecuteNonQuery()

                    TransactionReadCommitted.Commit()

                Catch exc As Exception

                    MsgBox(exc.Message())
                    Try
                        TransactionReadCommitted.Rollback()
                    Catch ex2 As Exception
                    End Try

                Finally

                    If Connessione.Cnn(0).State = ConnectionState.Open Then Connessione.Cnn(0).Close()

                End Try

                ' As in caricaLottoNonLavoratoMaiVenduto, the GoTo jumps past the message to the
                ' cleanup; each method has its own ciSiamoIn label.
                GoTo ciSiamoIn  ' true-> codice presente nei lotti in
            End If

            MsgBox("Devi inserire un codice lotto valido!", MsgBoxStyle.Exclamation)

ciSiamoIn:

            drLett.Close()
            Connessione.Cnn(1).Close()

        Else
            ' A refused quantity opens no connection, yet the recalculations and reload below
            ' still run.
            MsgBox("Quantità non disponibile.")

        End If

        ' Runs for every path past the 0 check, refreshing residual quantities, ingredients and
        ' the grid.
        settaQuantitaResiduaLottoIN(Codice)

        aggiornaQuantitaLottoOUT(Codice)

        aggiornaIngredienti(Codice)

        aggiornaDBG()

    End Sub

End Class
