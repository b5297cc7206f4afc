<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssociaLotti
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnSu = New System.Windows.Forms.Button
        Me.btnGiu = New System.Windows.Forms.Button
        Me.btnAggiungi = New System.Windows.Forms.Button
        Me.btnRimuovi = New System.Windows.Forms.Button
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.DBGLottiIN = New System.Windows.Forms.DataGridView
        Me.Panel1.SuspendLayout()
        CType(Me.DBGLottiIN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Controls.Add(Me.btnSu)
        Me.Panel1.Controls.Add(Me.btnGiu)
        Me.Panel1.Controls.Add(Me.btnAggiungi)
        Me.Panel1.Controls.Add(Me.btnRimuovi)
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 353)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(767, 40)
        Me.Panel1.TabIndex = 0
        '
        'btnSu
        '
        Me.btnSu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSu.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSu.Location = New System.Drawing.Point(364, 8)
        Me.btnSu.Name = "btnSu"
        Me.btnSu.Size = New System.Drawing.Size(60, 25)
        Me.btnSu.TabIndex = 3
        Me.btnSu.Text = "Su"
        Me.btnSu.UseVisualStyleBackColor = True
        '
        'btnGiu
        '
        Me.btnGiu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGiu.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGiu.Location = New System.Drawing.Point(430, 8)
        Me.btnGiu.Name = "btnGiu"
        Me.btnGiu.Size = New System.Drawing.Size(60, 25)
        Me.btnGiu.TabIndex = 4
        Me.btnGiu.Text = "Giù"
        Me.btnGiu.UseVisualStyleBackColor = True
        '
        'btnAggiungi
        '
        Me.btnAggiungi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAggiungi.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggiungi.Location = New System.Drawing.Point(496, 8)
        Me.btnAggiungi.Name = "btnAggiungi"
        Me.btnAggiungi.Size = New System.Drawing.Size(90, 25)
        Me.btnAggiungi.TabIndex = 0
        Me.btnAggiungi.Text = "Aggiungi"
        Me.btnAggiungi.UseVisualStyleBackColor = True
        '
        'btnRimuovi
        '
        Me.btnRimuovi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRimuovi.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRimuovi.Location = New System.Drawing.Point(592, 8)
        Me.btnRimuovi.Name = "btnRimuovi"
        Me.btnRimuovi.Size = New System.Drawing.Size(90, 25)
        Me.btnRimuovi.TabIndex = 1
        Me.btnRimuovi.Text = "Rimuovi"
        Me.btnRimuovi.UseVisualStyleBackColor = True
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnnulla.Location = New System.Drawing.Point(688, 8)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(72, 25)
        Me.btnAnnulla.TabIndex = 2
        Me.btnAnnulla.Text = "Chiudi"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'DBGLottiIN
        '
        Me.DBGLottiIN.AllowUserToAddRows = False
        Me.DBGLottiIN.AllowUserToDeleteRows = False
        Me.DBGLottiIN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DBGLottiIN.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DBGLottiIN.Location = New System.Drawing.Point(12, 12)
        Me.DBGLottiIN.MultiSelect = False
        Me.DBGLottiIN.Name = "DBGLottiIN"
        Me.DBGLottiIN.ReadOnly = True
        Me.DBGLottiIN.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DBGLottiIN.Size = New System.Drawing.Size(743, 329)
        Me.DBGLottiIN.TabIndex = 1
        '
        'frmAssociaLotti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(767, 393)
        Me.Controls.Add(Me.DBGLottiIN)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmAssociaLotti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lotti in ingresso associati"
        Me.Panel1.ResumeLayout(False)
        CType(Me.DBGLottiIN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSu As System.Windows.Forms.Button
    Friend WithEvents btnGiu As System.Windows.Forms.Button
    Friend WithEvents btnAggiungi As System.Windows.Forms.Button
    Friend WithEvents btnRimuovi As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents DBGLottiIN As System.Windows.Forms.DataGridView
End Class
