<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConvalidaOrdine
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEX1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConvalidaOrdine))
        Me.GridEX1 = New Janus.Windows.GridEX.GridEX
        Me.MovimentoOrdineBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DBGestioneProduzioneDataSet = New GestioneProduzione.DBGestioneProduzioneDataSet
        Me.ArticoliBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ArticoliTableAdapter = New GestioneProduzione.DBGestioneProduzioneDataSetTableAdapters.ArticoliTableAdapter
        Me.MovimentoOrdineTableAdapter = New GestioneProduzione.DBGestioneProduzioneDataSetTableAdapters.MovimentoOrdineTableAdapter
        Me.btnOK = New System.Windows.Forms.Button
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MovimentoOrdineBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBGestioneProduzioneDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArticoliBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridEX1
        '
        Me.GridEX1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridEX1.DataSource = Me.MovimentoOrdineBindingSource
        GridEX1_DesignTimeLayout.LayoutString = resources.GetString("GridEX1_DesignTimeLayout.LayoutString")
        Me.GridEX1.DesignTimeLayout = GridEX1_DesignTimeLayout
        Me.GridEX1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridEX1.Location = New System.Drawing.Point(12, 12)
        Me.GridEX1.Name = "GridEX1"
        Me.GridEX1.Size = New System.Drawing.Size(594, 412)
        Me.GridEX1.TabIndex = 0
        '
        'MovimentoOrdineBindingSource
        '
        Me.MovimentoOrdineBindingSource.DataMember = "MovimentoOrdine"
        Me.MovimentoOrdineBindingSource.DataSource = Me.DBGestioneProduzioneDataSet
        '
        'DBGestioneProduzioneDataSet
        '
        Me.DBGestioneProduzioneDataSet.DataSetName = "DBGestioneProduzioneDataSet"
        Me.DBGestioneProduzioneDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ArticoliBindingSource
        '
        Me.ArticoliBindingSource.DataMember = "Articoli"
        Me.ArticoliBindingSource.DataSource = Me.DBGestioneProduzioneDataSet
        '
        'ArticoliTableAdapter
        '
        Me.ArticoliTableAdapter.ClearBeforeFill = True
        '
        'MovimentoOrdineTableAdapter
        '
        Me.MovimentoOrdineTableAdapter.ClearBeforeFill = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(531, 430)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmConvalidaOrdine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(618, 455)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GridEX1)
        Me.Name = "frmConvalidaOrdine"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmConvalidaOrdine"
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MovimentoOrdineBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBGestioneProduzioneDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArticoliBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridEX1 As Janus.Windows.GridEX.GridEX
    Friend WithEvents DBGestioneProduzioneDataSet As GestioneProduzione.DBGestioneProduzioneDataSet
    Friend WithEvents ArticoliBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ArticoliTableAdapter As GestioneProduzione.DBGestioneProduzioneDataSetTableAdapters.ArticoliTableAdapter
    Friend WithEvents MovimentoOrdineBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MovimentoOrdineTableAdapter As GestioneProduzione.DBGestioneProduzioneDataSetTableAdapters.MovimentoOrdineTableAdapter
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
