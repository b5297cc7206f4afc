<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmADDLottoOUT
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmADDLottoOUT))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnAssocia = New System.Windows.Forms.Button
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnConferma = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.BTPrezzoEtichetta = New PRIRIMEXLibrary.BomboTextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.BBScadenzaDecongelato = New PRIRIMEXLibrary.BomboBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.btnAiutoDT = New System.Windows.Forms.Button
        Me.btnDTappoggio = New System.Windows.Forms.Button
        Me.DTappoggio = New System.Windows.Forms.DateTimePicker
        Me.BTPezzi = New PRIRIMEXLibrary.BomboTextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.chkChiuso = New System.Windows.Forms.CheckBox
        Me.BTgg = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.BTAdditivi = New PRIRIMEXLibrary.BomboTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.BTTemperatura = New PRIRIMEXLibrary.BomboTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.BTGlassatura = New PRIRIMEXLibrary.BomboTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.BTNomeLatino = New PRIRIMEXLibrary.BomboTextBox
        Me.BTNomeItaliano = New PRIRIMEXLibrary.BomboTextBox
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.BBTipologiaProduzione = New PRIRIMEXLibrary.BomboBox
        Me.btnCerca = New System.Windows.Forms.Button
        Me.BBArticolo = New PRIRIMEXLibrary.BomboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.BTQuantita = New PRIRIMEXLibrary.BomboTextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.BTPrezzo = New PRIRIMEXLibrary.BomboTextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.BTColli = New PRIRIMEXLibrary.BomboTextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.BTNote = New PRIRIMEXLibrary.BomboTextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.BTCodiceArticolo = New PRIRIMEXLibrary.BomboTextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.DTProduzione = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.BTCodiceLotto = New PRIRIMEXLibrary.BomboTextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.BTTaglia = New PRIRIMEXLibrary.BomboTextBox
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Controls.Add(Me.btnAssocia)
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Controls.Add(Me.btnConferma)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 669)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(615, 40)
        Me.Panel1.TabIndex = 0
        '
        'btnAssocia
        '
        Me.btnAssocia.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAssocia.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAssocia.Location = New System.Drawing.Point(345, 8)
        Me.btnAssocia.Name = "btnAssocia"
        Me.btnAssocia.Size = New System.Drawing.Size(86, 25)
        Me.btnAssocia.TabIndex = 1
        Me.btnAssocia.Text = "Ass. Lotti"
        Me.btnAssocia.UseVisualStyleBackColor = True
        Me.btnAssocia.Visible = False
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnnulla.Location = New System.Drawing.Point(531, 8)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(77, 25)
        Me.btnAnnulla.TabIndex = 2
        Me.btnAnnulla.Text = "Chiudi"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'btnConferma
        '
        Me.btnConferma.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConferma.Location = New System.Drawing.Point(437, 8)
        Me.btnConferma.Name = "btnConferma"
        Me.btnConferma.Size = New System.Drawing.Size(88, 25)
        Me.btnConferma.TabIndex = 0
        Me.btnConferma.Text = "Conferma"
        Me.btnConferma.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.BTTaglia)
        Me.Panel2.Controls.Add(Me.BTPrezzoEtichetta)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.BBScadenzaDecongelato)
        Me.Panel2.Controls.Add(Me.LinkLabel1)
        Me.Panel2.Controls.Add(Me.btnAiutoDT)
        Me.Panel2.Controls.Add(Me.btnDTappoggio)
        Me.Panel2.Controls.Add(Me.DTappoggio)
        Me.Panel2.Controls.Add(Me.BTPezzi)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.chkChiuso)
        Me.Panel2.Controls.Add(Me.BTgg)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.BTAdditivi)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.BTTemperatura)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.BTGlassatura)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.BTNomeLatino)
        Me.Panel2.Controls.Add(Me.BTNomeItaliano)
        Me.Panel2.Controls.Add(Me.LinkLabel3)
        Me.Panel2.Controls.Add(Me.BBTipologiaProduzione)
        Me.Panel2.Controls.Add(Me.btnCerca)
        Me.Panel2.Controls.Add(Me.BBArticolo)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.BTQuantita)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.BTPrezzo)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.BTColli)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.BTNote)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.BTCodiceArticolo)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.DTProduzione)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.BTCodiceLotto)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(615, 669)
        Me.Panel2.TabIndex = 0
        '
        'BTPrezzoEtichetta
        '
        Me.BTPrezzoEtichetta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTPrezzoEtichetta.Location = New System.Drawing.Point(172, 480)
        Me.BTPrezzoEtichetta.Name = "BTPrezzoEtichetta"
        Me.BTPrezzoEtichetta.PRIRIMEX_Decimali = 2
        Me.BTPrezzoEtichetta.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTPrezzoEtichetta.PRIRIMEX_SeparatoreMigliaia = True
        Me.BTPrezzoEtichetta.PRIRIMEX_Valuta = True
        Me.BTPrezzoEtichetta.Size = New System.Drawing.Size(420, 21)
        Me.BTPrezzoEtichetta.TabIndex = 107
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 480)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(126, 20)
        Me.Label9.TabIndex = 108
        Me.Label9.Text = "Prezzo Etichetta"
        '
        'BBScadenzaDecongelato
        '
        Me.BBScadenzaDecongelato.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.BBScadenzaDecongelato.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.BBScadenzaDecongelato.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.BBScadenzaDecongelato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BBScadenzaDecongelato.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BBScadenzaDecongelato.FormattingEnabled = True
        Me.BBScadenzaDecongelato.Location = New System.Drawing.Point(172, 214)
        Me.BBScadenzaDecongelato.Name = "BBScadenzaDecongelato"
        Me.BBScadenzaDecongelato.PRIRIMEX_Chiave = "ScadenzaDecongelato"
        Me.BBScadenzaDecongelato.PRIRIMEX_GetValore = False
        Me.BBScadenzaDecongelato.PRIRIMEX_MascheraModifica = "ID"
        Me.BBScadenzaDecongelato.PRIRIMEX_NomeCampoID = "ID"
        Me.BBScadenzaDecongelato.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BBScadenzaDecongelato.PRIRIMEX_SQL = Nothing
        Me.BBScadenzaDecongelato.PRIRIMEX_SQLfrmModifica = "SELECT ID,  Chiave, Descrizione FROM Desvar WHERE Chiave = 'ScadenzaDecongelato'"
        Me.BBScadenzaDecongelato.PRIRIMEX_Tabella = False
        Me.BBScadenzaDecongelato.PRIRIMEX_ValoreVuoto = False
        Me.BBScadenzaDecongelato.Size = New System.Drawing.Size(420, 23)
        Me.BBScadenzaDecongelato.TabIndex = 106
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(12, 214)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(164, 20)
        Me.LinkLabel1.TabIndex = 105
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Scadenza da decong."
        '
        'btnAiutoDT
        '
        Me.btnAiutoDT.Location = New System.Drawing.Point(279, 181)
        Me.btnAiutoDT.Name = "btnAiutoDT"
        Me.btnAiutoDT.Size = New System.Drawing.Size(58, 21)
        Me.btnAiutoDT.TabIndex = 103
        Me.btnAiutoDT.Text = "..."
        Me.btnAiutoDT.UseVisualStyleBackColor = True
        '
        'btnDTappoggio
        '
        Me.btnDTappoggio.Location = New System.Drawing.Point(522, 181)
        Me.btnDTappoggio.Name = "btnDTappoggio"
        Me.btnDTappoggio.Size = New System.Drawing.Size(70, 21)
        Me.btnDTappoggio.TabIndex = 102
        Me.btnDTappoggio.Text = "OK"
        Me.btnDTappoggio.UseVisualStyleBackColor = True
        Me.btnDTappoggio.Visible = False
        '
        'DTappoggio
        '
        Me.DTappoggio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTappoggio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTappoggio.Location = New System.Drawing.Point(345, 181)
        Me.DTappoggio.Name = "DTappoggio"
        Me.DTappoggio.Size = New System.Drawing.Size(171, 21)
        Me.DTappoggio.TabIndex = 101
        Me.DTappoggio.Visible = False
        '
        'BTPezzi
        '
        Me.BTPezzi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTPezzi.Location = New System.Drawing.Point(172, 575)
        Me.BTPezzi.Name = "BTPezzi"
        Me.BTPezzi.PRIRIMEX_Decimali = 2
        Me.BTPezzi.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTPezzi.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTPezzi.PRIRIMEX_Valuta = True
        Me.BTPezzi.ReadOnly = True
        Me.BTPezzi.Size = New System.Drawing.Size(420, 21)
        Me.BTPezzi.TabIndex = 99
        Me.BTPezzi.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 575)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 20)
        Me.Label8.TabIndex = 100
        Me.Label8.Text = "Pezzi"
        '
        'chkChiuso
        '
        Me.chkChiuso.AutoSize = True
        Me.chkChiuso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkChiuso.Location = New System.Drawing.Point(522, 14)
        Me.chkChiuso.Name = "chkChiuso"
        Me.chkChiuso.Size = New System.Drawing.Size(64, 19)
        Me.chkChiuso.TabIndex = 98
        Me.chkChiuso.Text = "Chiuso"
        Me.chkChiuso.UseVisualStyleBackColor = True
        '
        'BTgg
        '
        Me.BTgg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTgg.Location = New System.Drawing.Point(172, 181)
        Me.BTgg.Name = "BTgg"
        Me.BTgg.Size = New System.Drawing.Size(101, 21)
        Me.BTgg.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 381)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 20)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Additivi"
        '
        'BTAdditivi
        '
        Me.BTAdditivi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTAdditivi.Location = New System.Drawing.Point(172, 381)
        Me.BTAdditivi.Name = "BTAdditivi"
        Me.BTAdditivi.PRIRIMEX_Decimali = 2
        Me.BTAdditivi.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTAdditivi.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTAdditivi.PRIRIMEX_Valuta = False
        Me.BTAdditivi.Size = New System.Drawing.Size(420, 21)
        Me.BTAdditivi.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 348)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 20)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Temperatura"
        '
        'BTTemperatura
        '
        Me.BTTemperatura.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTTemperatura.Location = New System.Drawing.Point(172, 348)
        Me.BTTemperatura.Name = "BTTemperatura"
        Me.BTTemperatura.PRIRIMEX_Decimali = 2
        Me.BTTemperatura.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTTemperatura.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTTemperatura.PRIRIMEX_Valuta = False
        Me.BTTemperatura.Size = New System.Drawing.Size(420, 21)
        Me.BTTemperatura.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 315)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 20)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Glassatura"
        '
        'BTGlassatura
        '
        Me.BTGlassatura.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTGlassatura.Location = New System.Drawing.Point(172, 315)
        Me.BTGlassatura.Name = "BTGlassatura"
        Me.BTGlassatura.PRIRIMEX_Decimali = 2
        Me.BTGlassatura.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTGlassatura.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTGlassatura.PRIRIMEX_Valuta = False
        Me.BTGlassatura.Size = New System.Drawing.Size(420, 21)
        Me.BTGlassatura.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 282)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 20)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Nome Latino"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 249)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 20)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Nome Italiano"
        '
        'BTNomeLatino
        '
        Me.BTNomeLatino.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTNomeLatino.Location = New System.Drawing.Point(172, 282)
        Me.BTNomeLatino.Name = "BTNomeLatino"
        Me.BTNomeLatino.PRIRIMEX_Decimali = 2
        Me.BTNomeLatino.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTNomeLatino.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTNomeLatino.PRIRIMEX_Valuta = False
        Me.BTNomeLatino.Size = New System.Drawing.Size(420, 21)
        Me.BTNomeLatino.TabIndex = 7
        '
        'BTNomeItaliano
        '
        Me.BTNomeItaliano.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTNomeItaliano.Location = New System.Drawing.Point(172, 249)
        Me.BTNomeItaliano.Name = "BTNomeItaliano"
        Me.BTNomeItaliano.PRIRIMEX_Decimali = 2
        Me.BTNomeItaliano.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTNomeItaliano.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTNomeItaliano.PRIRIMEX_Valuta = False
        Me.BTNomeItaliano.Size = New System.Drawing.Size(420, 21)
        Me.BTNomeItaliano.TabIndex = 6
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.Location = New System.Drawing.Point(12, 113)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(156, 20)
        Me.LinkLabel3.TabIndex = 15
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Tipologia Produzione"
        '
        'BBTipologiaProduzione
        '
        Me.BBTipologiaProduzione.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.BBTipologiaProduzione.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.BBTipologiaProduzione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BBTipologiaProduzione.FormattingEnabled = True
        Me.BBTipologiaProduzione.Location = New System.Drawing.Point(172, 113)
        Me.BBTipologiaProduzione.Name = "BBTipologiaProduzione"
        Me.BBTipologiaProduzione.PRIRIMEX_Chiave = ""
        Me.BBTipologiaProduzione.PRIRIMEX_GetValore = True
        Me.BBTipologiaProduzione.PRIRIMEX_MascheraModifica = "ID"
        Me.BBTipologiaProduzione.PRIRIMEX_NomeCampoID = "ID"
        Me.BBTipologiaProduzione.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BBTipologiaProduzione.PRIRIMEX_SQL = "SELECT ID, ( isnull(riga1,'') + isnull(riga2,'') ) AS Descrizione FROM TipologiaPr" & _
            "oduzione"
        Me.BBTipologiaProduzione.PRIRIMEX_SQLfrmModifica = "SELECT ID, riga1, riga2, etichetta, temperatura FROM TipologiaProduzione"
        Me.BBTipologiaProduzione.PRIRIMEX_Tabella = True
        Me.BBTipologiaProduzione.PRIRIMEX_ValoreVuoto = False
        Me.BBTipologiaProduzione.Size = New System.Drawing.Size(420, 23)
        Me.BBTipologiaProduzione.TabIndex = 3
        '
        'btnCerca
        '
        Me.btnCerca.Image = CType(resources.GetObject("btnCerca.Image"), System.Drawing.Image)
        Me.btnCerca.Location = New System.Drawing.Point(522, 45)
        Me.btnCerca.Name = "btnCerca"
        Me.btnCerca.Size = New System.Drawing.Size(70, 21)
        Me.btnCerca.TabIndex = 1
        Me.btnCerca.UseVisualStyleBackColor = True
        '
        'BBArticolo
        '
        Me.BBArticolo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.BBArticolo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.BBArticolo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BBArticolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BBArticolo.FormattingEnabled = True
        Me.BBArticolo.ItemHeight = 15
        Me.BBArticolo.Location = New System.Drawing.Point(172, 78)
        Me.BBArticolo.Name = "BBArticolo"
        Me.BBArticolo.PRIRIMEX_Chiave = Nothing
        Me.BBArticolo.PRIRIMEX_GetValore = True
        Me.BBArticolo.PRIRIMEX_MascheraModifica = ""
        Me.BBArticolo.PRIRIMEX_NomeCampoID = "ID"
        Me.BBArticolo.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BBArticolo.PRIRIMEX_SQL = "SELECT ID, Descrizione FROM Articoli WHERE Natura = 22413313 ORDER BY Descrizione"
        Me.BBArticolo.PRIRIMEX_SQLfrmModifica = ""
        Me.BBArticolo.PRIRIMEX_Tabella = True
        Me.BBArticolo.PRIRIMEX_ValoreVuoto = True
        Me.BBArticolo.Size = New System.Drawing.Size(420, 23)
        Me.BBArticolo.TabIndex = 2
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(12, 78)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(62, 20)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "Articolo"
        '
        'BTQuantita
        '
        Me.BTQuantita.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTQuantita.Location = New System.Drawing.Point(172, 608)
        Me.BTQuantita.Name = "BTQuantita"
        Me.BTQuantita.PRIRIMEX_Decimali = 3
        Me.BTQuantita.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTQuantita.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTQuantita.PRIRIMEX_Valuta = True
        Me.BTQuantita.ReadOnly = True
        Me.BTQuantita.Size = New System.Drawing.Size(420, 21)
        Me.BTQuantita.TabIndex = 13
        Me.BTQuantita.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(12, 608)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 20)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "Peso"
        '
        'BTPrezzo
        '
        Me.BTPrezzo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTPrezzo.Location = New System.Drawing.Point(172, 447)
        Me.BTPrezzo.Name = "BTPrezzo"
        Me.BTPrezzo.PRIRIMEX_Decimali = 2
        Me.BTPrezzo.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTPrezzo.PRIRIMEX_SeparatoreMigliaia = True
        Me.BTPrezzo.PRIRIMEX_Valuta = True
        Me.BTPrezzo.Size = New System.Drawing.Size(420, 21)
        Me.BTPrezzo.TabIndex = 11
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(12, 447)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(108, 20)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "Prezzo Listino"
        '
        'BTColli
        '
        Me.BTColli.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTColli.Location = New System.Drawing.Point(172, 641)
        Me.BTColli.Name = "BTColli"
        Me.BTColli.PRIRIMEX_Decimali = 2
        Me.BTColli.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTColli.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTColli.PRIRIMEX_Valuta = True
        Me.BTColli.ReadOnly = True
        Me.BTColli.Size = New System.Drawing.Size(420, 21)
        Me.BTColli.TabIndex = 14
        Me.BTColli.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 641)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 20)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "Colli"
        '
        'BTNote
        '
        Me.BTNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTNote.Location = New System.Drawing.Point(172, 513)
        Me.BTNote.Multiline = True
        Me.BTNote.Name = "BTNote"
        Me.BTNote.PRIRIMEX_Decimali = 2
        Me.BTNote.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTNote.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTNote.PRIRIMEX_Valuta = False
        Me.BTNote.Size = New System.Drawing.Size(420, 50)
        Me.BTNote.TabIndex = 12
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(12, 513)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 20)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "Note"
        '
        'BTCodiceArticolo
        '
        Me.BTCodiceArticolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTCodiceArticolo.Location = New System.Drawing.Point(172, 45)
        Me.BTCodiceArticolo.Name = "BTCodiceArticolo"
        Me.BTCodiceArticolo.PRIRIMEX_Decimali = 2
        Me.BTCodiceArticolo.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTCodiceArticolo.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTCodiceArticolo.PRIRIMEX_Valuta = False
        Me.BTCodiceArticolo.Size = New System.Drawing.Size(344, 21)
        Me.BTCodiceArticolo.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(12, 45)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(115, 20)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "Codice Articolo"
        '
        'DTProduzione
        '
        Me.DTProduzione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTProduzione.Location = New System.Drawing.Point(172, 148)
        Me.DTProduzione.Name = "DTProduzione"
        Me.DTProduzione.Size = New System.Drawing.Size(420, 21)
        Me.DTProduzione.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 148)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 20)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Data Produzione"
        '
        'BTCodiceLotto
        '
        Me.BTCodiceLotto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTCodiceLotto.Location = New System.Drawing.Point(172, 12)
        Me.BTCodiceLotto.Name = "BTCodiceLotto"
        Me.BTCodiceLotto.PRIRIMEX_Decimali = 2
        Me.BTCodiceLotto.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTCodiceLotto.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTCodiceLotto.PRIRIMEX_Valuta = False
        Me.BTCodiceLotto.ReadOnly = True
        Me.BTCodiceLotto.Size = New System.Drawing.Size(225, 21)
        Me.BTCodiceLotto.TabIndex = 97
        Me.BTCodiceLotto.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 180)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(124, 20)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Giorni scadenza"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 20)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Codice Lotto"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(12, 414)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(51, 20)
        Me.Label17.TabIndex = 110
        Me.Label17.Text = "Taglia"
        '
        'BTTaglia
        '
        Me.BTTaglia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTTaglia.Location = New System.Drawing.Point(172, 414)
        Me.BTTaglia.Name = "BTTaglia"
        Me.BTTaglia.PRIRIMEX_Decimali = 2
        Me.BTTaglia.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTTaglia.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTTaglia.PRIRIMEX_Valuta = False
        Me.BTTaglia.Size = New System.Drawing.Size(420, 21)
        Me.BTTaglia.TabIndex = 109
        '
        'frmADDLottoOUT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(615, 709)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmADDLottoOUT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nuovo Lotto (Uscita)"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnConferma As System.Windows.Forms.Button
    Friend WithEvents btnAssocia As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnCerca As System.Windows.Forms.Button
    Friend WithEvents BBArticolo As PRIRIMEXLibrary.BomboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents BTQuantita As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents BTPrezzo As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents BTColli As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents BTNote As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents BTCodiceArticolo As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DTProduzione As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BTCodiceLotto As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents BBTipologiaProduzione As PRIRIMEXLibrary.BomboBox
    Friend WithEvents BTNomeItaliano As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BTNomeLatino As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BTGlassatura As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BTTemperatura As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BTAdditivi As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents BTgg As System.Windows.Forms.TextBox
    Friend WithEvents chkChiuso As System.Windows.Forms.CheckBox
    Friend WithEvents BTPezzi As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnAiutoDT As System.Windows.Forms.Button
    Friend WithEvents btnDTappoggio As System.Windows.Forms.Button
    Friend WithEvents DTappoggio As System.Windows.Forms.DateTimePicker
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents BBScadenzaDecongelato As PRIRIMEXLibrary.BomboBox
    Friend WithEvents BTPrezzoEtichetta As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents BTTaglia As PRIRIMEXLibrary.BomboTextBox
End Class
