Imports PRIRIMEXLibrary.Connessione

''' <summary>
''' The designer attribute marks a class whose controls are built by designer code. The WithEvents
''' fields below let this class's Handles clauses bind to their events.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmMain

    Friend WithEvents MenuPrincipale As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsciToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StrumentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GestionaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AssociaNomiArticoliToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupBaseDatiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraduzioneTerminiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AggiornaDecrizioniArticoliToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RicalcolaIngredientiDeiLottiOUTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RicalcolaQuantitaLottiOUTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BilanciaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CaricaIDatiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsportaIDatiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SyncMagoXPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImpostazioniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditaCampi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDisabilitaControlloModifiche As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StampanteEtichetteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UfficioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MagazzinoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltraLottiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuantitaResidueNulleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatoChiusoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroBolleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnnoCorrenteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettaPercentualeAllarmeQuantitaResidueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StampaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GiacenzaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArticoliToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LottiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProduzioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResocontoTotaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DettaglioColliPezziToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovimentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerCodiceLottoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BollaVuotaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EtichettaClienteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EsciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Messaggio As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ProgBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both connections use the same saved connection string. They are created once here and
        ' opened and closed around each operation by the code that uses them.
        Cnn(0) = New SqlClient.SqlConnection(My.Settings.StringConnection)
        Cnn(1) = New SqlClient.SqlConnection(My.Settings.StringConnection)
        ' The shared commands are built only after both connections exist.
        Generale.creaCommand()
        mostraStampante()
        ' The tick mirrors the saved FiltroBolle value. AnnoCorrenteToolStripMenuItem_Click
        ' toggles and saves it.
        AnnoCorrenteToolStripMenuItem.Checked = My.Settings.FiltroBolle
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        'GESTIONE LOTTI (PRODUZIONE)
        If frmLottiOUT.MdiParent Is Nothing Then frmLottiOUT.MdiParent = Me
        ' The form's default instance is reused: MdiParent is set the first time, Show leaves an
        ' open form as it is, and Activate brings it to the front.
        frmLottiOUT.Show()
        frmLottiOUT.Activate()
    End Sub

    Private Sub EsciToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsciToolStripMenuItem1.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        If frmLottiIN.MdiParent Is Nothing Then frmLottiIN.MdiParent = Me
        ' The incoming-lot list follows the same pattern, so at most one instance is open.
        frmLottiIN.Show()
        frmLottiIN.Activate()
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        ' The movements form is rebuilt on each click and started with IN here and with OUT in the
        ' next handler.
        frmMovimenti = Nothing
        frmMovimenti.avvia("IN")
    End Sub

    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        frmMovimenti = Nothing
        frmMovimenti.avvia("OUT")
    End Sub

    '------------------------------- Strumenti -------------------------------

    Private Sub SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SToolStripMenuItem.Click
        ' Each local table is emptied just before its copy from the ERP view; the probe on
        ' Articoli_View runs before any of them.
        Dim comandi() As SqlClient.SqlCommand = {Generale.cmdCancellaTabArticoli, Generale.cmdAggiornaTabArticoli, Generale.cmdCancellaTabClienti, Generale.cmdAggiornaTabClienti, _
                                                  Generale.cmdCancellaTabFornitori, Generale.cmdAggiornaTabFornitori, Generale.cmdCancellaTabSediClienti, Generale.cmdAggiornaTabSediClienti, _
                                                  Generale.cmdCancellaTabArtCli, Generale.cmdAggiornaTabArtCli, Generale.cmdCancellaTabCausale, Generale.cmdAggiornaTabCausale}
        ' The status strip shows only while the load runs, and the bar takes one step for each of
        ' the twelve commands.
        StatusStrip1.Visible = True
        Messaggio.Text = "Carico i dati dal gestionale "
        ProgBar.Value = 0
        ProgBar.Maximum = comandi.Length
        Try
            Cnn(0).Open()
            ' If the check throws, control goes straight to the Catch with every local table as it
            ' was.
            Generale.cmdTestLinkServer.ExecuteNonQuery()
            ' The commands run in array order with no transaction, so each one that finishes stays
            ' done even if a later one fails.
            For Each comando As SqlClient.SqlCommand In comandi
                comando.ExecuteNonQuery()
                ProgBar.PerformStep()
            Next
            MsgBox("Operazione Completata !")
        Catch ex As Exception
            MsgBox("Errore nel caricamento dei dati: " & vbNewLine & ex.Message, MsgBoxStyle.Exclamation)
        Finally
            If Cnn(0).State = ConnectionState.Open Then Cnn(0).Close()
        End Try
        ' This line is reached after success or failure alike, since the Catch handles every
        ' exception.
        StatusStrip1.Visible = False
    End Sub

    Private Sub AssociaNomiArticoliToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssociaNomiArticoliToolStripMenuItem.Click
        frmAssociaArticoli_Nomi = Nothing
        frmAssociaArticoli_Nomi.ShowDialog()
    End Sub

    Private Sub BackupBaseDatiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupBaseDatiToolStripMenuItem.Click
        If FolderBrowserDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' BACKUP runs inside SQL Server, so the chosen folder is read as a path on the server's
        ' machine. The yyyyMMdd_HHmmss stamp gives each backup its own file name.
        Dim cmdBackup As New SqlClient.SqlCommand("BACKUP DATABASE " & Cnn(0).Database & " TO DISK = @File", Cnn(0))
        cmdBackup.Parameters.AddWithValue("@File", IO.Path.Combine(FolderBrowserDialog1.SelectedPath, Cnn(0).Database & "_" & Now.ToString("yyyyMMdd_HHmmss") & ".bak"))
        Try
            Cnn(0).Open()
            cmdBackup.ExecuteNonQuery()
            MsgBox("Copia di sicurezza eseguita in " & cmdBackup.Parameters("@File").Value)
        Catch ex As Exception
            MsgBox("Errore nella copia di sicurezza: " & ex.Message, MsgBoxStyle.Exclamation)
        Finally
            If Cnn(0).State = ConnectionState.Open Then Cnn(0).Close()
        End Try
    End Sub

    Private Sub TraduzioneTerminiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TraduzioneTerminiToolStripMenuItem.Click
        ' InputBox returns an empty string both on Cancel and on an empty entry, so either one
        ' ends the action here.
        Dim termine As String = InputBox("Termine da tradurre:", "Traduzione termini")
        If termine = "" Then Exit Sub
        ' A fresh translation form is built each time, and the typed term is passed to it.
        frmAddTraduzione = Nothing
        frmAddTraduzione.avvia(termine, True)
    End Sub

    Private Sub AggiornaDecrizioniArticoliToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiornaDecrizioniArticoliToolStripMenuItem.Click
        ' Each of these five update commands runs once for every article the reader returns.
        Dim comandi() As SqlClient.SqlCommand = {Generale.cmdAggiornaDescArtIngredienti, Generale.cmdAggiornaDescArtLotto, Generale.cmdAggiornaDescArtLottoIN, Generale.cmdAggiornaDescArtLottoOUT, Generale.cmdAggiornaDescArtTracciabilita}
        Dim rs As SqlClient.SqlDataReader
        Try
            ' Articles are read on Cnn(1) while the updates run on Cnn(0); each parameter takes the
            ' column of its own name, @CodiceArticolo the ID.
            Cnn(1).Open()
            Cnn(0).Open()
            rs = Generale.cmdLeggiDescArticoli.ExecuteReader
            Do While rs.Read
                For Each comando As SqlClient.SqlCommand In comandi
                    For Each parametro As SqlClient.SqlParameter In comando.Parameters
                        ' A parameter with no matching column makes rs.Item throw. That ends the
                        ' whole run in the Catch, and the articles already processed stay updated,
                        ' since no transaction is used.
                        parametro.Value = rs.Item(If(parametro.ParameterName = "@CodiceArticolo", "ID", parametro.ParameterName.Substring(1)))
                    Next
                    comando.ExecuteNonQuery()
                Next
            Loop
            rs.Close()
            MsgBox("Operazione Completata !")
        Catch ex As Exception
            MsgBox("Errore nell'aggiornamento delle descrizioni: " & ex.Message, MsgBoxStyle.Exclamation)
        Finally
            ' Closing Cnn(1) also ends a reader that an exception left open.
            If Cnn(1).State = ConnectionState.Open Then Cnn(1).Close()
            If Cnn(0).State = ConnectionState.Open Then Cnn(0).Close()
        End Try
    End Sub

    Private Sub RicalcolaIngredientiDeiLottiOUTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RicalcolaIngredientiDeiLottiOUTToolStripMenuItem.Click
        ' All the lots are read into memory first and then recalculated one at a time. Nothing
        ' catches an error here, so a failing lot stops the loop with the earlier lots already
        ' done.
        For Each riga As DataRow In lottiOUT().Rows
            Generale.aggiornaIngredienti(riga("CodiceLotto"))
        Next
        MsgBox("Operazione Completata !")
    End Sub

    Private Sub RicalcolaQuantitaLottiOUTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RicalcolaQuantitaLottiOUTToolStripMenuItem.Click
        For Each riga As DataRow In lottiOUT().Rows
            ' The same loop recalculates each lot's quantities instead of its ingredients.
            Generale.aggiornaQuantitaLottoOUT(riga("CodiceLotto"))
        Next
        MsgBox("Operazione Completata !")
    End Sub

    ''' <summary>
    ''' Every production lot, read before the procedures that open Cnn(0) and Cnn(1) themselves.
    ''' </summary>
    Private Function lottiOUT() As DataTable
        Dim tabella As New DataTable
        ' Fill opens the command's connection if it is closed and closes it again when done, so no
        ' connection is left open for the recalculations.
        Dim DBa As New SqlClient.SqlDataAdapter(Generale.cmdRptGiacenzaLottiOUT)
        DBa.Fill(tabella)
        Return tabella
    End Function

    Private Sub SyncMagoXPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyncMagoXPToolStripMenuItem.Click
        Generale.SyncMagoXP()
    End Sub

    '------------------------------- Impostazioni -------------------------------

    Private Sub mostraStampante()
        ' stampaEtichetta prints to the office device for any value other than LPTMagazzino.
        MagazzinoToolStripMenuItem.Checked = My.Settings.LPTCorrente = "LPTMagazzino"
        ' Ufficio is always the opposite of Magazzino, so exactly one of the two items is ticked.
        UfficioToolStripMenuItem.Checked = Not MagazzinoToolStripMenuItem.Checked
    End Sub

    Private Sub UfficioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UfficioToolStripMenuItem.Click, MagazzinoToolStripMenuItem.Click
        ' One handler serves both items, and any sender other than the Magazzino item picks
        ' LPTUfficio.
        My.Settings.LPTCorrente = If(sender Is MagazzinoToolStripMenuItem, "LPTMagazzino", "LPTUfficio")
        ' Mono's application base never raises Shutdown, so SaveMySettingsOnExit alone would keep
        ' nothing for the next start.
        My.Settings.Save()
        mostraStampante()
    End Sub

    Private Sub SettaPercentualeAllarmeQuantitaResidueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettaPercentualeAllarmeQuantitaResidueToolStripMenuItem.Click
        ' The current percentage is offered as the default answer, and an empty answer keeps it.
        Dim percentuale As String = InputBox("Percentuale allarme quantita residue:", "Impostazioni", My.Settings.PercentualeAllarmeQuantitaResidua)
        If percentuale = "" Then Exit Sub
        ' IsNumeric also accepts decimals, and CInt rounds them to even: 12.5 is stored as 12 and
        ' 13.5 as 14.
        If Not IsNumeric(percentuale) Then
            MsgBox("La percentuale deve essere un numero!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        My.Settings.PercentualeAllarmeQuantitaResidua = CInt(percentuale)
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Copies the weighings that the scale left in its traceability file into Tracciabilita, empties
    ''' the file, adds the new rows' pieces and packages to their lots and shows the new rows.
    ''' </summary>
    Private Sub CaricaIDatiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaricaIDatiToolStripMenuItem.Click
        Dim rs As OleDb.OleDbDataReader
        Dim dtr As SqlClient.SqlDataReader
        Dim ID As Long
        ' The highest ID already applied to the lots: only the rows after it are new.
        Dim UltimoID As Long
        Dim Righe As Long = 0

        Try
            ' The scale's file is read with OleDb through ConDBTracciabilita, while the copies go
            ' into SQL Server through Cnn(0).
            ConDBTracciabilita.Open()
            Cnn(0).Open()
            ' The copy and the lots' update share one transaction; the file is emptied after the
            ' commit, so a failure leaves its rows for the next load.
            TransactionReadCommitted = Cnn(0).BeginTransaction(IsolationLevel.ReadCommitted)
            cmdAggiungiTabella1.Transaction = TransactionReadCommitted
            rs = cmdASLeggiTabella1.ExecuteReader
            While rs.Read
                ' Each copied row takes its ID from the Tracciabilita counter. The first ID fixes
                ' UltimoID one below it, so a first ID of 101 gives UltimoID 100.
                ID = assegnaProgressivo("Tracciabilita")
                If Righe = 0 Then UltimoID = ID - 1
                Righe += 1
                cmdAggiungiTabella1.Parameters.Item("@ID").Value = ID
                cmdAggiungiTabella1.Parameters.Item("@CodiceLotto").Value = rs.Item("CodiceLotto")
                cmdAggiungiTabella1.Parameters.Item("@CodiceArticolo").Value = rs.Item("CodiceArticolo")
                cmdAggiungiTabella1.Parameters.Item("@DescArticolo").Value = rs.Item("DescArticolo")
                cmdAggiungiTabella1.Parameters.Item("@TotalePezzi").Value = rs.Item("TotalePezzi")
                cmdAggiungiTabella1.Parameters.Item("@TotalePeso").Value = rs.Item("TotalePeso")
                cmdAggiungiTabella1.Parameters.Item("@TotaleImporto").Value = rs.Item("TotaleImporto")
                ' The date and the time come as separate columns and are joined with a space into
                ' one value for @Data.
                cmdAggiungiTabella1.Parameters.Item("@Data").Value = rs.Item("Data") & " " & rs.Item("Ora")
                ' The scale writes one row for each package.
                cmdAggiungiTabella1.Parameters.Item("@TotaleColli").Value = "1"
                cmdAggiungiTabella1.Parameters.Item("@Carica").Value = True
                cmdAggiungiTabella1.ExecuteNonQuery()
            End While
            rs.Close()

            ' With no new rows nothing is summed, but the empty transaction is still committed and
            ' the file's delete still runs.
            If Righe > 0 Then
                cmdCalcola_Pezzi_Colli.Transaction = TransactionReadCommitted
                ' UltimoID is the bound for the sum. Each result row gives Pezzi and Colli for one
                ' CodiceLotto, which cmdModifica_Pezzi_Colli_LottoOUT then writes to that lot.
                cmdCalcola_Pezzi_Colli.Parameters.Item("@ID").Value = UltimoID
                cmdModifica_Pezzi_Colli_LottoOUT.Transaction = TransactionReadCommitted
                dtr = cmdCalcola_Pezzi_Colli.ExecuteReader
                While dtr.Read
                    cmdModifica_Pezzi_Colli_LottoOUT.Parameters.Item("@Pezzi").Value = dtr.Item("Pezzi")
                    cmdModifica_Pezzi_Colli_LottoOUT.Parameters.Item("@Colli").Value = dtr.Item("Colli")
                    cmdModifica_Pezzi_Colli_LottoOUT.Parameters.Item("@CodiceLotto").Value = dtr.Item("CodiceLotto")
                    cmdModifica_Pezzi_Colli_LottoOUT.ExecuteNonQuery()
                End While
                dtr.Close()
            Else
                MsgBox("Nessun dato da caricare!", MsgBoxStyle.Information)
            End If
            TransactionReadCommitted.Commit()
            cmdASCancellaTabella1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Errore nel caricamento dei dati della bilancia: " & ex.Message, MsgBoxStyle.Exclamation)
            Try
                TransactionReadCommitted.Rollback()
            Catch
            End Try
            ' Righe is reset so that the viewer does not open after a failure.
            Righe = 0
        Finally
            If Cnn(0).State = ConnectionState.Open Then Cnn(0).Close()
            ConDBTracciabilita.Close()
        End Try

        ' frmDatiBilancia receives UltimoID, the bound below this load's first ID.
        If Righe > 0 Then
            frmDatiBilancia = Nothing
            frmDatiBilancia.avvia(UltimoID)
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the label file the scales print from with the labels and first ingredients of the
    ''' production lots, puts the rows to produce into ProduzionePlanet and opens frmExpPlanet, which
    ''' edits and exports them. A lot whose article has order lines 'DA PRODURRE' gives one row for
    ''' each price band with the quantity ordered; any other lot gives one row with no quantity.
    ''' </summary>
    Private Sub EsportaIDatiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsportaIDatiToolStripMenuItem.Click
        Dim dta As New SqlClient.SqlDataAdapter(cmdLeggiLottiOUT)
        Dim Lotti As New DataTable
        Dim dtr As SqlClient.SqlDataReader
        Dim DaProdurre As Boolean

        Try
            Cnn(0).Open()
            ' Fill leaves the already open Cnn(0) open, and the whole list of lots is in memory
            ' before the label file is touched.
            dta.Fill(Lotti)
            ConDBEtichette.Open()
            ' The label file's lot and ingredient tables are emptied first, so after the rewrite
            ' they hold only the lots listed now.
            cmdASCancellaLotto.ExecuteNonQuery()
            cmdASCancellaIngredienti.ExecuteNonQuery()
            ' These values are the same for every export row, so they are set once before the
            ' loop.
            cmdNuovoProduzionePlanet.Parameters.Item("@Esportata").Value = "DA ESPORTARE"
            cmdNuovoProduzionePlanet.Parameters.Item("@LineaProduzione").Value = ""
            cmdNuovoProduzionePlanet.Parameters.Item("@Confezione").Value = ""
            cmdNuovoProduzionePlanet.Parameters.Item("@EtichettaCartone").Value = ""
            cmdNuovoProduzionePlanet.Parameters.Item("@Ordinamento").Value = ""

            For Each Lotto As DataRow In Lotti.Rows
                cmdLeggiEtichetta.Parameters.Item("@CodiceLotto").Value = Lotto.Item("CodiceLotto")
                dtr = cmdLeggiEtichetta.ExecuteReader
                If dtr.Read Then
                    ' Parameters are filled by position, so these indexes must follow the order in
                    ' which cmdASAggiungiRigaLotto declares them. The same holds for
                    ' cmdASAggiungiRigaIngredienti below.
                    cmdASAggiungiRigaLotto.Parameters(0).Value = dtr.Item("CodiceLotto")
                    cmdASAggiungiRigaLotto.Parameters(1).Value = dtr.Item("CodiceArticolo")
                    cmdASAggiungiRigaLotto.Parameters(2).Value = dtr.Item("Descrizione1")
                    cmdASAggiungiRigaLotto.Parameters(3).Value = dtr.Item("Descrizione2")
                    cmdASAggiungiRigaLotto.Parameters(4).Value = dtr.Item("Prezzo")
                    cmdASAggiungiRigaLotto.Parameters(5).Value = dtr.Item("DescTipologiaProduzione")
                    cmdASAggiungiRigaLotto.Parameters(6).Value = dtr.Item("DescTipologiaProduzione1")
                    cmdASAggiungiRigaLotto.Parameters(7).Value = dtr.Item("Etichetta")
                    cmdASAggiungiRigaLotto.Parameters(8).Value = dtr.Item("Temperatura")
                    cmdASAggiungiRigaLotto.Parameters(9).Value = dtr.Item("Additivi")
                    cmdASAggiungiRigaLotto.Parameters(10).Value = dtr.Item("Scadenza")
                    cmdASAggiungiRigaLotto.Parameters(11).Value = dtr.Item("Glassatura")
                    cmdASAggiungiRigaLotto.Parameters(12).Value = dtr.Item("ScadenzaDecongelato")
                    cmdASAggiungiRigaLotto.ExecuteNonQuery()
                End If
                dtr.Close()

                ' Only the first ingredient (Sequenza 0) goes to the scales, as in the INGR1 columns.
                cmdLeggiIngrediente.Parameters.Item("@CodiceLotto").Value = Lotto.Item("CodiceLotto")
                dtr = cmdLeggiIngrediente.ExecuteReader
                If dtr.Read Then
                    cmdASAggiungiRigaIngredienti.Parameters(0).Value = dtr.Item("CodiceLotto")
                    cmdASAggiungiRigaIngredienti.Parameters(1).Value = dtr.Item("Italiano")
                    cmdASAggiungiRigaIngredienti.Parameters(2).Value = dtr.Item("Latino")
                    cmdASAggiungiRigaIngredienti.Parameters(3).Value = dtr.Item("Paese")
                    cmdASAggiungiRigaIngredienti.Parameters(4).Value = dtr.Item("Zona")
                    cmdASAggiungiRigaIngredienti.Parameters(5).Value = dtr.Item("Metodo")
                    ' DataCongelamento goes as text, and ToString turns a DBNull into an empty
                    ' string.
                    cmdASAggiungiRigaIngredienti.Parameters(6).Value = dtr.Item("DataCongelamento").ToString
                    cmdASAggiungiRigaIngredienti.Parameters(7).Value = dtr.Item("Congelatore")
                    cmdASAggiungiRigaIngredienti.Parameters(8).Value = dtr.Item("Seq")
                    cmdASAggiungiRigaIngredienti.ExecuteNonQuery()
                End If
                ' The reader is still on the row read above, so these lines reuse it. A lot with
                ' no ingredient gets empty texts and Sequenza 0.
                cmdNuovoProduzionePlanet.Parameters.Item("@INGR1Italiano").Value = If(dtr.HasRows, dtr.Item("Italiano").ToString, "")
                cmdNuovoProduzionePlanet.Parameters.Item("@INGR1Latino").Value = If(dtr.HasRows, dtr.Item("Latino").ToString, "")
                cmdNuovoProduzionePlanet.Parameters.Item("@INGR1Paese").Value = If(dtr.HasRows, dtr.Item("Paese").ToString, "")
                cmdNuovoProduzionePlanet.Parameters.Item("@INGR1ZonaFAO").Value = If(dtr.HasRows, dtr.Item("Zona").ToString, "")
                cmdNuovoProduzionePlanet.Parameters.Item("@INGR1Metodo").Value = If(dtr.HasRows, dtr.Item("Metodo").ToString, "")
                cmdNuovoProduzionePlanet.Parameters.Item("@INGR1DataCongelamento").Value = If(dtr.HasRows, dtr.Item("DataCongelamento").ToString, "")
                cmdNuovoProduzionePlanet.Parameters.Item("@INGR1Congelatore").Value = If(dtr.HasRows, dtr.Item("Congelatore").ToString, "")
                cmdNuovoProduzionePlanet.Parameters.Item("@INGR1Sequenza").Value = If(dtr.HasRows, dtr.Item("Seq"), 0)
                dtr.Close()
                ' The size is a lot value, set once and shared by every export row this lot
                ' produces.
                cmdNuovoProduzionePlanet.Parameters.Item("@Taglia").Value = Lotto.Item("Taglia").ToString

                cmdRigheOrdineDaProdurre.Parameters.Item("@CodiceLotto").Value = Lotto.Item("CodiceLotto")
                dtr = cmdRigheOrdineDaProdurre.ExecuteReader
                ' HasRows is read before the loop. A lot with two price bands writes two rows
                ' here, and a lot with none falls through to the single row below.
                DaProdurre = dtr.HasRows
                While dtr.Read
                    aggiungiProduzionePlanet(dtr, dtr.Item("Prezzo"), dtr.Item("Qta"), dtr.Item("FasciaPrezzo"))
                End While
                dtr.Close()
                If Not DaProdurre Then
                    cmdRigalottoDaProdurre.Parameters.Item("@CodiceLotto").Value = Lotto.Item("CodiceLotto")
                    dtr = cmdRigalottoDaProdurre.ExecuteReader
                    ' This row takes PrezzoEtichetta as its price, with quantity 0 and price band
                    ' "0".
                    If dtr.Read Then aggiungiProduzionePlanet(dtr, dtr.Item("PrezzoEtichetta"), 0, "0")
                    dtr.Close()
                End If
            Next
        Catch ex As Exception
            MsgBox("Errore nell'esportazione dei dati della bilancia: " & ex.Message, MsgBoxStyle.Exclamation)
        Finally
            If Cnn(0).State = ConnectionState.Open Then Cnn(0).Close()
            ConDBEtichette.Close()
        End Try

        ' frmExpPlanet opens after the Finally, so it also opens after an error, showing whatever
        ' rows were written before it.
        frmExpPlanet = Nothing
        frmExpPlanet.ShowDialog()
    End Sub

    ''' <summary>
    ''' Adds one row to export from a label row of cmdRigheOrdineDaProdurre or cmdRigalottoDaProdurre;
    ''' the lot's own values (first ingredient, size) are already set on the command.
    ''' </summary>
    Private Sub aggiungiProduzionePlanet(ByVal dtr As SqlClient.SqlDataReader, ByVal Prezzo As Object, ByVal Quantita As Object, ByVal FasciaPrezzo As Object)
        ' Values come from the reader's current row. ToString turns DBNull into an empty string
        ' for each text field.
        cmdNuovoProduzionePlanet.Parameters.Item("@CodiceLotto").Value = dtr.Item("CodiceLotto")
        cmdNuovoProduzionePlanet.Parameters.Item("@CodiceArticolo").Value = dtr.Item("CodiceArticolo")
        cmdNuovoProduzionePlanet.Parameters.Item("@BarCode").Value = dtr.Item("SaleBarCode").ToString
        cmdNuovoProduzionePlanet.Parameters.Item("@Italiano").Value = dtr.Item("Descrizione1").ToString
        cmdNuovoProduzionePlanet.Parameters.Item("@Latino").Value = dtr.Item("Descrizione2").ToString
        ' The export computes with the price and the VAT, so a missing one is taken as 0.
        cmdNuovoProduzionePlanet.Parameters.Item("@Prezzo").Value = If(IsDBNull(Prezzo), 0, Prezzo)
        cmdNuovoProduzionePlanet.Parameters.Item("@Stato").Value = dtr.Item("DescTipologiaProduzione").ToString
        cmdNuovoProduzionePlanet.Parameters.Item("@Produzione").Value = dtr.Item("DescTipologiaProduzione1").ToString
        cmdNuovoProduzionePlanet.Parameters.Item("@Etichetta").Value = dtr.Item("Etichetta").ToString
        cmdNuovoProduzionePlanet.Parameters.Item("@Temperatura").Value = dtr.Item("Temperatura").ToString
        cmdNuovoProduzionePlanet.Parameters.Item("@Additivi").Value = dtr.Item("Additivi").ToString
        cmdNuovoProduzionePlanet.Parameters.Item("@Scadenza").Value = dtr.Item("Scadenza").ToString
        cmdNuovoProduzionePlanet.Parameters.Item("@Glassatura").Value = dtr.Item("Glassatura").ToString
        cmdNuovoProduzionePlanet.Parameters.Item("@ScadenzaDecongelato").Value = dtr.Item("ScadenzaDecongelato").ToString
        ' Quantita and FasciaPrezzo go as given: either the order quantity and band, or 0 and "0".
        cmdNuovoProduzionePlanet.Parameters.Item("@Quantita").Value = Quantita
        cmdNuovoProduzionePlanet.Parameters.Item("@FasciaPrezzo").Value = FasciaPrezzo
        cmdNuovoProduzionePlanet.Parameters.Item("@IVA").Value = If(IsDBNull(dtr.Item("CodIVA")), 0, dtr.Item("CodIVA"))
        cmdNuovoProduzionePlanet.ExecuteNonQuery()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        'GESTIONE ORDINI
        If frmOrdini.MdiParent Is Nothing Then frmOrdini.MdiParent = Me
        ' The orders form follows the same reuse pattern as the other MDI lists.
        frmOrdini.Show()
        frmOrdini.Activate()
    End Sub

    '------------------------------------ Stampa ------------------------------------

    Private Sub ArticoliToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArticoliToolStripMenuItem.Click
        frmOpzioniStampaGiacenze = Nothing
        ' Stock options start with IN from the Articoli item here and with OUT from the Lotti item
        ' below.
        frmOpzioniStampaGiacenze.avvia("IN")
    End Sub

    Private Sub LottiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LottiToolStripMenuItem.Click
        frmOpzioniStampaGiacenze = Nothing
        frmOpzioniStampaGiacenze.avvia("OUT")
    End Sub

    Private Sub ResocontoTotaleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResocontoTotaleToolStripMenuItem.Click
        ' Each report code is handed unchanged to stampaPeriodo, which passes it on to
        ' frmStampa.avvia.
        stampaPeriodo("PG")
    End Sub

    Private Sub DettaglioColliPezziToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DettaglioColliPezziToolStripMenuItem.Click
        stampaPeriodo("PC")
    End Sub

    Private Sub PerDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerDataToolStripMenuItem.Click
        stampaPeriodo("MD")
    End Sub

    Private Sub PerCodiceLottoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerCodiceLottoToolStripMenuItem.Click
        Dim Codice As String = InputBox("Codice lotto:", "Movimenti per codice lotto")
        If Codice = "" Then Exit Sub
        frmStampa = Nothing
        ' A per-lot report needs no period, so both dates go as Date.MinValue.
        frmStampa.avvia(Codice, "ML", Date.MinValue, Date.MinValue, "Default", Nothing)
    End Sub

    Private Sub BollaVuotaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BollaVuotaToolStripMenuItem.Click
        frmStampa = Nothing
        ' The empty delivery note report gets neither a lot code nor a period.
        frmStampa.avvia(Nothing, "BL", Date.MinValue, Date.MinValue, "Default", Nothing)
    End Sub

    ''' <summary>
    ''' Asks the first and the last day of the range; an empty or unreadable answer prints nothing.
    ''' </summary>
    Private Sub stampaPeriodo(ByVal Tipo As String)
        ' The defaults are the first day of the current month and today. They are written with
        ' ToShortDateString, so IsDate and CDate read them back in the same culture.
        Dim DataDa As String = InputBox("Dalla data:", "Stampa", DateSerial(Today.Year, Today.Month, 1).ToShortDateString)
        If Not IsDate(DataDa) Then Exit Sub
        Dim DataA As String = InputBox("Alla data:", "Stampa", Today.ToShortDateString)
        If Not IsDate(DataA) Then Exit Sub
        frmStampa = Nothing
        frmStampa.avvia(Nothing, Tipo, CDate(DataDa), CDate(DataA), "Default", Nothing)
    End Sub

    '------------------------------------ Bolle ------------------------------------

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If frmBolle.MdiParent Is Nothing Then frmBolle.MdiParent = Me
        frmBolle.Show()
        frmBolle.Activate()
    End Sub

    ''' <summary>
    ''' Shows only the notes of the current year, or all of them again; an open list follows.
    ''' </summary>
    Private Sub AnnoCorrenteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnoCorrenteToolStripMenuItem.Click
        ' The flag is toggled and saved at once, and the tick follows it.
        My.Settings.FiltroBolle = Not My.Settings.FiltroBolle
        My.Settings.Save()
        AnnoCorrenteToolStripMenuItem.Checked = My.Settings.FiltroBolle
        For Each figlia As Form In Me.MdiChildren
            ' Only forms in MdiChildren are reached. Each one reloads its list and then the
            ' movements of its current note.
            If TypeOf figlia Is frmBolle Then
                CType(figlia, frmBolle).aggiornaDBG()
                CType(figlia, frmBolle).caricaMovimentiBolla()
            End If
        Next
    End Sub

    Private Function leggiPerConferma(ByVal cmd As SqlClient.SqlCommand) As DataTable
        Dim dt As New DataTable
        Dim dta As New SqlClient.SqlDataAdapter(cmd)
        ' Fill runs the command on whatever transaction is already assigned to it, so inside
        ' GeneraConferma these reads see what the same transaction wrote for earlier notes.
        dta.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Writes the carrier's confirmation of each chosen note that has lines: a PrenConfT row for the
    ''' note and its destination, a PrenConfD row for each article, tied to the order in production
    ''' shipped today for that site and article; then those order lines take the packages shipped
    ''' and become 'PRODOTTO'. All in one transaction.
    ''' </summary>
    Public Sub GeneraConferma(ByVal ListaBolle As List(Of Integer))
        ' Comandi lists the commands that take @CodiceBolla. Testi keeps their texts in the same
        ' order for the restore in the Finally.
        Dim Comandi() As SqlClient.SqlCommand = {cmdConferme, cmdConfermeRighe, cmdConfermeTotali, cmdModificaQtaConfRigheOrdine, settaSpedizioneBolle}
        Dim Testi As New List(Of String)
        Dim Conferme As DataTable
        Dim Conferma As DataRow
        Dim Testata As DataTable
        Dim Sede As DataTable
        Dim Totali As DataTable
        Dim IDPrenConfT As Long
        Dim Generate As Integer = 0

        ' The tokens of the shared commands become the filter on one note, @CodiceBolla; their
        ' original text is put back at the end.
        For Each cmd As SqlClient.SqlCommand In Comandi
            Testi.Add(cmd.CommandText)
            cmd.CommandText = cmd.CommandText.Replace("%WHERE%", "WHERE ( TestataBolla.Codice = @CodiceBolla )").Replace("%Codice%", "HAVING ( TestataBolla.Codice = @CodiceBolla )")
            cmd.Parameters.Add(New SqlClient.SqlParameter("@CodiceBolla", SqlDbType.Int))
            ' Every command except settaSpedizioneBolle gets today's date as @Data.
            If cmd IsNot settaSpedizioneBolle Then cmd.Parameters.Item("@Data").Value = Today
        Next
        ' A confirmed note gets Spedizione, the confirmation date, so it is not offered again.
        settaSpedizioneBolle.CommandText &= "WHERE ( TestataBolla.Codice = @CodiceBolla )"
        ' Spedizione is stored as text in yyyyMMdd form.
        settaSpedizioneBolle.Parameters.Item("@Spedizione").Value = Format(Today, "yyyyMMdd")

        Try
            Cnn(0).Open()
            TransactionReadCommitted_1 = Cnn(0).BeginTransaction(IsolationLevel.ReadCommitted)
            ' The reads are enlisted along with the writes, since SqlClient requires every command
            ' on Cnn(0) to carry the open transaction.
            For Each cmd As SqlClient.SqlCommand In {cmdConferme, cmdConfermeRighe, cmdConfermeTotali, cmdModificaQtaConfRigheOrdine, settaSpedizioneBolle, cmdLeggiTestataBollaCliFor, cmdLeggiSedeCliente, cmdNuovoPrenConfT, cmdNuovoPrenConfD}
                cmd.Transaction = TransactionReadCommitted_1
            Next

            ' Notes are handled one at a time inside the single transaction. Each note's code is
            ' set on every command in Comandi before any of them runs.
            For Each CodiceBolla As Integer In ListaBolle
                For Each cmd As SqlClient.SqlCommand In Comandi
                    cmd.Parameters.Item("@CodiceBolla").Value = CodiceBolla
                Next
                ' A site with two orders in production gives a row for each: the first is taken.
                Conferme = leggiPerConferma(cmdConferme)
                ' A note with no row here has nothing to confirm, so it is skipped and not
                ' counted.
                If Conferme.Rows.Count = 0 Then Continue For
                Conferma = Conferme.Rows(0)

                cmdLeggiTestataBollaCliFor.Parameters.Item("@Codice").Value = CodiceBolla
                Testata = leggiPerConferma(cmdLeggiTestataBollaCliFor)
                ' The client and site taken from the first row also filter the article lines and
                ' the totals.
                cmdLeggiSedeCliente.Parameters.Item("@Codice").Value = Conferma("Cliente")
                cmdLeggiSedeCliente.Parameters.Item("@Sede").Value = Conferma("Sede")
                Sede = leggiPerConferma(cmdLeggiSedeCliente)
                For Each cmd As SqlClient.SqlCommand In {cmdConfermeRighe, cmdConfermeTotali}
                    cmd.Parameters.Item("@TipoUtente").Value = Conferma("TipoUtente")
                    cmd.Parameters.Item("@Cliente").Value = Conferma("Cliente")
                    cmd.Parameters.Item("@Sede").Value = Conferma("Sede")
                Next
                Totali = leggiPerConferma(cmdConfermeTotali)

                ' One PrenConfT ID is drawn per note. A value of 0 is treated as a failure and
                ' rolls back every note of the call.
                IDPrenConfT = assegnaProgressivo("PrenConfT")
                If IDPrenConfT = 0 Then Throw New Exception("Codice della conferma non assegnato!")
                ' What the notes do not hold stays empty.
                For Each p As SqlClient.SqlParameter In cmdNuovoPrenConfT.Parameters
                    p.Value = ""
                Next
                With cmdNuovoPrenConfT.Parameters
                    .Item("@ID").Value = IDPrenConfT
                    .Item("@TipoRecord").Value = "T"
                    .Item("@TipoDocumento").Value = "C"
                    .Item("@NumeroBolla").Value = Conferma("NumeroBolla").ToString
                    .Item("@CodiceDestinatario").Value = Conferma("Cliente")
                    .Item("@RiferimentoOrdineCommittente").Value = Conferma("RifOrd").ToString
                    ' Without DataPrev, the requested delivery date keeps the empty value set by
                    ' the blanking loop.
                    If Not IsDBNull(Conferma("DataPrev")) Then .Item("@DataConsegnaRichiesta").Value = Format(Conferma("DataPrev"), "yyyyMMdd")
                    ' Dates go out as yyyyMMdd text. A missing header or site row leaves its
                    ' fields empty.
                    If Testata.Rows.Count > 0 Then
                        .Item("@DataBolla").Value = Format(Testata.Rows(0)("Data"), "yyyyMMdd")
                        .Item("@RagioneSociale").Value = Testata.Rows(0)("Descrizione").ToString
                        .Item("@NoteTransito").Value = Testata.Rows(0)("Note").ToString
                    End If
                    If Sede.Rows.Count > 0 Then
                        .Item("@Localita").Value = Sede.Rows(0)("Citta").ToString
                        .Item("@Indirizzo").Value = Sede.Rows(0)("Indirizzo").ToString
                        .Item("@Provincia").Value = Sede.Rows(0)("Provincia").ToString
                        .Item("@Cap").Value = Sede.Rows(0)("Cap").ToString
                        .Item("@Telefono").Value = Sede.Rows(0)("Telefono1").ToString
                    End If
                    If Totali.Rows.Count > 0 Then
                        ' Colli and Qta from the totals become the header's package count and net
                        ' weight.
                        .Item("@NumeroColli").Value = Totali.Rows(0)("Colli").ToString
                        .Item("@PesoNettoTotale").Value = Totali.Rows(0)("Qta").ToString
                    End If
                End With
                cmdNuovoPrenConfT.ExecuteNonQuery()

                For Each Riga As DataRow In leggiPerConferma(cmdConfermeRighe).Rows
                    With cmdNuovoPrenConfD.Parameters
                        ' Each line takes its own ID from the PrenConfD counter and points to its
                        ' header through IDPrenConfT. Weight and status stay empty.
                        .Item("@ID").Value = assegnaProgressivo("PrenConfD")
                        If .Item("@ID").Value = 0 Then Throw New Exception("Codice della riga di conferma non assegnato!")
                        .Item("@IDPrenConfT").Value = IDPrenConfT
                        .Item("@TipoRecord").Value = "D"
                        .Item("@SocietaCommittente").Value = ""
                        .Item("@RiferimentoOrdineCommittente").Value = Riga("RifOrd").ToString
                        .Item("@CodiceProdottoCommittente").Value = Riga("CodiceArticolo").ToString
                        .Item("@DescrizioneProdottoCommittente").Value = Riga("Articolo").ToString
                        .Item("@NColli").Value = Riga("Colli").ToString
                        .Item("@PesoNettoInKG").Value = ""
                        .Item("@Stato").Value = ""
                    End With
                    cmdNuovoPrenConfD.ExecuteNonQuery()
                Next

                ' Order lines and Spedizione change only after the header and its lines are
                ' written, still inside the transaction.
                cmdModificaQtaConfRigheOrdine.ExecuteNonQuery()
                settaSpedizioneBolle.ExecuteNonQuery()
                ' Generate counts only the notes that produced a confirmation, and the message
                ' shows the count only after the commit.
                Generate += 1
            Next

            TransactionReadCommitted_1.Commit()
            MsgBox("Conferme generate: " & Generate, MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Errore: " & ex.Message)
            Try
                ' A rollback undoes every note of this call, not just the one that failed.
                TransactionReadCommitted_1.Rollback()
            Catch
            End Try
        Finally
            ' Close on an already closed connection does nothing, so it is called without checking
            ' the state.
            Cnn(0).Close()
            For i As Integer = 0 To Comandi.Length - 1
                ' Restoring the text also drops the WHERE appended to settaSpedizioneBolle,
                ' because Testi was filled before that append. Removing @CodiceBolla lets the next
                ' call add it again.
                Comandi(i).CommandText = Testi(i)
                Comandi(i).Parameters.RemoveAt("@CodiceBolla")
            Next
        End Try
    End Sub

End Class
