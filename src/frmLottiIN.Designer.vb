<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLottiIN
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnStampaLottiIN = New System.Windows.Forms.Button
        Me.btnNuovaLavorazione = New System.Windows.Forms.Button
        Me.btnEtichetta = New System.Windows.Forms.Button
        Me.btnNuovoDa = New System.Windows.Forms.Button
        Me.btnCancella = New System.Windows.Forms.Button
        Me.btnModifica = New System.Windows.Forms.Button
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnNuovo = New System.Windows.Forms.Button
        Me.DBGLottiIN = New System.Windows.Forms.DataGridView
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.TSLCodiceLottoIN = New System.Windows.Forms.ToolStripLabel
        Me.TSDescrizioneArticolo = New System.Windows.Forms.ToolStripTextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        CType(Me.DBGLottiIN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.btnStampaLottiIN)
        Me.Panel1.Controls.Add(Me.btnNuovaLavorazione)
        Me.Panel1.Controls.Add(Me.btnEtichetta)
        Me.Panel1.Controls.Add(Me.btnNuovoDa)
        Me.Panel1.Controls.Add(Me.btnCancella)
        Me.Panel1.Controls.Add(Me.btnModifica)
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Controls.Add(Me.btnNuovo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 491)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(868, 40)
        Me.Panel1.TabIndex = 5
        '
        'btnStampaLottiIN
        '
        Me.btnStampaLottiIN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStampaLottiIN.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampaLottiIN.Location = New System.Drawing.Point(152, 8)
        Me.btnStampaLottiIN.Name = "btnStampaLottiIN"
        Me.btnStampaLottiIN.Size = New System.Drawing.Size(98, 25)
        Me.btnStampaLottiIN.TabIndex = 6
        Me.btnStampaLottiIN.Text = "Stampa"
        Me.btnStampaLottiIN.UseVisualStyleBackColor = True
        '
        'btnNuovaLavorazione
        '
        Me.btnNuovaLavorazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNuovaLavorazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovaLavorazione.Location = New System.Drawing.Point(256, 8)
        Me.btnNuovaLavorazione.Name = "btnNuovaLavorazione"
        Me.btnNuovaLavorazione.Size = New System.Drawing.Size(95, 25)
        Me.btnNuovaLavorazione.TabIndex = 5
        Me.btnNuovaLavorazione.Text = "Nuova Lav."
        Me.btnNuovaLavorazione.UseVisualStyleBackColor = True
        '
        'btnEtichetta
        '
        Me.btnEtichetta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEtichetta.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEtichetta.Location = New System.Drawing.Point(357, 8)
        Me.btnEtichetta.Name = "btnEtichetta"
        Me.btnEtichetta.Size = New System.Drawing.Size(81, 25)
        Me.btnEtichetta.TabIndex = 0
        Me.btnEtichetta.Text = "Etichetta"
        Me.btnEtichetta.UseVisualStyleBackColor = True
        '
        'btnNuovoDa
        '
        Me.btnNuovoDa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNuovoDa.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovoDa.Location = New System.Drawing.Point(606, 8)
        Me.btnNuovoDa.Name = "btnNuovoDa"
        Me.btnNuovoDa.Size = New System.Drawing.Size(93, 25)
        Me.btnNuovoDa.TabIndex = 4
        Me.btnNuovoDa.Text = "Nuovo da"
        Me.btnNuovoDa.UseVisualStyleBackColor = True
        '
        'btnCancella
        '
        Me.btnCancella.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancella.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancella.Location = New System.Drawing.Point(444, 8)
        Me.btnCancella.Name = "btnCancella"
        Me.btnCancella.Size = New System.Drawing.Size(75, 25)
        Me.btnCancella.TabIndex = 3
        Me.btnCancella.Text = "Cancella"
        Me.btnCancella.UseVisualStyleBackColor = True
        '
        'btnModifica
        '
        Me.btnModifica.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnModifica.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModifica.Location = New System.Drawing.Point(525, 8)
        Me.btnModifica.Name = "btnModifica"
        Me.btnModifica.Size = New System.Drawing.Size(75, 25)
        Me.btnModifica.TabIndex = 2
        Me.btnModifica.Text = "Modifica"
        Me.btnModifica.UseVisualStyleBackColor = True
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnnulla.Location = New System.Drawing.Point(786, 8)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(75, 25)
        Me.btnAnnulla.TabIndex = 0
        Me.btnAnnulla.Text = "Chiudi"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'btnNuovo
        '
        Me.btnNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNuovo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovo.Location = New System.Drawing.Point(705, 8)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(75, 25)
        Me.btnNuovo.TabIndex = 1
        Me.btnNuovo.Text = "Nuovo"
        Me.btnNuovo.UseVisualStyleBackColor = True
        '
        'DBGLottiIN
        '
        Me.DBGLottiIN.AllowUserToAddRows = False
        Me.DBGLottiIN.AllowUserToDeleteRows = False
        Me.DBGLottiIN.AllowUserToOrderColumns = True
        Me.DBGLottiIN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DBGLottiIN.DefaultCellStyle = DataGridViewCellStyle1
        Me.DBGLottiIN.Location = New System.Drawing.Point(12, 40)
        Me.DBGLottiIN.MultiSelect = False
        Me.DBGLottiIN.Name = "DBGLottiIN"
        Me.DBGLottiIN.ReadOnly = True
        ' Mono keeps rows at their default height whatever the cell font, which hides 12 pt text.
        Me.DBGLottiIN.RowTemplate.Height = 28
        Me.DBGLottiIN.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DBGLottiIN.Size = New System.Drawing.Size(844, 435)
        Me.DBGLottiIN.TabIndex = 6
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSLCodiceLottoIN, Me.TSDescrizioneArticolo})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(868, 25)
        Me.ToolStrip1.TabIndex = 68
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSLCodiceLottoIN
        '
        Me.TSLCodiceLottoIN.Name = "TSLCodiceLottoIN"
        Me.TSLCodiceLottoIN.Size = New System.Drawing.Size(190, 22)
        Me.TSLCodiceLottoIN.Text = "Filtro Descrizione Articolo"
        '
        'TSDescrizioneArticolo
        '
        Me.TSDescrizioneArticolo.Name = "TSDescrizioneArticolo"
        Me.TSDescrizioneArticolo.Size = New System.Drawing.Size(100, 25)
        ' Mono sizes a ToolStripTextBox to its text: the minimum keeps the empty box visible.
        Me.TSDescrizioneArticolo.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(12, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(134, 25)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Vendita diretta"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmLottiIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(868, 531)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.DBGLottiIN)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmLottiIN"
        Me.Text = "Lotti in ingresso"
        Me.Panel1.ResumeLayout(False)
        CType(Me.DBGLottiIN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents DBGLottiIN As System.Windows.Forms.DataGridView
    Friend WithEvents btnModifica As System.Windows.Forms.Button
    Friend WithEvents btnCancella As System.Windows.Forms.Button
    Friend WithEvents btnNuovoDa As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSLCodiceLottoIN As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TSDescrizioneArticolo As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnEtichetta As System.Windows.Forms.Button
    Friend WithEvents btnNuovaLavorazione As System.Windows.Forms.Button
    Friend WithEvents btnStampaLottiIN As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
