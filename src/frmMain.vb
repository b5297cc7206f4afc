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

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        frmLottiIN.MdiParent = Me
        frmLottiIN.Show()
        frmLottiIN.Activate()
    End Sub

    ''' <summary>
    ''' The two lot filters toggle; the lot lists read them when they reload.
    ''' </summary>
    Private Sub QuantitaResidueNulleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuantitaResidueNulleToolStripMenuItem.Click
        QuantitaResidueNulleToolStripMenuItem.Checked = Not QuantitaResidueNulleToolStripMenuItem.Checked
    End Sub

    Private Sub StatoChiusoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatoChiusoToolStripMenuItem.Click
        StatoChiusoToolStripMenuItem.Checked = Not StatoChiusoToolStripMenuItem.Checked
    End Sub

End Class
