<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOpzioniStampaGiacenze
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabProduzione = New System.Windows.Forms.TabPage()
        Me.chkQtaZero = New System.Windows.Forms.CheckBox()
        Me.rdbLotti = New System.Windows.Forms.RadioButton()
        Me.rdbArticoli = New System.Windows.Forms.RadioButton()
        Me.btnStampa = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabProduzione.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabProduzione)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(191, 185)
        Me.TabControl1.TabIndex = 0
        '
        'TabProduzione
        '
        Me.TabProduzione.Controls.Add(Me.chkQtaZero)
        Me.TabProduzione.Controls.Add(Me.rdbLotti)
        Me.TabProduzione.Controls.Add(Me.rdbArticoli)
        Me.TabProduzione.Controls.Add(Me.btnStampa)
        Me.TabProduzione.Location = New System.Drawing.Point(4, 22)
        Me.TabProduzione.Name = "TabProduzione"
        Me.TabProduzione.Padding = New System.Windows.Forms.Padding(3)
        Me.TabProduzione.Size = New System.Drawing.Size(183, 159)
        Me.TabProduzione.TabIndex = 0
        Me.TabProduzione.Text = "Giacenze"
        Me.TabProduzione.UseVisualStyleBackColor = True
        '
        'chkQtaZero
        '
        Me.chkQtaZero.AutoSize = True
        Me.chkQtaZero.Location = New System.Drawing.Point(20, 75)
        Me.chkQtaZero.Name = "chkQtaZero"
        Me.chkQtaZero.Size = New System.Drawing.Size(131, 17)
        Me.chkQtaZero.TabIndex = 4
        Me.chkQtaZero.Text = "Escludi giacenze nulle"
        Me.chkQtaZero.UseVisualStyleBackColor = True
        '
        'rdbLotti
        '
        Me.rdbLotti.AutoSize = True
        Me.rdbLotti.Location = New System.Drawing.Point(106, 25)
        Me.rdbLotti.Name = "rdbLotti"
        Me.rdbLotti.Size = New System.Drawing.Size(45, 17)
        Me.rdbLotti.TabIndex = 3
        Me.rdbLotti.TabStop = True
        Me.rdbLotti.Text = "Lotti"
        Me.rdbLotti.UseVisualStyleBackColor = True
        '
        'rdbArticoli
        '
        Me.rdbArticoli.AutoSize = True
        Me.rdbArticoli.Location = New System.Drawing.Point(20, 25)
        Me.rdbArticoli.Name = "rdbArticoli"
        Me.rdbArticoli.Size = New System.Drawing.Size(56, 17)
        Me.rdbArticoli.TabIndex = 2
        Me.rdbArticoli.TabStop = True
        Me.rdbArticoli.Text = "Articoli"
        Me.rdbArticoli.UseVisualStyleBackColor = True
        '
        'btnStampa
        '
        Me.btnStampa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStampa.Location = New System.Drawing.Point(96, 126)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(75, 23)
        Me.btnStampa.TabIndex = 1
        Me.btnStampa.Text = "Stampa"
        Me.btnStampa.UseVisualStyleBackColor = True
        '
        'frmOpzioniStampaGiacenze
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(215, 209)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmOpzioniStampaGiacenze"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opzioni di stampa"
        Me.TopMost = True
        Me.TabControl1.ResumeLayout(False)
        Me.TabProduzione.ResumeLayout(False)
        Me.TabProduzione.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabProduzione As System.Windows.Forms.TabPage
    Friend WithEvents btnStampa As System.Windows.Forms.Button
    Friend WithEvents rdbLotti As System.Windows.Forms.RadioButton
    Friend WithEvents rdbArticoli As System.Windows.Forms.RadioButton
    Friend WithEvents chkQtaZero As System.Windows.Forms.CheckBox
End Class
