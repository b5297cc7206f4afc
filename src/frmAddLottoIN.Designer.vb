<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddLottoIN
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddLottoIN))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.chkAbilitaDataCongelamento = New System.Windows.Forms.CheckBox
        Me.btnAiutoDT = New System.Windows.Forms.Button
        Me.btnDTappoggio = New System.Windows.Forms.Button
        Me.DTappoggio = New System.Windows.Forms.DateTimePicker
        Me.chkChiuso = New System.Windows.Forms.CheckBox
        Me.BTgg = New System.Windows.Forms.TextBox
        Me.BTCongelante = New PRIRIMEXLibrary.BomboTextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.DTCongelamento = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel
        Me.BBNomeLatino = New PRIRIMEXLibrary.BomboBox
        Me.BBNomeItaliano = New PRIRIMEXLibrary.BomboBox
        Me.BBTaglia = New PRIRIMEXLibrary.BomboBox
        Me.BBFornitore = New PRIRIMEXLibrary.BomboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.BTCodiceFornitore = New PRIRIMEXLibrary.BomboTextBox
        Me.Label17 = New System.Windows.Forms.Label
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
        Me.BTNomeVariante = New PRIRIMEXLibrary.BomboTextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.BTDDTFornitore = New PRIRIMEXLibrary.BomboTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.DTArrivo = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel
        Me.BBTipoCongelamento = New PRIRIMEXLibrary.BomboBox
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel
        Me.BBMetodoCattura = New PRIRIMEXLibrary.BomboBox
        Me.BTLottoFornitore = New PRIRIMEXLibrary.BomboTextBox
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.BBZonaFAO = New PRIRIMEXLibrary.BomboBox
        Me.BBPaeseOrigine = New PRIRIMEXLibrary.BomboBox
        Me.BBStatoFisico = New PRIRIMEXLibrary.BomboBox
        Me.BTCodiceLotto = New PRIRIMEXLibrary.BomboTextBox
        Me.BBFinitura = New PRIRIMEXLibrary.BomboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnConferma = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.BTAdditivi = New PRIRIMEXLibrary.BomboTextBox
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.BTAdditivi)
        Me.Panel2.Controls.Add(Me.chkAbilitaDataCongelamento)
        Me.Panel2.Controls.Add(Me.btnAiutoDT)
        Me.Panel2.Controls.Add(Me.btnDTappoggio)
        Me.Panel2.Controls.Add(Me.DTappoggio)
        Me.Panel2.Controls.Add(Me.chkChiuso)
        Me.Panel2.Controls.Add(Me.BTgg)
        Me.Panel2.Controls.Add(Me.BTCongelante)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.DTCongelamento)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.LinkLabel7)
        Me.Panel2.Controls.Add(Me.BBNomeLatino)
        Me.Panel2.Controls.Add(Me.BBNomeItaliano)
        Me.Panel2.Controls.Add(Me.BBTaglia)
        Me.Panel2.Controls.Add(Me.BBFornitore)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.BTCodiceFornitore)
        Me.Panel2.Controls.Add(Me.Label17)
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
        Me.Panel2.Controls.Add(Me.BTNomeVariante)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.BTDDTFornitore)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.DTArrivo)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.LinkLabel6)
        Me.Panel2.Controls.Add(Me.BBTipoCongelamento)
        Me.Panel2.Controls.Add(Me.LinkLabel5)
        Me.Panel2.Controls.Add(Me.BBMetodoCattura)
        Me.Panel2.Controls.Add(Me.BTLottoFornitore)
        Me.Panel2.Controls.Add(Me.LinkLabel4)
        Me.Panel2.Controls.Add(Me.LinkLabel3)
        Me.Panel2.Controls.Add(Me.LinkLabel2)
        Me.Panel2.Controls.Add(Me.LinkLabel1)
        Me.Panel2.Controls.Add(Me.BBZonaFAO)
        Me.Panel2.Controls.Add(Me.BBPaeseOrigine)
        Me.Panel2.Controls.Add(Me.BBStatoFisico)
        Me.Panel2.Controls.Add(Me.BTCodiceLotto)
        Me.Panel2.Controls.Add(Me.BBFinitura)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(947, 606)
        Me.Panel2.TabIndex = 0
        '
        'chkAbilitaDataCongelamento
        '
        Me.chkAbilitaDataCongelamento.AutoSize = True
        Me.chkAbilitaDataCongelamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAbilitaDataCongelamento.Location = New System.Drawing.Point(609, 336)
        Me.chkAbilitaDataCongelamento.Name = "chkAbilitaDataCongelamento"
        Me.chkAbilitaDataCongelamento.Size = New System.Drawing.Size(15, 14)
        Me.chkAbilitaDataCongelamento.TabIndex = 55
        Me.chkAbilitaDataCongelamento.UseVisualStyleBackColor = True
        '
        'btnAiutoDT
        '
        Me.btnAiutoDT.Location = New System.Drawing.Point(675, 361)
        Me.btnAiutoDT.Name = "btnAiutoDT"
        Me.btnAiutoDT.Size = New System.Drawing.Size(25, 21)
        Me.btnAiutoDT.TabIndex = 54
        Me.btnAiutoDT.Text = "..."
        Me.btnAiutoDT.UseVisualStyleBackColor = True
        '
        'btnDTappoggio
        '
        Me.btnDTappoggio.Location = New System.Drawing.Point(865, 361)
        Me.btnDTappoggio.Name = "btnDTappoggio"
        Me.btnDTappoggio.Size = New System.Drawing.Size(48, 21)
        Me.btnDTappoggio.TabIndex = 53
        Me.btnDTappoggio.Text = "OK"
        Me.btnDTappoggio.UseVisualStyleBackColor = True
        Me.btnDTappoggio.Visible = False
        '
        'DTappoggio
        '
        Me.DTappoggio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTappoggio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTappoggio.Location = New System.Drawing.Point(706, 361)
        Me.DTappoggio.Name = "DTappoggio"
        Me.DTappoggio.Size = New System.Drawing.Size(153, 21)
        Me.DTappoggio.TabIndex = 52
        Me.DTappoggio.Visible = False
        '
        'chkChiuso
        '
        Me.chkChiuso.AutoSize = True
        Me.chkChiuso.Location = New System.Drawing.Point(353, 33)
        Me.chkChiuso.Name = "chkChiuso"
        Me.chkChiuso.Size = New System.Drawing.Size(64, 19)
        Me.chkChiuso.TabIndex = 51
        Me.chkChiuso.Text = "Chiuso"
        Me.chkChiuso.UseVisualStyleBackColor = True
        '
        'BTgg
        '
        Me.BTgg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTgg.Location = New System.Drawing.Point(609, 361)
        Me.BTgg.Name = "BTgg"
        Me.BTgg.Size = New System.Drawing.Size(58, 21)
        Me.BTgg.TabIndex = 21
        '
        'BTCongelante
        '
        Me.BTCongelante.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTCongelante.Location = New System.Drawing.Point(135, 331)
        Me.BTCongelante.Name = "BTCongelante"
        Me.BTCongelante.PRIRIMEX_Decimali = 2
        Me.BTCongelante.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTCongelante.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTCongelante.PRIRIMEX_Valuta = False
        Me.BTCongelante.Size = New System.Drawing.Size(306, 21)
        Me.BTCongelante.TabIndex = 18
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(12, 334)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(91, 20)
        Me.Label18.TabIndex = 39
        Me.Label18.Text = "Congelante"
        '
        'DTCongelamento
        '
        Me.DTCongelamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTCongelamento.Location = New System.Drawing.Point(635, 329)
        Me.DTCongelamento.Name = "DTCongelamento"
        Me.DTCongelamento.Size = New System.Drawing.Size(278, 21)
        Me.DTCongelamento.TabIndex = 19
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(455, 332)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(152, 20)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "Data Congelamento"
        '
        'LinkLabel7
        '
        Me.LinkLabel7.AutoSize = True
        Me.LinkLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel7.Location = New System.Drawing.Point(455, 164)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Size = New System.Drawing.Size(51, 20)
        Me.LinkLabel7.TabIndex = 28
        Me.LinkLabel7.TabStop = True
        Me.LinkLabel7.Text = "Taglia"
        '
        'BBNomeLatino
        '
        Me.BBNomeLatino.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.BBNomeLatino.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.BBNomeLatino.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BBNomeLatino.FormattingEnabled = True
        Me.BBNomeLatino.Location = New System.Drawing.Point(609, 93)
        Me.BBNomeLatino.Name = "BBNomeLatino"
        Me.BBNomeLatino.PRIRIMEX_Chiave = Nothing
        Me.BBNomeLatino.PRIRIMEX_GetValore = False
        Me.BBNomeLatino.PRIRIMEX_MascheraModifica = ""
        Me.BBNomeLatino.PRIRIMEX_NomeCampoID = "ID"
        Me.BBNomeLatino.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BBNomeLatino.PRIRIMEX_SQL = "SELECT NomeItaliano AS ID, NomeLatino AS Descrizione FROM Nomi ORDER BY NomeLatino" & _
            ""
        Me.BBNomeLatino.PRIRIMEX_SQLfrmModifica = ""
        Me.BBNomeLatino.PRIRIMEX_Tabella = True
        Me.BBNomeLatino.PRIRIMEX_ValoreVuoto = True
        Me.BBNomeLatino.Size = New System.Drawing.Size(304, 23)
        Me.BBNomeLatino.TabIndex = 4
        '
        'BBNomeItaliano
        '
        Me.BBNomeItaliano.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.BBNomeItaliano.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.BBNomeItaliano.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BBNomeItaliano.FormattingEnabled = True
        Me.BBNomeItaliano.Location = New System.Drawing.Point(135, 92)
        Me.BBNomeItaliano.Name = "BBNomeItaliano"
        Me.BBNomeItaliano.PRIRIMEX_Chiave = Nothing
        Me.BBNomeItaliano.PRIRIMEX_GetValore = False
        Me.BBNomeItaliano.PRIRIMEX_MascheraModifica = ""
        Me.BBNomeItaliano.PRIRIMEX_NomeCampoID = "ID"
        Me.BBNomeItaliano.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BBNomeItaliano.PRIRIMEX_SQL = "SELECT NomeLatino AS ID, NomeItaliano AS Descrizione FROM Nomi ORDER BY NomeItali" & _
            "ano"
        Me.BBNomeItaliano.PRIRIMEX_SQLfrmModifica = ""
        Me.BBNomeItaliano.PRIRIMEX_Tabella = True
        Me.BBNomeItaliano.PRIRIMEX_ValoreVuoto = True
        Me.BBNomeItaliano.Size = New System.Drawing.Size(306, 23)
        Me.BBNomeItaliano.TabIndex = 3
        '
        'BBTaglia
        '
        Me.BBTaglia.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.BBTaglia.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.BBTaglia.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.BBTaglia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BBTaglia.FormattingEnabled = True
        Me.BBTaglia.Location = New System.Drawing.Point(609, 161)
        Me.BBTaglia.Name = "BBTaglia"
        Me.BBTaglia.PRIRIMEX_Chiave = "Taglia"
        Me.BBTaglia.PRIRIMEX_GetValore = False
        Me.BBTaglia.PRIRIMEX_MascheraModifica = "ID"
        Me.BBTaglia.PRIRIMEX_NomeCampoID = "ID"
        Me.BBTaglia.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BBTaglia.PRIRIMEX_SQL = Nothing
        Me.BBTaglia.PRIRIMEX_SQLfrmModifica = "SELECT ID, Chiave, Descrizione FROM Desvar WHERE Chiave = 'Taglia'"
        Me.BBTaglia.PRIRIMEX_Tabella = False
        Me.BBTaglia.PRIRIMEX_ValoreVuoto = False
        Me.BBTaglia.Size = New System.Drawing.Size(304, 23)
        Me.BBTaglia.TabIndex = 8
        '
        'BBFornitore
        '
        Me.BBFornitore.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.BBFornitore.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.BBFornitore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BBFornitore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BBFornitore.FormattingEnabled = True
        Me.BBFornitore.ItemHeight = 15
        Me.BBFornitore.Location = New System.Drawing.Point(609, 263)
        Me.BBFornitore.Name = "BBFornitore"
        Me.BBFornitore.PRIRIMEX_Chiave = Nothing
        Me.BBFornitore.PRIRIMEX_GetValore = True
        Me.BBFornitore.PRIRIMEX_MascheraModifica = ""
        Me.BBFornitore.PRIRIMEX_NomeCampoID = "ID"
        Me.BBFornitore.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BBFornitore.PRIRIMEX_SQL = "SELECT ID, Descrizione FROM  Fornitori ORDER BY Descrizione"
        Me.BBFornitore.PRIRIMEX_SQLfrmModifica = ""
        Me.BBFornitore.PRIRIMEX_Tabella = True
        Me.BBFornitore.PRIRIMEX_ValoreVuoto = True
        Me.BBFornitore.Size = New System.Drawing.Size(304, 23)
        Me.BBFornitore.TabIndex = 15
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.Resources.lente1
        Me.Button1.Location = New System.Drawing.Point(411, 265)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 21)
        Me.Button1.TabIndex = 14
        Me.Button1.UseVisualStyleBackColor = True
        '
        'BTCodiceFornitore
        '
        Me.BTCodiceFornitore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTCodiceFornitore.Location = New System.Drawing.Point(135, 265)
        Me.BTCodiceFornitore.Name = "BTCodiceFornitore"
        Me.BTCodiceFornitore.PRIRIMEX_Decimali = 2
        Me.BTCodiceFornitore.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTCodiceFornitore.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTCodiceFornitore.PRIRIMEX_Valuta = False
        Me.BTCodiceFornitore.Size = New System.Drawing.Size(270, 21)
        Me.BTCodiceFornitore.TabIndex = 13
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(11, 268)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(126, 20)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "Codice Fornitore"
        '
        'btnCerca
        '
        Me.btnCerca.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCerca.Image = CType(resources.GetObject("btnCerca.Image"), System.Drawing.Image)
        Me.btnCerca.Location = New System.Drawing.Point(411, 59)
        Me.btnCerca.Name = "btnCerca"
        Me.btnCerca.Size = New System.Drawing.Size(30, 21)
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
        Me.BBArticolo.Location = New System.Drawing.Point(609, 59)
        Me.BBArticolo.Name = "BBArticolo"
        Me.BBArticolo.PRIRIMEX_Chiave = Nothing
        Me.BBArticolo.PRIRIMEX_GetValore = True
        Me.BBArticolo.PRIRIMEX_MascheraModifica = ""
        Me.BBArticolo.PRIRIMEX_NomeCampoID = "ID"
        Me.BBArticolo.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BBArticolo.PRIRIMEX_SQL = "SELECT ID, Descrizione FROM Articoli WHERE Natura = 22413314 ORDER BY Descrizione"
        Me.BBArticolo.PRIRIMEX_SQLfrmModifica = ""
        Me.BBArticolo.PRIRIMEX_Tabella = True
        Me.BBArticolo.PRIRIMEX_ValoreVuoto = True
        Me.BBArticolo.Size = New System.Drawing.Size(304, 23)
        Me.BBArticolo.TabIndex = 2
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(455, 62)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(62, 20)
        Me.Label16.TabIndex = 44
        Me.Label16.Text = "Articolo"
        '
        'BTQuantita
        '
        Me.BTQuantita.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTQuantita.Location = New System.Drawing.Point(135, 397)
        Me.BTQuantita.Name = "BTQuantita"
        Me.BTQuantita.PRIRIMEX_Decimali = 3
        Me.BTQuantita.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTQuantita.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTQuantita.PRIRIMEX_Valuta = True
        Me.BTQuantita.Size = New System.Drawing.Size(306, 21)
        Me.BTQuantita.TabIndex = 22
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(12, 399)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 20)
        Me.Label15.TabIndex = 41
        Me.Label15.Text = "Peso"
        '
        'BTPrezzo
        '
        Me.BTPrezzo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTPrezzo.Location = New System.Drawing.Point(609, 393)
        Me.BTPrezzo.Name = "BTPrezzo"
        Me.BTPrezzo.PRIRIMEX_Decimali = 2
        Me.BTPrezzo.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTPrezzo.PRIRIMEX_SeparatoreMigliaia = True
        Me.BTPrezzo.PRIRIMEX_Valuta = True
        Me.BTPrezzo.Size = New System.Drawing.Size(304, 21)
        Me.BTPrezzo.TabIndex = 23
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(455, 396)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 20)
        Me.Label14.TabIndex = 50
        Me.Label14.Text = "Prezzo"
        '
        'BTColli
        '
        Me.BTColli.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTColli.Location = New System.Drawing.Point(135, 430)
        Me.BTColli.Name = "BTColli"
        Me.BTColli.PRIRIMEX_Decimali = 2
        Me.BTColli.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTColli.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTColli.PRIRIMEX_Valuta = True
        Me.BTColli.Size = New System.Drawing.Size(306, 21)
        Me.BTColli.TabIndex = 24
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 433)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 20)
        Me.Label13.TabIndex = 42
        Me.Label13.Text = "Colli"
        '
        'BTNote
        '
        Me.BTNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTNote.Location = New System.Drawing.Point(135, 463)
        Me.BTNote.Multiline = True
        Me.BTNote.Name = "BTNote"
        Me.BTNote.PRIRIMEX_Decimali = 2
        Me.BTNote.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTNote.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTNote.PRIRIMEX_Valuta = False
        Me.BTNote.Size = New System.Drawing.Size(778, 117)
        Me.BTNote.TabIndex = 25
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(12, 466)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 20)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "Note"
        '
        'BTCodiceArticolo
        '
        Me.BTCodiceArticolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTCodiceArticolo.Location = New System.Drawing.Point(135, 59)
        Me.BTCodiceArticolo.Name = "BTCodiceArticolo"
        Me.BTCodiceArticolo.PRIRIMEX_Decimali = 2
        Me.BTCodiceArticolo.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTCodiceArticolo.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTCodiceArticolo.PRIRIMEX_Valuta = False
        Me.BTCodiceArticolo.Size = New System.Drawing.Size(270, 21)
        Me.BTCodiceArticolo.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(11, 62)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(115, 20)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "Codice Articolo"
        '
        'BTNomeVariante
        '
        Me.BTNomeVariante.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTNomeVariante.Location = New System.Drawing.Point(135, 127)
        Me.BTNomeVariante.Name = "BTNomeVariante"
        Me.BTNomeVariante.PRIRIMEX_Decimali = 2
        Me.BTNomeVariante.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTNomeVariante.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTNomeVariante.PRIRIMEX_Valuta = False
        Me.BTNomeVariante.Size = New System.Drawing.Size(306, 21)
        Me.BTNomeVariante.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 130)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(115, 20)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "Variante Nome"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(455, 266)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 20)
        Me.Label8.TabIndex = 46
        Me.Label8.Text = "Fornitore"
        '
        'BTDDTFornitore
        '
        Me.BTDDTFornitore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTDDTFornitore.Location = New System.Drawing.Point(135, 298)
        Me.BTDDTFornitore.Name = "BTDDTFornitore"
        Me.BTDDTFornitore.PRIRIMEX_Decimali = 2
        Me.BTDDTFornitore.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTDDTFornitore.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTDDTFornitore.PRIRIMEX_Valuta = False
        Me.BTDDTFornitore.Size = New System.Drawing.Size(306, 21)
        Me.BTDDTFornitore.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 301)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 20)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "DDT Fornitore"
        '
        'DTArrivo
        '
        Me.DTArrivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTArrivo.Location = New System.Drawing.Point(135, 364)
        Me.DTArrivo.Name = "DTArrivo"
        Me.DTArrivo.Size = New System.Drawing.Size(306, 21)
        Me.DTArrivo.TabIndex = 20
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(11, 367)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 20)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Data Arrivo"
        '
        'LinkLabel6
        '
        Me.LinkLabel6.AutoSize = True
        Me.LinkLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel6.Location = New System.Drawing.Point(455, 198)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Size = New System.Drawing.Size(147, 20)
        Me.LinkLabel6.TabIndex = 30
        Me.LinkLabel6.TabStop = True
        Me.LinkLabel6.Text = "Tipo Congelamento"
        '
        'BBTipoCongelamento
        '
        Me.BBTipoCongelamento.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.BBTipoCongelamento.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.BBTipoCongelamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BBTipoCongelamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BBTipoCongelamento.FormattingEnabled = True
        Me.BBTipoCongelamento.Location = New System.Drawing.Point(609, 195)
        Me.BBTipoCongelamento.Name = "BBTipoCongelamento"
        Me.BBTipoCongelamento.PRIRIMEX_Chiave = "TipoCongelamento"
        Me.BBTipoCongelamento.PRIRIMEX_GetValore = False
        Me.BBTipoCongelamento.PRIRIMEX_MascheraModifica = "ID"
        Me.BBTipoCongelamento.PRIRIMEX_NomeCampoID = "ID"
        Me.BBTipoCongelamento.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BBTipoCongelamento.PRIRIMEX_SQL = Nothing
        Me.BBTipoCongelamento.PRIRIMEX_SQLfrmModifica = "SELECT ID, Chiave, Descrizione FROM Desvar WHERE Chiave = 'TipoCongelamento'"
        Me.BBTipoCongelamento.PRIRIMEX_Tabella = False
        Me.BBTipoCongelamento.PRIRIMEX_ValoreVuoto = True
        Me.BBTipoCongelamento.Size = New System.Drawing.Size(304, 23)
        Me.BBTipoCongelamento.TabIndex = 10
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel5.Location = New System.Drawing.Point(455, 130)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(120, 20)
        Me.LinkLabel5.TabIndex = 26
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "Metodo Cattura"
        '
        'BBMetodoCattura
        '
        Me.BBMetodoCattura.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.BBMetodoCattura.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.BBMetodoCattura.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.BBMetodoCattura.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BBMetodoCattura.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BBMetodoCattura.FormattingEnabled = True
        Me.BBMetodoCattura.Location = New System.Drawing.Point(609, 127)
        Me.BBMetodoCattura.Name = "BBMetodoCattura"
        Me.BBMetodoCattura.PRIRIMEX_Chiave = "MetodoCattura"
        Me.BBMetodoCattura.PRIRIMEX_GetValore = False
        Me.BBMetodoCattura.PRIRIMEX_MascheraModifica = "ID"
        Me.BBMetodoCattura.PRIRIMEX_NomeCampoID = "ID"
        Me.BBMetodoCattura.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BBMetodoCattura.PRIRIMEX_SQL = Nothing
        Me.BBMetodoCattura.PRIRIMEX_SQLfrmModifica = "SELECT ID, Chiave, Descrizione FROM Desvar WHERE Chiave = 'MetodoCattura'"
        Me.BBMetodoCattura.PRIRIMEX_Tabella = False
        Me.BBMetodoCattura.PRIRIMEX_ValoreVuoto = True
        Me.BBMetodoCattura.Size = New System.Drawing.Size(304, 23)
        Me.BBMetodoCattura.TabIndex = 6
        '
        'BTLottoFornitore
        '
        Me.BTLottoFornitore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTLottoFornitore.Location = New System.Drawing.Point(609, 297)
        Me.BTLottoFornitore.Name = "BTLottoFornitore"
        Me.BTLottoFornitore.PRIRIMEX_Decimali = 2
        Me.BTLottoFornitore.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTLottoFornitore.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTLottoFornitore.PRIRIMEX_Valuta = False
        Me.BTLottoFornitore.Size = New System.Drawing.Size(304, 21)
        Me.BTLottoFornitore.TabIndex = 17
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel4.Location = New System.Drawing.Point(455, 232)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(83, 20)
        Me.LinkLabel4.TabIndex = 32
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Zona FAO"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.Location = New System.Drawing.Point(11, 233)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(108, 20)
        Me.LinkLabel3.TabIndex = 31
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Paese Origine"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(12, 198)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(93, 20)
        Me.LinkLabel2.TabIndex = 29
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Stato Fisico"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(12, 163)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(62, 20)
        Me.LinkLabel1.TabIndex = 27
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Finitura"
        '
        'BBZonaFAO
        '
        Me.BBZonaFAO.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.BBZonaFAO.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.BBZonaFAO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BBZonaFAO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BBZonaFAO.FormattingEnabled = True
        Me.BBZonaFAO.Location = New System.Drawing.Point(609, 229)
        Me.BBZonaFAO.Name = "BBZonaFAO"
        Me.BBZonaFAO.PRIRIMEX_Chiave = "ZonaFAO"
        Me.BBZonaFAO.PRIRIMEX_GetValore = False
        Me.BBZonaFAO.PRIRIMEX_MascheraModifica = "ID"
        Me.BBZonaFAO.PRIRIMEX_NomeCampoID = "ID"
        Me.BBZonaFAO.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BBZonaFAO.PRIRIMEX_SQL = Nothing
        Me.BBZonaFAO.PRIRIMEX_SQLfrmModifica = "SELECT ID, Chiave, Descrizione FROM Desvar WHERE Chiave = 'ZonaFao'"
        Me.BBZonaFAO.PRIRIMEX_Tabella = False
        Me.BBZonaFAO.PRIRIMEX_ValoreVuoto = True
        Me.BBZonaFAO.Size = New System.Drawing.Size(304, 23)
        Me.BBZonaFAO.TabIndex = 12
        '
        'BBPaeseOrigine
        '
        Me.BBPaeseOrigine.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.BBPaeseOrigine.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.BBPaeseOrigine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BBPaeseOrigine.FormattingEnabled = True
        Me.BBPaeseOrigine.Location = New System.Drawing.Point(135, 230)
        Me.BBPaeseOrigine.Name = "BBPaeseOrigine"
        Me.BBPaeseOrigine.PRIRIMEX_Chiave = "NAZIONE"
        Me.BBPaeseOrigine.PRIRIMEX_GetValore = False
        Me.BBPaeseOrigine.PRIRIMEX_MascheraModifica = "ID"
        Me.BBPaeseOrigine.PRIRIMEX_NomeCampoID = "ID"
        Me.BBPaeseOrigine.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BBPaeseOrigine.PRIRIMEX_SQL = Nothing
        Me.BBPaeseOrigine.PRIRIMEX_SQLfrmModifica = "SELECT ID, Chiave, Descrizione FROM Desvar WHERE Chiave = 'NAZIONE'"
        Me.BBPaeseOrigine.PRIRIMEX_Tabella = False
        Me.BBPaeseOrigine.PRIRIMEX_ValoreVuoto = True
        Me.BBPaeseOrigine.Size = New System.Drawing.Size(306, 23)
        Me.BBPaeseOrigine.TabIndex = 11
        '
        'BBStatoFisico
        '
        Me.BBStatoFisico.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.BBStatoFisico.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.BBStatoFisico.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BBStatoFisico.FormattingEnabled = True
        Me.BBStatoFisico.Location = New System.Drawing.Point(135, 195)
        Me.BBStatoFisico.Name = "BBStatoFisico"
        Me.BBStatoFisico.PRIRIMEX_Chiave = "StatoFisico"
        Me.BBStatoFisico.PRIRIMEX_GetValore = False
        Me.BBStatoFisico.PRIRIMEX_MascheraModifica = "ID"
        Me.BBStatoFisico.PRIRIMEX_NomeCampoID = "ID"
        Me.BBStatoFisico.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BBStatoFisico.PRIRIMEX_SQL = Nothing
        Me.BBStatoFisico.PRIRIMEX_SQLfrmModifica = "SELECT ID, Chiave, Descrizione FROM Desvar WHERE Chiave = 'StatoFisico'"
        Me.BBStatoFisico.PRIRIMEX_Tabella = False
        Me.BBStatoFisico.PRIRIMEX_ValoreVuoto = True
        Me.BBStatoFisico.Size = New System.Drawing.Size(306, 23)
        Me.BBStatoFisico.TabIndex = 9
        '
        'BTCodiceLotto
        '
        Me.BTCodiceLotto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTCodiceLotto.Location = New System.Drawing.Point(135, 26)
        Me.BTCodiceLotto.Name = "BTCodiceLotto"
        Me.BTCodiceLotto.PRIRIMEX_Decimali = 2
        Me.BTCodiceLotto.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTCodiceLotto.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTCodiceLotto.PRIRIMEX_Valuta = False
        Me.BTCodiceLotto.ReadOnly = True
        Me.BTCodiceLotto.Size = New System.Drawing.Size(185, 21)
        Me.BTCodiceLotto.TabIndex = 0
        Me.BTCodiceLotto.TabStop = False
        '
        'BBFinitura
        '
        Me.BBFinitura.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.BBFinitura.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.BBFinitura.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.BBFinitura.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BBFinitura.FormattingEnabled = True
        Me.BBFinitura.Location = New System.Drawing.Point(135, 160)
        Me.BBFinitura.Name = "BBFinitura"
        Me.BBFinitura.PRIRIMEX_Chiave = "Finitura"
        Me.BBFinitura.PRIRIMEX_GetValore = False
        Me.BBFinitura.PRIRIMEX_MascheraModifica = "ID"
        Me.BBFinitura.PRIRIMEX_NomeCampoID = "ID"
        Me.BBFinitura.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BBFinitura.PRIRIMEX_SQL = Nothing
        Me.BBFinitura.PRIRIMEX_SQLfrmModifica = "SELECT ID,  Chiave, Descrizione FROM Desvar WHERE Chiave = 'Finitura'"
        Me.BBFinitura.PRIRIMEX_Tabella = False
        Me.BBFinitura.PRIRIMEX_ValoreVuoto = True
        Me.BBFinitura.Size = New System.Drawing.Size(306, 23)
        Me.BBFinitura.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(455, 364)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(124, 20)
        Me.Label10.TabIndex = 49
        Me.Label10.Text = "Giorni scadenza"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(455, 300)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(114, 20)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = "Lotto Fornitore"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(455, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 20)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "Nome Latino"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 20)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Nome Italiano"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 20)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Codice Lotto"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Controls.Add(Me.btnConferma)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 606)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(947, 40)
        Me.Panel1.TabIndex = 0
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnnulla.Location = New System.Drawing.Point(865, 8)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(75, 25)
        Me.btnAnnulla.TabIndex = 1
        Me.btnAnnulla.Text = "Chiudi"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'btnConferma
        '
        Me.btnConferma.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConferma.Location = New System.Drawing.Point(772, 8)
        Me.btnConferma.Name = "btnConferma"
        Me.btnConferma.Size = New System.Drawing.Size(87, 25)
        Me.btnConferma.TabIndex = 0
        Me.btnConferma.Text = "Conferma"
        Me.btnConferma.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(455, 430)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 20)
        Me.Label19.TabIndex = 57
        Me.Label19.Text = "Additivi"
        '
        'BTAdditivi
        '
        Me.BTAdditivi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTAdditivi.Location = New System.Drawing.Point(609, 430)
        Me.BTAdditivi.Name = "BTAdditivi"
        Me.BTAdditivi.PRIRIMEX_Decimali = 2
        Me.BTAdditivi.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTAdditivi.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTAdditivi.PRIRIMEX_Valuta = False
        Me.BTAdditivi.Size = New System.Drawing.Size(304, 21)
        Me.BTAdditivi.TabIndex = 56
        '
        'frmAddLottoIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(947, 646)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmAddLottoIN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nuovo Lotto (entrata)"
        Me.TopMost = True
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnConferma As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents BBFinitura As PRIRIMEXLibrary.BomboBox
    Friend WithEvents BBZonaFAO As PRIRIMEXLibrary.BomboBox
    Friend WithEvents BBPaeseOrigine As PRIRIMEXLibrary.BomboBox
    Friend WithEvents BBStatoFisico As PRIRIMEXLibrary.BomboBox
    Friend WithEvents BTCodiceLotto As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents BTLottoFornitore As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents BBTipoCongelamento As PRIRIMEXLibrary.BomboBox
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents BBMetodoCattura As PRIRIMEXLibrary.BomboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BTDDTFornitore As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DTArrivo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BTNomeVariante As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BTCodiceArticolo As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents BTQuantita As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents BTPrezzo As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents BTColli As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents BTNote As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents BBArticolo As PRIRIMEXLibrary.BomboBox
    Friend WithEvents btnCerca As System.Windows.Forms.Button
    Friend WithEvents BBFornitore As PRIRIMEXLibrary.BomboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents BTCodiceFornitore As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents BBTaglia As PRIRIMEXLibrary.BomboBox
    Friend WithEvents BBNomeLatino As PRIRIMEXLibrary.BomboBox
    Friend WithEvents BBNomeItaliano As PRIRIMEXLibrary.BomboBox
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents BTCongelante As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents DTCongelamento As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BTgg As System.Windows.Forms.TextBox
    Friend WithEvents chkChiuso As System.Windows.Forms.CheckBox
    Friend WithEvents DTappoggio As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnAiutoDT As System.Windows.Forms.Button
    Friend WithEvents btnDTappoggio As System.Windows.Forms.Button
    Friend WithEvents chkAbilitaDataCongelamento As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents BTAdditivi As PRIRIMEXLibrary.BomboTextBox
End Class
