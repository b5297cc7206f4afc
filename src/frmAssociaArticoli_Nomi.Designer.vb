<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssociaArticoli_Nomi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssociaArticoli_Nomi))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnAssocia = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnCercaNomeLatino = New System.Windows.Forms.Button
        Me.BTNomeLatino = New PRIRIMEXLibrary.BomboTextBox
        Me.btnCercaNomeItaliano = New System.Windows.Forms.Button
        Me.BTNomeItaliano = New PRIRIMEXLibrary.BomboTextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.BTDescrizioneArticolo = New PRIRIMEXLibrary.BomboTextBox
        Me.btnCercaArticolo = New System.Windows.Forms.Button
        Me.BTCodiceArticolo = New PRIRIMEXLibrary.BomboTextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Controls.Add(Me.btnAssocia)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 259)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(480, 40)
        Me.Panel1.TabIndex = 1
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnnulla.Location = New System.Drawing.Point(398, 8)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(75, 25)
        Me.btnAnnulla.TabIndex = 1
        Me.btnAnnulla.Text = "Chiudi"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'btnAssocia
        '
        Me.btnAssocia.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAssocia.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAssocia.Location = New System.Drawing.Point(305, 8)
        Me.btnAssocia.Name = "btnAssocia"
        Me.btnAssocia.Size = New System.Drawing.Size(87, 25)
        Me.btnAssocia.TabIndex = 0
        Me.btnAssocia.Text = "Associa"
        Me.btnAssocia.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Controls.Add(Me.btnCercaNomeLatino)
        Me.Panel2.Controls.Add(Me.BTNomeLatino)
        Me.Panel2.Controls.Add(Me.btnCercaNomeItaliano)
        Me.Panel2.Controls.Add(Me.BTNomeItaliano)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.BTDescrizioneArticolo)
        Me.Panel2.Controls.Add(Me.btnCercaArticolo)
        Me.Panel2.Controls.Add(Me.BTCodiceArticolo)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(480, 259)
        Me.Panel2.TabIndex = 2
        '
        'btnCercaNomeLatino
        '
        Me.btnCercaNomeLatino.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCercaNomeLatino.Image = CType(resources.GetObject("btnCercaNomeLatino.Image"), System.Drawing.Image)
        Me.btnCercaNomeLatino.Location = New System.Drawing.Point(417, 178)
        Me.btnCercaNomeLatino.Name = "btnCercaNomeLatino"
        Me.btnCercaNomeLatino.Size = New System.Drawing.Size(20, 26)
        Me.btnCercaNomeLatino.TabIndex = 52
        Me.btnCercaNomeLatino.UseVisualStyleBackColor = True
        '
        'BTNomeLatino
        '
        Me.BTNomeLatino.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTNomeLatino.Location = New System.Drawing.Point(160, 178)
        Me.BTNomeLatino.Name = "BTNomeLatino"
        Me.BTNomeLatino.PRIRIMEX_Decimali = 2
        Me.BTNomeLatino.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTNomeLatino.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTNomeLatino.PRIRIMEX_Valuta = False
        Me.BTNomeLatino.Size = New System.Drawing.Size(260, 26)
        Me.BTNomeLatino.TabIndex = 51
        '
        'btnCercaNomeItaliano
        '
        Me.btnCercaNomeItaliano.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCercaNomeItaliano.Image = CType(resources.GetObject("btnCercaNomeItaliano.Image"), System.Drawing.Image)
        Me.btnCercaNomeItaliano.Location = New System.Drawing.Point(417, 134)
        Me.btnCercaNomeItaliano.Name = "btnCercaNomeItaliano"
        Me.btnCercaNomeItaliano.Size = New System.Drawing.Size(20, 26)
        Me.btnCercaNomeItaliano.TabIndex = 50
        Me.btnCercaNomeItaliano.UseVisualStyleBackColor = True
        '
        'BTNomeItaliano
        '
        Me.BTNomeItaliano.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTNomeItaliano.Location = New System.Drawing.Point(160, 134)
        Me.BTNomeItaliano.Name = "BTNomeItaliano"
        Me.BTNomeItaliano.PRIRIMEX_Decimali = 2
        Me.BTNomeItaliano.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTNomeItaliano.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTNomeItaliano.PRIRIMEX_Valuta = False
        Me.BTNomeItaliano.Size = New System.Drawing.Size(260, 26)
        Me.BTNomeItaliano.TabIndex = 49
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(37, 92)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(107, 20)
        Me.Label16.TabIndex = 47
        Me.Label16.Text = "Desc. Articolo"
        '
        'BTDescrizioneArticolo
        '
        Me.BTDescrizioneArticolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTDescrizioneArticolo.Location = New System.Drawing.Point(160, 89)
        Me.BTDescrizioneArticolo.Name = "BTDescrizioneArticolo"
        Me.BTDescrizioneArticolo.PRIRIMEX_Decimali = 2
        Me.BTDescrizioneArticolo.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTDescrizioneArticolo.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTDescrizioneArticolo.PRIRIMEX_Valuta = False
        Me.BTDescrizioneArticolo.Size = New System.Drawing.Size(277, 26)
        Me.BTDescrizioneArticolo.TabIndex = 46
        '
        'btnCercaArticolo
        '
        Me.btnCercaArticolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCercaArticolo.Image = CType(resources.GetObject("btnCercaArticolo.Image"), System.Drawing.Image)
        Me.btnCercaArticolo.Location = New System.Drawing.Point(417, 47)
        Me.btnCercaArticolo.Name = "btnCercaArticolo"
        Me.btnCercaArticolo.Size = New System.Drawing.Size(20, 26)
        Me.btnCercaArticolo.TabIndex = 1
        Me.btnCercaArticolo.UseVisualStyleBackColor = True
        '
        'BTCodiceArticolo
        '
        Me.BTCodiceArticolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTCodiceArticolo.Location = New System.Drawing.Point(160, 47)
        Me.BTCodiceArticolo.Name = "BTCodiceArticolo"
        Me.BTCodiceArticolo.PRIRIMEX_Decimali = 2
        Me.BTCodiceArticolo.PRIRIMEX_RifNomeCampoTabella = Nothing
        Me.BTCodiceArticolo.PRIRIMEX_SeparatoreMigliaia = False
        Me.BTCodiceArticolo.PRIRIMEX_Valuta = False
        Me.BTCodiceArticolo.Size = New System.Drawing.Size(260, 26)
        Me.BTCodiceArticolo.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(36, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(115, 20)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "Codice Articolo"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(37, 181)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 20)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "Nome Latino"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(37, 137)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 20)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Nome Italiano"
        '
        'frmAssociaArticoli_Nomi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 299)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmAssociaArticoli_Nomi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Associa Nomi ad Articoli"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnAssocia As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnCercaArticolo As System.Windows.Forms.Button
    Friend WithEvents BTCodiceArticolo As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents BTDescrizioneArticolo As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents btnCercaNomeLatino As System.Windows.Forms.Button
    Friend WithEvents BTNomeLatino As PRIRIMEXLibrary.BomboTextBox
    Friend WithEvents btnCercaNomeItaliano As System.Windows.Forms.Button
    Friend WithEvents BTNomeItaliano As PRIRIMEXLibrary.BomboTextBox
End Class
