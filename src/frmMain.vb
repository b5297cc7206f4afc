Imports PRIRIMEXLibrary.Connessione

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
        Cnn(0) = New SqlClient.SqlConnection(My.Settings.StringConnection)
        Cnn(1) = New SqlClient.SqlConnection(My.Settings.StringConnection)
        Generale.creaCommand()
    End Sub

    Private Sub EsciToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsciToolStripMenuItem1.Click
        Me.Close()
    End Sub

    '------------------------------- Strumenti -------------------------------

    Private Sub SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SToolStripMenuItem.Click
        ' Each local table is emptied just before its copy from the ERP view; the probe on
        ' Articoli_View runs before any of them.
        Dim comandi() As SqlClient.SqlCommand = {Generale.cmdCancellaTabArticoli, Generale.cmdAggiornaTabArticoli, Generale.cmdCancellaTabClienti, Generale.cmdAggiornaTabClienti, _
                                                  Generale.cmdCancellaTabFornitori, Generale.cmdAggiornaTabFornitori, Generale.cmdCancellaTabSediClienti, Generale.cmdAggiornaTabSediClienti, _
                                                  Generale.cmdCancellaTabArtCli, Generale.cmdAggiornaTabArtCli, Generale.cmdCancellaTabCausale, Generale.cmdAggiornaTabCausale}
        StatusStrip1.Visible = True
        Messaggio.Text = "Carico i dati dal gestionale "
        ProgBar.Value = 0
        ProgBar.Maximum = comandi.Length
        Try
            Cnn(0).Open()
            Generale.cmdTestLinkServer.ExecuteNonQuery()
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
        StatusStrip1.Visible = False
    End Sub

    Private Sub AssociaNomiArticoliToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssociaNomiArticoliToolStripMenuItem.Click
        frmAssociaArticoli_Nomi = Nothing
        frmAssociaArticoli_Nomi.ShowDialog()
    End Sub

    Private Sub BackupBaseDatiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupBaseDatiToolStripMenuItem.Click
        If FolderBrowserDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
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
        Dim termine As String = InputBox("Termine da tradurre:", "Traduzione termini")
        If termine = "" Then Exit Sub
        frmAddTraduzione = Nothing
        frmAddTraduzione.avvia(termine, True)
    End Sub

    Private Sub AggiornaDecrizioniArticoliToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiornaDecrizioniArticoliToolStripMenuItem.Click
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
            If Cnn(1).State = ConnectionState.Open Then Cnn(1).Close()
            If Cnn(0).State = ConnectionState.Open Then Cnn(0).Close()
        End Try
    End Sub

    Private Sub RicalcolaIngredientiDeiLottiOUTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RicalcolaIngredientiDeiLottiOUTToolStripMenuItem.Click
        For Each riga As DataRow In lottiOUT().Rows
            Generale.aggiornaIngredienti(riga("CodiceLotto"))
        Next
        MsgBox("Operazione Completata !")
    End Sub

    Private Sub RicalcolaQuantitaLottiOUTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RicalcolaQuantitaLottiOUTToolStripMenuItem.Click
        For Each riga As DataRow In lottiOUT().Rows
            Generale.aggiornaQuantitaLottoOUT(riga("CodiceLotto"))
        Next
        MsgBox("Operazione Completata !")
    End Sub

    ''' <summary>
    ''' Every production lot, read before the procedures that open Cnn(0) and Cnn(1) themselves.
    ''' </summary>
    Private Function lottiOUT() As DataTable
        Dim tabella As New DataTable
        Dim DBa As New SqlClient.SqlDataAdapter(Generale.cmdRptGiacenzaLottiOUT)
        DBa.Fill(tabella)
        Return tabella
    End Function

    Private Sub SyncMagoXPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyncMagoXPToolStripMenuItem.Click
        Generale.SyncMagoXP()
    End Sub

    '------------------------------- Impostazioni -------------------------------

    Private Sub mostraStampante(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' stampaEtichetta prints to the office device for any value other than LPTMagazzino.
        MagazzinoToolStripMenuItem.Checked = My.Settings.LPTCorrente = "LPTMagazzino"
        UfficioToolStripMenuItem.Checked = Not MagazzinoToolStripMenuItem.Checked
    End Sub

    Private Sub UfficioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UfficioToolStripMenuItem.Click, MagazzinoToolStripMenuItem.Click
        My.Settings.LPTCorrente = If(sender Is MagazzinoToolStripMenuItem, "LPTMagazzino", "LPTUfficio")
        ' Mono's application base never raises Shutdown, so SaveMySettingsOnExit alone would keep
        ' nothing for the next start.
        My.Settings.Save()
        mostraStampante(sender, e)
    End Sub

    Private Sub SettaPercentualeAllarmeQuantitaResidueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettaPercentualeAllarmeQuantitaResidueToolStripMenuItem.Click
        Dim percentuale As String = InputBox("Percentuale allarme quantita residue:", "Impostazioni", My.Settings.PercentualeAllarmeQuantitaResidua)
        If percentuale = "" Then Exit Sub
        If Not IsNumeric(percentuale) Then
            MsgBox("La percentuale deve essere un numero!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        My.Settings.PercentualeAllarmeQuantitaResidua = CInt(percentuale)
        My.Settings.Save()
    End Sub

End Class
