<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddMovimenti
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnConferma = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.rbtCarico = New System.Windows.Forms.RadioButton
        Me.rbtScarico = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.BTQuantitaPrelevata = New PRIRIMEXLibrary.BomboTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.DTMovimento = New System.Windows.Forms.DateTimePicker
        Me.Label15 = New System.Windows.Forms.Label
        Me.BTCodiceLotto = New PRIRIMEXLibrary.BomboTextBox
        Me.chkReso = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Controls.Add(Me.btnConferma)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 245)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(472, 40)
        Me.Panel1.TabIndex = 0
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnnulla.Location = New System.Drawing.Point(390, 6)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(75, 26)
        Me.btnAnnulla.TabIndex = 1
        Me.btnAnnulla.Text = "Chiudi"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'btnConferma
        '
        Me.btnConferma.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConferma.Location = New System.Drawing.Point(294, 6)
        Me.btnConferma.Name = "btnConferma"
        Me.btnConferma.Size = New System.Drawing.Size(90, 26)
        Me.btnConferma.TabIndex = 0
        Me.btnConferma.Text = "Conferma"
        Me.btnConferma.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Controls.Add(Me.chkReso)
        Me.Panel2.Controls.Add(Me.rbtCarico)
        Me.Panel2.Controls.Add(Me.rbtScarico)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.BTQuantitaPrelevata)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.DTMovimento)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.BTCodiceLotto)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(472, 245)
        Me.Panel2.TabIndex = 0
        '
        'rbtCarico
        '
        Me.rbtCarico.AutoSize = True
        Me.rbtCarico.Checked = True
        Me.rbtCarico.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtCarico.Location = New System.Drawing.Point(126, 84)
        Me.rbtCarico.Name = "rbtCarico"
        Me.rbtCarico.Size = New System.Drawing.Size(95, 24)
        Me.rbtCarico.TabIndex = 1
        Me.rbtCarico.TabStop = True
        Me.rbtCarico.Text = "(+) Carico"
        Me.rbtCarico.UseVisualStyleBackColor = True
        '
        'rbtScarico
        '
        Me.rbtScarico.AutoSize = True
        Me.rbtScarico.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtScarico.Location = New System.Drawing.Point(236, 84)
        Me.rbtScarico.Name = "rbtScarico"
        Me.rbtScarico.Size = New System.Drawing.Size(99, 24)
        Me.rbtScarico.TabIndex = 2
        Me.rbtScarico.Text = "(-) Scarico"
        Me.rbtScarico.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(21, 176)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 20)
        Me.Label5.TabIndex = 87
        Me.Label5.Text = "Data"
        '
        'BTQuantitaPrelevata
        '
        Me.BTQuantitaPrelevata.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTQuantitaPrelevata.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTQuantitaPrelevata.Location = New System.Drawing.Point(126, 123)
        Me.BTQuantitaPrelevata.Name = "BTQuantitaPrelevata"
        Me.BTQuantitaPrelevata.PRIRIMEX_Decimali = 3
        Me.BTQuantitaPrelevata.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTQuantitaPrelevata.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTQuantitaPrelevata.PRIRIMEX_Valuta = True
        Me.BTQuantitaPrelevata.Size = New System.Drawing.Size(326, 26)
        Me.BTQuantitaPrelevata.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(21, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 20)
        Me.Label1.TabIndex = 85
        Me.Label1.Text = "Codice Lotto"
        '
        'DTMovimento
        '
        Me.DTMovimento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DTMovimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTMovimento.Location = New System.Drawing.Point(126, 173)
        Me.DTMovimento.Name = "DTMovimento"
        Me.DTMovimento.Size = New System.Drawing.Size(326, 26)
        Me.DTMovimento.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(21, 126)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 20)
        Me.Label15.TabIndex = 86
        Me.Label15.Text = "Quantità"
        '
        'BTCodiceLotto
        '
        Me.BTCodiceLotto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTCodiceLotto.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTCodiceLotto.Location = New System.Drawing.Point(126, 40)
        Me.BTCodiceLotto.Name = "BTCodiceLotto"
        Me.BTCodiceLotto.PRIRIMEX_Decimali = 2
        Me.BTCodiceLotto.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTCodiceLotto.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTCodiceLotto.PRIRIMEX_Valuta = False
        Me.BTCodiceLotto.Size = New System.Drawing.Size(326, 26)
        Me.BTCodiceLotto.TabIndex = 0
        '
        'chkReso
        '
        Me.chkReso.AutoSize = True
        Me.chkReso.Location = New System.Drawing.Point(401, 89)
        Me.chkReso.Name = "chkReso"
        Me.chkReso.Size = New System.Drawing.Size(51, 17)
        Me.chkReso.TabIndex = 88
        Me.chkReso.Text = "Reso"
        Me.chkReso.UseVisualStyleBackColor = True
        '
        'frmAddMovimenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(472, 285)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmAddMovimenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Movimenti"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnConferma As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DTMovimento As System.Windows.Forms.DateTimePicker
    Friend WithEvents BTCodiceLotto As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents rbtCarico As System.Windows.Forms.RadioButton
    Friend WithEvents rbtScarico As System.Windows.Forms.RadioButton
    Friend WithEvents BTQuantitaPrelevata As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkReso As System.Windows.Forms.CheckBox
End Class
