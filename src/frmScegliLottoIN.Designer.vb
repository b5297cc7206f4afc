<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScegliLottoIN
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
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnConferma = New System.Windows.Forms.Button
        Me.DBGLottiIN = New System.Windows.Forms.DataGridView
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.TSLDescrizioneArticolo = New System.Windows.Forms.ToolStripLabel
        Me.TSDescrizioneArticolo = New System.Windows.Forms.ToolStripTextBox
        Me.Panel1.SuspendLayout()
        CType(Me.DBGLottiIN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Controls.Add(Me.btnConferma)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 403)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(922, 40)
        Me.Panel1.TabIndex = 0
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnnulla.Location = New System.Drawing.Point(843, 8)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(72, 25)
        Me.btnAnnulla.TabIndex = 1
        Me.btnAnnulla.Text = "Chiudi"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'btnConferma
        '
        Me.btnConferma.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConferma.Location = New System.Drawing.Point(745, 8)
        Me.btnConferma.Name = "btnConferma"
        Me.btnConferma.Size = New System.Drawing.Size(92, 25)
        Me.btnConferma.TabIndex = 0
        Me.btnConferma.Text = "Conferma"
        Me.btnConferma.UseVisualStyleBackColor = True
        '
        'DBGLottiIN
        '
        Me.DBGLottiIN.AllowUserToAddRows = False
        Me.DBGLottiIN.AllowUserToDeleteRows = False
        Me.DBGLottiIN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DBGLottiIN.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DBGLottiIN.Location = New System.Drawing.Point(12, 34)
        Me.DBGLottiIN.MultiSelect = False
        Me.DBGLottiIN.Name = "DBGLottiIN"
        Me.DBGLottiIN.ReadOnly = True
        Me.DBGLottiIN.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DBGLottiIN.Size = New System.Drawing.Size(898, 354)
        Me.DBGLottiIN.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSLDescrizioneArticolo, Me.TSDescrizioneArticolo})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(922, 26)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSLDescrizioneArticolo
        '
        Me.TSLDescrizioneArticolo.Name = "TSLDescrizioneArticolo"
        Me.TSLDescrizioneArticolo.Size = New System.Drawing.Size(190, 23)
        Me.TSLDescrizioneArticolo.Text = "Filtro Descrizione Articolo"
        '
        'TSDescrizioneArticolo
        '
        Me.TSDescrizioneArticolo.Name = "TSDescrizioneArticolo"
        Me.TSDescrizioneArticolo.Size = New System.Drawing.Size(100, 26)
        ' Mono sizes a ToolStripTextBox to its text: the minimum keeps the empty box visible.
        Me.TSDescrizioneArticolo.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        '
        'frmScegliLottoIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(922, 443)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.DBGLottiIN)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmScegliLottoIN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scelta Lotto (Ingresso)"
        Me.Panel1.ResumeLayout(False)
        CType(Me.DBGLottiIN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnConferma As System.Windows.Forms.Button
    Friend WithEvents DBGLottiIN As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSLDescrizioneArticolo As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TSDescrizioneArticolo As System.Windows.Forms.ToolStripTextBox
End Class
