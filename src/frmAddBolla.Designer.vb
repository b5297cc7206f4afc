<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddBolla
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnConfermaBolla = New System.Windows.Forms.Button
        Me.btnSalva = New System.Windows.Forms.Button
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.GBTestata = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblCodice = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblNumeroBolla = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.DTData = New System.Windows.Forms.DateTimePicker
        Me.RBCliente = New System.Windows.Forms.RadioButton
        Me.RBFornitore = New System.Windows.Forms.RadioButton
        Me.BTCliente = New PRIRIMEXLibrary.BomboTextBox
        Me.BTDescrizione = New PRIRIMEXLibrary.BomboTextBox
        Me.btnCercaCliente = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.BTSede = New PRIRIMEXLibrary.BomboTextBox
        Me.CBSedi = New System.Windows.Forms.ComboBox
        Me.lblSede = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.BBTipoBolla = New PRIRIMEXLibrary.BomboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.BTNote = New PRIRIMEXLibrary.BomboTextBox
        Me.GBRighe = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.CBLotto = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.BTQuantita = New PRIRIMEXLibrary.BomboTextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.BTPrezzo = New PRIRIMEXLibrary.BomboTextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.BTColli = New PRIRIMEXLibrary.BomboTextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.BTConfezioni = New PRIRIMEXLibrary.BomboTextBox
        Me.btnSalvaRiga = New System.Windows.Forms.Button
        Me.btnEliminaRiga = New System.Windows.Forms.Button
        Me.DBGRighe = New System.Windows.Forms.DataGridView
        Me.Panel1.SuspendLayout()
        Me.GBTestata.SuspendLayout()
        Me.GBRighe.SuspendLayout()
        CType(Me.DBGRighe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Controls.Add(Me.btnConfermaBolla)
        Me.Panel1.Controls.Add(Me.btnSalva)
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 558)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 62)
        Me.Panel1.TabIndex = 2
        '
        'btnConfermaBolla
        '
        Me.btnConfermaBolla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnConfermaBolla.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfermaBolla.Location = New System.Drawing.Point(7, 8)
        Me.btnConfermaBolla.Name = "btnConfermaBolla"
        Me.btnConfermaBolla.Size = New System.Drawing.Size(130, 49)
        Me.btnConfermaBolla.TabIndex = 2
        Me.btnConfermaBolla.Text = "Conferma bolla"
        Me.btnConfermaBolla.UseVisualStyleBackColor = True
        '
        'btnSalva
        '
        Me.btnSalva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalva.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalva.Location = New System.Drawing.Point(570, 8)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(106, 49)
        Me.btnSalva.TabIndex = 0
        Me.btnSalva.Text = "Salva"
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnnulla.Location = New System.Drawing.Point(682, 8)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(106, 49)
        Me.btnAnnulla.TabIndex = 1
        Me.btnAnnulla.Text = "Chiudi"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'GBTestata
        '
        Me.GBTestata.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBTestata.Controls.Add(Me.Label1)
        Me.GBTestata.Controls.Add(Me.lblCodice)
        Me.GBTestata.Controls.Add(Me.Label2)
        Me.GBTestata.Controls.Add(Me.lblNumeroBolla)
        Me.GBTestata.Controls.Add(Me.Label3)
        Me.GBTestata.Controls.Add(Me.DTData)
        Me.GBTestata.Controls.Add(Me.RBCliente)
        Me.GBTestata.Controls.Add(Me.RBFornitore)
        Me.GBTestata.Controls.Add(Me.BTCliente)
        Me.GBTestata.Controls.Add(Me.BTDescrizione)
        Me.GBTestata.Controls.Add(Me.btnCercaCliente)
        Me.GBTestata.Controls.Add(Me.Label4)
        Me.GBTestata.Controls.Add(Me.BTSede)
        Me.GBTestata.Controls.Add(Me.CBSedi)
        Me.GBTestata.Controls.Add(Me.lblSede)
        Me.GBTestata.Controls.Add(Me.Label5)
        Me.GBTestata.Controls.Add(Me.BBTipoBolla)
        Me.GBTestata.Controls.Add(Me.Label6)
        Me.GBTestata.Controls.Add(Me.BTNote)
        Me.GBTestata.Location = New System.Drawing.Point(12, 12)
        Me.GBTestata.Name = "GBTestata"
        Me.GBTestata.Size = New System.Drawing.Size(776, 200)
        Me.GBTestata.TabIndex = 0
        Me.GBTestata.TabStop = False
        Me.GBTestata.Text = "Testata"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Codice"
        '
        'lblCodice
        '
        Me.lblCodice.AutoSize = True
        Me.lblCodice.Location = New System.Drawing.Point(90, 25)
        Me.lblCodice.Name = "lblCodice"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(250, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Numero"
        '
        'lblNumeroBolla
        '
        Me.lblNumeroBolla.AutoSize = True
        Me.lblNumeroBolla.Location = New System.Drawing.Point(330, 25)
        Me.lblNumeroBolla.Name = "lblNumeroBolla"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(480, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Data"
        '
        'DTData
        '
        Me.DTData.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTData.Location = New System.Drawing.Point(540, 21)
        Me.DTData.Name = "DTData"
        Me.DTData.Size = New System.Drawing.Size(150, 20)
        Me.DTData.TabIndex = 0
        '
        'RBCliente
        '
        Me.RBCliente.Checked = True
        Me.RBCliente.Location = New System.Drawing.Point(10, 55)
        Me.RBCliente.Name = "RBCliente"
        Me.RBCliente.Size = New System.Drawing.Size(85, 17)
        Me.RBCliente.TabIndex = 1
        Me.RBCliente.TabStop = True
        Me.RBCliente.Text = "Cliente"
        Me.RBCliente.UseVisualStyleBackColor = True
        '
        'RBFornitore
        '
        Me.RBFornitore.Location = New System.Drawing.Point(100, 55)
        Me.RBFornitore.Name = "RBFornitore"
        Me.RBFornitore.Size = New System.Drawing.Size(85, 17)
        Me.RBFornitore.TabIndex = 2
        Me.RBFornitore.Text = "Fornitore"
        Me.RBFornitore.UseVisualStyleBackColor = True
        '
        'BTCliente
        '
        Me.BTCliente.Location = New System.Drawing.Point(200, 54)
        Me.BTCliente.Name = "BTCliente"
        Me.BTCliente.PRIRIMEX_Decimali = 0
        Me.BTCliente.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTCliente.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTCliente.PRIRIMEX_Valuta = False
        Me.BTCliente.ReadOnly = True
        Me.BTCliente.Size = New System.Drawing.Size(100, 20)
        Me.BTCliente.TabIndex = 3
        '
        'BTDescrizione
        '
        Me.BTDescrizione.Location = New System.Drawing.Point(305, 54)
        Me.BTDescrizione.Name = "BTDescrizione"
        Me.BTDescrizione.PRIRIMEX_Decimali = 0
        Me.BTDescrizione.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTDescrizione.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTDescrizione.PRIRIMEX_Valuta = False
        Me.BTDescrizione.ReadOnly = True
        Me.BTDescrizione.Size = New System.Drawing.Size(380, 20)
        Me.BTDescrizione.TabIndex = 4
        '
        'btnCercaCliente
        '
        Me.btnCercaCliente.Image = Global.GestioneProduzione.My.Resources.Resources.lente1
        Me.btnCercaCliente.Location = New System.Drawing.Point(690, 53)
        Me.btnCercaCliente.Name = "btnCercaCliente"
        Me.btnCercaCliente.Size = New System.Drawing.Size(70, 22)
        Me.btnCercaCliente.TabIndex = 5
        Me.btnCercaCliente.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Sede"
        '
        'BTSede
        '
        Me.BTSede.Location = New System.Drawing.Point(90, 85)
        Me.BTSede.Name = "BTSede"
        Me.BTSede.PRIRIMEX_Decimali = 0
        Me.BTSede.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTSede.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTSede.PRIRIMEX_Valuta = False
        Me.BTSede.ReadOnly = True
        Me.BTSede.Size = New System.Drawing.Size(100, 20)
        Me.BTSede.TabIndex = 6
        '
        'CBSedi
        '
        Me.CBSedi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBSedi.FormattingEnabled = True
        Me.CBSedi.Location = New System.Drawing.Point(200, 85)
        Me.CBSedi.Name = "CBSedi"
        Me.CBSedi.Size = New System.Drawing.Size(485, 21)
        Me.CBSedi.TabIndex = 7
        '
        'lblSede
        '
        Me.lblSede.AutoSize = True
        Me.lblSede.Location = New System.Drawing.Point(200, 112)
        Me.lblSede.Name = "lblSede"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 140)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Tipo bolla"
        '
        'BBTipoBolla
        '
        Me.BBTipoBolla.FormattingEnabled = True
        Me.BBTipoBolla.Location = New System.Drawing.Point(90, 137)
        Me.BBTipoBolla.Name = "BBTipoBolla"
        Me.BBTipoBolla.PRIRIMEX_Chiave = "TipoBolla"
        Me.BBTipoBolla.PRIRIMEX_GetValore = False
        Me.BBTipoBolla.PRIRIMEX_MascheraModifica = "ID"
        Me.BBTipoBolla.PRIRIMEX_NomeCampoID = "ID"
        Me.BBTipoBolla.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BBTipoBolla.PRIRIMEX_SQL = Nothing
        Me.BBTipoBolla.PRIRIMEX_SQLfrmModifica = "SELECT ID,  Chiave, Descrizione FROM Desvar WHERE Chiave = 'TipoBolla'"
        Me.BBTipoBolla.PRIRIMEX_Tabella = False
        Me.BBTipoBolla.PRIRIMEX_ValoreVuoto = False
        Me.BBTipoBolla.Size = New System.Drawing.Size(200, 21)
        Me.BBTipoBolla.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(310, 140)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Note"
        '
        'BTNote
        '
        Me.BTNote.Location = New System.Drawing.Point(360, 137)
        Me.BTNote.Multiline = True
        Me.BTNote.Name = "BTNote"
        Me.BTNote.PRIRIMEX_Decimali = 0
        Me.BTNote.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTNote.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTNote.PRIRIMEX_Valuta = False
        Me.BTNote.Size = New System.Drawing.Size(400, 55)
        Me.BTNote.TabIndex = 9
        '
        'GBRighe
        '
        Me.GBRighe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBRighe.Controls.Add(Me.Label7)
        Me.GBRighe.Controls.Add(Me.CBLotto)
        Me.GBRighe.Controls.Add(Me.Label8)
        Me.GBRighe.Controls.Add(Me.BTQuantita)
        Me.GBRighe.Controls.Add(Me.Label9)
        Me.GBRighe.Controls.Add(Me.BTPrezzo)
        Me.GBRighe.Controls.Add(Me.Label10)
        Me.GBRighe.Controls.Add(Me.BTColli)
        Me.GBRighe.Controls.Add(Me.Label11)
        Me.GBRighe.Controls.Add(Me.BTConfezioni)
        Me.GBRighe.Controls.Add(Me.btnSalvaRiga)
        Me.GBRighe.Controls.Add(Me.btnEliminaRiga)
        Me.GBRighe.Controls.Add(Me.DBGRighe)
        Me.GBRighe.Location = New System.Drawing.Point(12, 218)
        Me.GBRighe.Name = "GBRighe"
        Me.GBRighe.Size = New System.Drawing.Size(776, 334)
        Me.GBRighe.TabIndex = 1
        Me.GBRighe.TabStop = False
        Me.GBRighe.Text = "Righe"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Lotto"
        '
        'CBLotto
        '
        Me.CBLotto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBLotto.FormattingEnabled = True
        Me.CBLotto.Location = New System.Drawing.Point(90, 22)
        Me.CBLotto.Name = "CBLotto"
        Me.CBLotto.Size = New System.Drawing.Size(520, 21)
        Me.CBLotto.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 57)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Quantità"
        '
        'BTQuantita
        '
        Me.BTQuantita.Location = New System.Drawing.Point(90, 54)
        Me.BTQuantita.Name = "BTQuantita"
        Me.BTQuantita.PRIRIMEX_Decimali = 3
        Me.BTQuantita.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTQuantita.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTQuantita.PRIRIMEX_Valuta = True
        Me.BTQuantita.Size = New System.Drawing.Size(90, 20)
        Me.BTQuantita.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(190, 57)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Prezzo"
        '
        'BTPrezzo
        '
        Me.BTPrezzo.Location = New System.Drawing.Point(250, 54)
        Me.BTPrezzo.Name = "BTPrezzo"
        Me.BTPrezzo.PRIRIMEX_Decimali = 2
        Me.BTPrezzo.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTPrezzo.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTPrezzo.PRIRIMEX_Valuta = True
        Me.BTPrezzo.Size = New System.Drawing.Size(90, 20)
        Me.BTPrezzo.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(350, 57)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Colli"
        '
        'BTColli
        '
        Me.BTColli.Location = New System.Drawing.Point(400, 54)
        Me.BTColli.Name = "BTColli"
        Me.BTColli.PRIRIMEX_Decimali = 0
        Me.BTColli.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTColli.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTColli.PRIRIMEX_Valuta = False
        Me.BTColli.Size = New System.Drawing.Size(60, 20)
        Me.BTColli.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(470, 57)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Confezioni"
        '
        'BTConfezioni
        '
        Me.BTConfezioni.Location = New System.Drawing.Point(550, 54)
        Me.BTConfezioni.Name = "BTConfezioni"
        Me.BTConfezioni.PRIRIMEX_Decimali = 0
        Me.BTConfezioni.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTConfezioni.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTConfezioni.PRIRIMEX_Valuta = False
        Me.BTConfezioni.Size = New System.Drawing.Size(60, 20)
        Me.BTConfezioni.TabIndex = 4
        '
        'btnSalvaRiga
        '
        Me.btnSalvaRiga.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalvaRiga.Location = New System.Drawing.Point(626, 19)
        Me.btnSalvaRiga.Name = "btnSalvaRiga"
        Me.btnSalvaRiga.Size = New System.Drawing.Size(140, 28)
        Me.btnSalvaRiga.TabIndex = 5
        Me.btnSalvaRiga.Text = "Salva riga"
        Me.btnSalvaRiga.UseVisualStyleBackColor = True
        '
        'btnEliminaRiga
        '
        Me.btnEliminaRiga.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEliminaRiga.Location = New System.Drawing.Point(626, 51)
        Me.btnEliminaRiga.Name = "btnEliminaRiga"
        Me.btnEliminaRiga.Size = New System.Drawing.Size(140, 28)
        Me.btnEliminaRiga.TabIndex = 6
        Me.btnEliminaRiga.Text = "Elimina riga"
        Me.btnEliminaRiga.UseVisualStyleBackColor = True
        '
        'DBGRighe
        '
        Me.DBGRighe.AllowUserToAddRows = False
        Me.DBGRighe.AllowUserToDeleteRows = False
        Me.DBGRighe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DBGRighe.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DBGRighe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DBGRighe.Location = New System.Drawing.Point(10, 88)
        Me.DBGRighe.MultiSelect = False
        Me.DBGRighe.Name = "DBGRighe"
        Me.DBGRighe.ReadOnly = True
        Me.DBGRighe.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DBGRighe.Size = New System.Drawing.Size(756, 236)
        Me.DBGRighe.TabIndex = 7
        '
        'frmAddBolla
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 620)
        Me.Controls.Add(Me.GBTestata)
        Me.Controls.Add(Me.GBRighe)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmAddBolla"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bolla"
        Me.Panel1.ResumeLayout(False)
        Me.GBTestata.ResumeLayout(False)
        Me.GBTestata.PerformLayout()
        Me.GBRighe.ResumeLayout(False)
        Me.GBRighe.PerformLayout()
        CType(Me.DBGRighe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnConfermaBolla As System.Windows.Forms.Button
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents GBTestata As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCodice As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblNumeroBolla As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DTData As System.Windows.Forms.DateTimePicker
    Friend WithEvents RBCliente As System.Windows.Forms.RadioButton
    Friend WithEvents RBFornitore As System.Windows.Forms.RadioButton
    Friend WithEvents BTCliente As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents BTDescrizione As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents btnCercaCliente As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BTSede As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents CBSedi As System.Windows.Forms.ComboBox
    Friend WithEvents lblSede As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BBTipoBolla As PRIRIMEXLibrary.BomboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BTNote As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents GBRighe As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CBLotto As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BTQuantita As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BTPrezzo As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents BTColli As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents BTConfezioni As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents btnSalvaRiga As System.Windows.Forms.Button
    Friend WithEvents btnEliminaRiga As System.Windows.Forms.Button
    Friend WithEvents DBGRighe As System.Windows.Forms.DataGridView
End Class
