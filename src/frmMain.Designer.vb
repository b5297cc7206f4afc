Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuPrincipale = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EsciToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StrumentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestionaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AssociaNomiArticoliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackupBaseDatiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TraduzioneTerminiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiornaDecrizioniArticoliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RicalcolaIngredientiDeiLottiOUTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RicalcolaQuantitaLottiOUTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BilanciaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CaricaIDatiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EsportaIDatiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SyncMagoXPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpostazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditaCampi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDisabilitaControlloModifiche = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampanteEtichetteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UfficioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MagazzinoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltraLottiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuantitaResidueNulleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatoChiusoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroBolleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnnoCorrenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettaPercentualeAllarmeQuantitaResidueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GiacenzaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArticoliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LottiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProduzioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResocontoTotaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DettaglioColliPezziToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerCodiceLottoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BollaVuotaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EtichettaClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.EsciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.Messaggio = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProgBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.MenuPrincipale.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuPrincipale
        '
        Me.MenuPrincipale.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuPrincipale.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.StrumentiToolStripMenuItem, Me.ImpostazioniToolStripMenuItem, Me.StampaToolStripMenuItem, Me.ToolStripMenuItem2})
        Me.MenuPrincipale.Location = New System.Drawing.Point(0, 0)
        Me.MenuPrincipale.Name = "MenuPrincipale"
        Me.MenuPrincipale.Size = New System.Drawing.Size(1048, 27)
        Me.MenuPrincipale.TabIndex = 2
        Me.MenuPrincipale.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EsciToolStripMenuItem1})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(45, 23)
        Me.ToolStripMenuItem1.Text = "File"
        '
        'EsciToolStripMenuItem1
        '
        Me.EsciToolStripMenuItem1.Name = "EsciToolStripMenuItem1"
        Me.EsciToolStripMenuItem1.Size = New System.Drawing.Size(105, 24)
        Me.EsciToolStripMenuItem1.Text = "Esci"
        '
        'StrumentiToolStripMenuItem
        '
        Me.StrumentiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GestionaleToolStripMenuItem, Me.BilanciaToolStripMenuItem, Me.SyncMagoXPToolStripMenuItem})
        Me.StrumentiToolStripMenuItem.Name = "StrumentiToolStripMenuItem"
        Me.StrumentiToolStripMenuItem.Size = New System.Drawing.Size(90, 23)
        Me.StrumentiToolStripMenuItem.Text = "Strumenti"
        '
        'GestionaleToolStripMenuItem
        '
        Me.GestionaleToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SToolStripMenuItem, Me.AssociaNomiArticoliToolStripMenuItem, Me.BackupBaseDatiToolStripMenuItem, Me.TraduzioneTerminiToolStripMenuItem, Me.AggiornaDecrizioniArticoliToolStripMenuItem, Me.RicalcolaIngredientiDeiLottiOUTToolStripMenuItem, Me.RicalcolaQuantitaLottiOUTToolStripMenuItem})
        Me.GestionaleToolStripMenuItem.Name = "GestionaleToolStripMenuItem"
        Me.GestionaleToolStripMenuItem.Size = New System.Drawing.Size(177, 24)
        Me.GestionaleToolStripMenuItem.Text = "Gestionale"
        '
        'SToolStripMenuItem
        '
        Me.SToolStripMenuItem.Name = "SToolStripMenuItem"
        Me.SToolStripMenuItem.Size = New System.Drawing.Size(447, 24)
        Me.SToolStripMenuItem.Text = "Carica dati"
        '
        'AssociaNomiArticoliToolStripMenuItem
        '
        Me.AssociaNomiArticoliToolStripMenuItem.Name = "AssociaNomiArticoliToolStripMenuItem"
        Me.AssociaNomiArticoliToolStripMenuItem.Size = New System.Drawing.Size(447, 24)
        Me.AssociaNomiArticoliToolStripMenuItem.Text = "Associa Nomi - Articoli"
        '
        'BackupBaseDatiToolStripMenuItem
        '
        Me.BackupBaseDatiToolStripMenuItem.Name = "BackupBaseDatiToolStripMenuItem"
        Me.BackupBaseDatiToolStripMenuItem.Size = New System.Drawing.Size(447, 24)
        Me.BackupBaseDatiToolStripMenuItem.Text = "Copia di sicurezza dei dati"
        '
        'TraduzioneTerminiToolStripMenuItem
        '
        Me.TraduzioneTerminiToolStripMenuItem.Name = "TraduzioneTerminiToolStripMenuItem"
        Me.TraduzioneTerminiToolStripMenuItem.Size = New System.Drawing.Size(447, 24)
        Me.TraduzioneTerminiToolStripMenuItem.Text = "Traduzione termini"
        '
        'AggiornaDecrizioniArticoliToolStripMenuItem
        '
        Me.AggiornaDecrizioniArticoliToolStripMenuItem.Name = "AggiornaDecrizioniArticoliToolStripMenuItem"
        Me.AggiornaDecrizioniArticoliToolStripMenuItem.Size = New System.Drawing.Size(447, 24)
        Me.AggiornaDecrizioniArticoliToolStripMenuItem.Text = "Aggiorna Decrizione Articoli"
        '
        'RicalcolaIngredientiDeiLottiOUTToolStripMenuItem
        '
        Me.RicalcolaIngredientiDeiLottiOUTToolStripMenuItem.Name = "RicalcolaIngredientiDeiLottiOUTToolStripMenuItem"
        Me.RicalcolaIngredientiDeiLottiOUTToolStripMenuItem.Size = New System.Drawing.Size(447, 24)
        Me.RicalcolaIngredientiDeiLottiOUTToolStripMenuItem.Text = "Ricalcola la tabella ingredienti dei lotti in produzione"
        '
        'RicalcolaQuantitaLottiOUTToolStripMenuItem
        '
        Me.RicalcolaQuantitaLottiOUTToolStripMenuItem.Name = "RicalcolaQuantitaLottiOUTToolStripMenuItem"
        Me.RicalcolaQuantitaLottiOUTToolStripMenuItem.Size = New System.Drawing.Size(447, 24)
        Me.RicalcolaQuantitaLottiOUTToolStripMenuItem.Text = "Ricalcola quantita LottiOUT"
        '
        'BilanciaToolStripMenuItem
        '
        Me.BilanciaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CaricaIDatiToolStripMenuItem, Me.EsportaIDatiToolStripMenuItem})
        Me.BilanciaToolStripMenuItem.Name = "BilanciaToolStripMenuItem"
        Me.BilanciaToolStripMenuItem.Size = New System.Drawing.Size(177, 24)
        Me.BilanciaToolStripMenuItem.Text = "Bilancia"
        '
        'CaricaIDatiToolStripMenuItem
        '
        Me.CaricaIDatiToolStripMenuItem.Name = "CaricaIDatiToolStripMenuItem"
        Me.CaricaIDatiToolStripMenuItem.Size = New System.Drawing.Size(171, 24)
        Me.CaricaIDatiToolStripMenuItem.Text = "Carica i dati"
        '
        'EsportaIDatiToolStripMenuItem
        '
        Me.EsportaIDatiToolStripMenuItem.Name = "EsportaIDatiToolStripMenuItem"
        Me.EsportaIDatiToolStripMenuItem.Size = New System.Drawing.Size(171, 24)
        Me.EsportaIDatiToolStripMenuItem.Text = "Esporta i dati"
        '
        'SyncMagoXPToolStripMenuItem
        '
        Me.SyncMagoXPToolStripMenuItem.Name = "SyncMagoXPToolStripMenuItem"
        Me.SyncMagoXPToolStripMenuItem.Size = New System.Drawing.Size(177, 24)
        Me.SyncMagoXPToolStripMenuItem.Text = "Sync Mago XP"
        '
        'ImpostazioniToolStripMenuItem
        '
        Me.ImpostazioniToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditaCampi, Me.mnuDisabilitaControlloModifiche, Me.StampanteEtichetteToolStripMenuItem, Me.FiltraLottiToolStripMenuItem, Me.FiltroBolleToolStripMenuItem, Me.SettaPercentualeAllarmeQuantitaResidueToolStripMenuItem})
        Me.ImpostazioniToolStripMenuItem.Name = "ImpostazioniToolStripMenuItem"
        Me.ImpostazioniToolStripMenuItem.Size = New System.Drawing.Size(112, 23)
        Me.ImpostazioniToolStripMenuItem.Text = "Impostazioni"
        '
        'mnuEditaCampi
        '
        Me.mnuEditaCampi.CheckOnClick = True
        Me.mnuEditaCampi.Name = "mnuEditaCampi"
        Me.mnuEditaCampi.Size = New System.Drawing.Size(334, 24)
        Me.mnuEditaCampi.Text = "Abilita modifica valori combi"
        '
        'mnuDisabilitaControlloModifiche
        '
        Me.mnuDisabilitaControlloModifiche.CheckOnClick = True
        Me.mnuDisabilitaControlloModifiche.Name = "mnuDisabilitaControlloModifiche"
        Me.mnuDisabilitaControlloModifiche.Size = New System.Drawing.Size(334, 24)
        Me.mnuDisabilitaControlloModifiche.Text = "Disabilita controllo modifiche lotti"
        '
        'StampanteEtichetteToolStripMenuItem
        '
        Me.StampanteEtichetteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UfficioToolStripMenuItem, Me.MagazzinoToolStripMenuItem})
        Me.StampanteEtichetteToolStripMenuItem.Name = "StampanteEtichetteToolStripMenuItem"
        Me.StampanteEtichetteToolStripMenuItem.Size = New System.Drawing.Size(334, 24)
        Me.StampanteEtichetteToolStripMenuItem.Text = "Setta stampante etichette"
        '
        'UfficioToolStripMenuItem
        '
        Me.UfficioToolStripMenuItem.Name = "UfficioToolStripMenuItem"
        Me.UfficioToolStripMenuItem.Size = New System.Drawing.Size(151, 24)
        Me.UfficioToolStripMenuItem.Text = "Ufficio"
        '
        'MagazzinoToolStripMenuItem
        '
        Me.MagazzinoToolStripMenuItem.Name = "MagazzinoToolStripMenuItem"
        Me.MagazzinoToolStripMenuItem.Size = New System.Drawing.Size(151, 24)
        Me.MagazzinoToolStripMenuItem.Text = "Magazzino"
        '
        'FiltraLottiToolStripMenuItem
        '
        Me.FiltraLottiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuantitaResidueNulleToolStripMenuItem, Me.StatoChiusoToolStripMenuItem})
        Me.FiltraLottiToolStripMenuItem.Name = "FiltraLottiToolStripMenuItem"
        Me.FiltraLottiToolStripMenuItem.Size = New System.Drawing.Size(334, 24)
        Me.FiltraLottiToolStripMenuItem.Text = "Filtra lotti"
        '
        'QuantitaResidueNulleToolStripMenuItem
        '
        Me.QuantitaResidueNulleToolStripMenuItem.CheckOnClick = True
        Me.QuantitaResidueNulleToolStripMenuItem.Name = "QuantitaResidueNulleToolStripMenuItem"
        Me.QuantitaResidueNulleToolStripMenuItem.Size = New System.Drawing.Size(230, 24)
        Me.QuantitaResidueNulleToolStripMenuItem.Text = "quantita residue nulle"
        '
        'StatoChiusoToolStripMenuItem
        '
        Me.StatoChiusoToolStripMenuItem.CheckOnClick = True
        Me.StatoChiusoToolStripMenuItem.Name = "StatoChiusoToolStripMenuItem"
        Me.StatoChiusoToolStripMenuItem.Size = New System.Drawing.Size(230, 24)
        Me.StatoChiusoToolStripMenuItem.Text = "stato chiuso"
        '
        'FiltroBolleToolStripMenuItem
        '
        Me.FiltroBolleToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnnoCorrenteToolStripMenuItem})
        Me.FiltroBolleToolStripMenuItem.Name = "FiltroBolleToolStripMenuItem"
        Me.FiltroBolleToolStripMenuItem.Size = New System.Drawing.Size(334, 24)
        Me.FiltroBolleToolStripMenuItem.Text = "Filtro Bolle"
        '
        'AnnoCorrenteToolStripMenuItem
        '
        Me.AnnoCorrenteToolStripMenuItem.Name = "AnnoCorrenteToolStripMenuItem"
        Me.AnnoCorrenteToolStripMenuItem.Size = New System.Drawing.Size(179, 24)
        Me.AnnoCorrenteToolStripMenuItem.Text = "Anno corrente"
        '
        'SettaPercentualeAllarmeQuantitaResidueToolStripMenuItem
        '
        Me.SettaPercentualeAllarmeQuantitaResidueToolStripMenuItem.Name = "SettaPercentualeAllarmeQuantitaResidueToolStripMenuItem"
        Me.SettaPercentualeAllarmeQuantitaResidueToolStripMenuItem.Size = New System.Drawing.Size(334, 24)
        Me.SettaPercentualeAllarmeQuantitaResidueToolStripMenuItem.Text = "Percentuale allarme quantita residue"
        '
        'StampaToolStripMenuItem
        '
        Me.StampaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GiacenzaToolStripMenuItem, Me.ProduzioneToolStripMenuItem, Me.MovimentiToolStripMenuItem, Me.BollaVuotaToolStripMenuItem, Me.EtichettaClienteToolStripMenuItem})
        Me.StampaToolStripMenuItem.Name = "StampaToolStripMenuItem"
        Me.StampaToolStripMenuItem.Size = New System.Drawing.Size(74, 23)
        Me.StampaToolStripMenuItem.Text = "Stampa"
        '
        'GiacenzaToolStripMenuItem
        '
        Me.GiacenzaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArticoliToolStripMenuItem, Me.LottiToolStripMenuItem})
        Me.GiacenzaToolStripMenuItem.Name = "GiacenzaToolStripMenuItem"
        Me.GiacenzaToolStripMenuItem.Size = New System.Drawing.Size(191, 24)
        Me.GiacenzaToolStripMenuItem.Text = "Giacenza"
        '
        'ArticoliToolStripMenuItem
        '
        Me.ArticoliToolStripMenuItem.Name = "ArticoliToolStripMenuItem"
        Me.ArticoliToolStripMenuItem.Size = New System.Drawing.Size(175, 24)
        Me.ArticoliToolStripMenuItem.Text = "Materie prime"
        '
        'LottiToolStripMenuItem
        '
        Me.LottiToolStripMenuItem.Name = "LottiToolStripMenuItem"
        Me.LottiToolStripMenuItem.Size = New System.Drawing.Size(175, 24)
        Me.LottiToolStripMenuItem.Text = "Prodotti finiti"
        '
        'ProduzioneToolStripMenuItem
        '
        Me.ProduzioneToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResocontoTotaleToolStripMenuItem, Me.DettaglioColliPezziToolStripMenuItem})
        Me.ProduzioneToolStripMenuItem.Name = "ProduzioneToolStripMenuItem"
        Me.ProduzioneToolStripMenuItem.Size = New System.Drawing.Size(191, 24)
        Me.ProduzioneToolStripMenuItem.Text = "Produzione"
        '
        'ResocontoTotaleToolStripMenuItem
        '
        Me.ResocontoTotaleToolStripMenuItem.Name = "ResocontoTotaleToolStripMenuItem"
        Me.ResocontoTotaleToolStripMenuItem.Size = New System.Drawing.Size(247, 24)
        Me.ResocontoTotaleToolStripMenuItem.Text = "Generale"
        '
        'DettaglioColliPezziToolStripMenuItem
        '
        Me.DettaglioColliPezziToolStripMenuItem.Name = "DettaglioColliPezziToolStripMenuItem"
        Me.DettaglioColliPezziToolStripMenuItem.Size = New System.Drawing.Size(247, 24)
        Me.DettaglioColliPezziToolStripMenuItem.Text = "Dettaglio pezzi per collo"
        '
        'MovimentiToolStripMenuItem
        '
        Me.MovimentiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PerDataToolStripMenuItem, Me.PerCodiceLottoToolStripMenuItem})
        Me.MovimentiToolStripMenuItem.Name = "MovimentiToolStripMenuItem"
        Me.MovimentiToolStripMenuItem.Size = New System.Drawing.Size(191, 24)
        Me.MovimentiToolStripMenuItem.Text = "Movimenti"
        '
        'PerDataToolStripMenuItem
        '
        Me.PerDataToolStripMenuItem.Name = "PerDataToolStripMenuItem"
        Me.PerDataToolStripMenuItem.Size = New System.Drawing.Size(187, 24)
        Me.PerDataToolStripMenuItem.Text = "per data"
        '
        'PerCodiceLottoToolStripMenuItem
        '
        Me.PerCodiceLottoToolStripMenuItem.Name = "PerCodiceLottoToolStripMenuItem"
        Me.PerCodiceLottoToolStripMenuItem.Size = New System.Drawing.Size(187, 24)
        Me.PerCodiceLottoToolStripMenuItem.Text = "per codice lotto"
        '
        'BollaVuotaToolStripMenuItem
        '
        Me.BollaVuotaToolStripMenuItem.Name = "BollaVuotaToolStripMenuItem"
        Me.BollaVuotaToolStripMenuItem.Size = New System.Drawing.Size(191, 24)
        Me.BollaVuotaToolStripMenuItem.Text = "Bolla vuota"
        '
        'EtichettaClienteToolStripMenuItem
        '
        Me.EtichettaClienteToolStripMenuItem.Name = "EtichettaClienteToolStripMenuItem"
        Me.EtichettaClienteToolStripMenuItem.Size = New System.Drawing.Size(191, 24)
        Me.EtichettaClienteToolStripMenuItem.Text = "Etichetta Cliente"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(29, 23)
        Me.ToolStripMenuItem2.Text = "?"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripSeparator2, Me.EsciToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(91, 6)
        '
        'EsciToolStripMenuItem
        '
        Me.EsciToolStripMenuItem.Name = "EsciToolStripMenuItem"
        Me.EsciToolStripMenuItem.Size = New System.Drawing.Size(94, 22)
        Me.EsciToolStripMenuItem.Text = "&Esci"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoSize = False
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(80, 80)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.AutoSize = False
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(80, 80)
        Me.ToolStripButton7.Text = "ToolStripButton7"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.AutoSize = False
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(80, 80)
        Me.ToolStripButton8.Text = "ToolStripButton8"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator3, Me.ToolStripLabel1, Me.ToolStripSeparator6, Me.ToolStripButton9, Me.ToolStripButton10, Me.ToolStripSeparator4, Me.ToolStripLabel2, Me.ToolStripSeparator1, Me.ToolStripButton11, Me.ToolStripButton13, Me.ToolStripSeparator5, Me.ToolStripLabel3, Me.ToolStripSeparator7, Me.ToolStripButton2, Me.ToolStripButton12, Me.ToolStripSeparator8})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 27)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(81, 685)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.AutoSize = False
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(78, 15)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(78, 15)
        Me.ToolStripLabel1.Text = "INGRESSO"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.AutoSize = False
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(78, 15)
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.AutoSize = False
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = My.Resources.Resources.Pesce
        Me.ToolStripButton9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(80, 80)
        Me.ToolStripButton9.Text = "Gestione Lotti (Ingresso)"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.AutoSize = False
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = My.Resources.Resources.Movimenti
        Me.ToolStripButton10.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(80, 80)
        Me.ToolStripButton10.Text = "Gestione Movimenti (Ingresso)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.AutoSize = False
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(78, 15)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.AutoSize = False
        Me.ToolStripLabel2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(78, 15)
        Me.ToolStripLabel2.Text = "PRODUZIONE"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.AutoSize = False
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(78, 15)
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.AutoSize = False
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = My.Resources.Resources.Pesce
        Me.ToolStripButton11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(80, 80)
        Me.ToolStripButton11.Text = "Gestione Lotti (Produzione)"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.AutoSize = False
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = My.Resources.Resources.Movimenti
        Me.ToolStripButton13.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(80, 80)
        Me.ToolStripButton13.Text = "Gestione Movimenti (Produzione)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.AutoSize = False
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(78, 15)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.AutoSize = False
        Me.ToolStripLabel3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(78, 15)
        Me.ToolStripLabel3.Text = "DOCUMENTI"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.AutoSize = False
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(78, 15)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.AutoSize = False
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = My.Resources.Resources.ordine_scritta
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(80, 80)
        Me.ToolStripButton2.Text = "GestioneOrdini"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.AutoSize = False
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = My.Resources.Resources.bolla_scritta
        Me.ToolStripButton12.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(80, 80)
        Me.ToolStripButton12.Text = "Gestione Bolle"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.AutoSize = False
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(78, 15)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Messaggio, Me.ProgBar})
        Me.StatusStrip1.Location = New System.Drawing.Point(81, 686)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(967, 26)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Messaggio
        '
        Me.Messaggio.Name = "Messaggio"
        Me.Messaggio.Size = New System.Drawing.Size(64, 21)
        Me.Messaggio.Text = "Messaggio"
        '
        'ProgBar
        '
        Me.ProgBar.AutoSize = False
        Me.ProgBar.Name = "ProgBar"
        Me.ProgBar.Size = New System.Drawing.Size(500, 20)
        Me.ProgBar.Step = 1
        Me.ProgBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1048, 712)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuPrincipale)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuPrincipale
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Lotti"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuPrincipale.ResumeLayout(False)
        Me.MenuPrincipale.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
