<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExpPlanet
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GRDProduzione_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExpPlanet))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.btnDuplica = New System.Windows.Forms.Button
        Me.GRDProduzione = New Janus.Windows.GridEX.GridEX
        Me.ProduzionePlanetBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DBGestioneProduzioneDataSet = New GestioneProduzione.DBGestioneProduzioneDataSet
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnEsci = New System.Windows.Forms.Button
        Me.btnEsporta = New System.Windows.Forms.Button
        Me.btnApplica = New System.Windows.Forms.Button
        Me.TipologiaProduzioneTableAdapter = New GestioneProduzione.DBGestioneProduzioneDataSetTableAdapters.TipologiaProduzioneTableAdapter
        Me.LineaProduzioneTableAdapter = New GestioneProduzione.DBGestioneProduzioneDataSetTableAdapters.LineaProduzioneTableAdapter
        Me.EtichettaCartoneTableAdapter = New GestioneProduzione.DBGestioneProduzioneDataSetTableAdapters.EtichettaCartoneTableAdapter
        Me.ConfezioneTableAdapter = New GestioneProduzione.DBGestioneProduzioneDataSetTableAdapters.ConfezioneTableAdapter
        Me.ProduzionePlanetTableAdapter = New GestioneProduzione.DBGestioneProduzioneDataSetTableAdapters.ProduzionePlanetTableAdapter
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.GRDProduzione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProduzionePlanetBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBGestioneProduzioneDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 87.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnDuplica, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GRDProduzione, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BindingNavigator1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnEsci, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnEsporta, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnApplica, 2, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 94.95327!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.046729!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(996, 535)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnDuplica
        '
        Me.btnDuplica.Location = New System.Drawing.Point(675, 510)
        Me.btnDuplica.Name = "btnDuplica"
        Me.btnDuplica.Size = New System.Drawing.Size(73, 22)
        Me.btnDuplica.TabIndex = 5
        Me.btnDuplica.Text = "Duplica"
        Me.btnDuplica.UseVisualStyleBackColor = True
        '
        'GRDProduzione
        '
        Me.GRDProduzione.ColumnAutoSizeMode = Janus.Windows.GridEX.ColumnAutoSizeMode.DataCellsWithHeaders
        Me.TableLayoutPanel1.SetColumnSpan(Me.GRDProduzione, 5)
        Me.GRDProduzione.DataSource = Me.ProduzionePlanetBindingSource
        GRDProduzione_DesignTimeLayout.LayoutString = resources.GetString("GRDProduzione_DesignTimeLayout.LayoutString")
        Me.GRDProduzione.DesignTimeLayout = GRDProduzione_DesignTimeLayout
        Me.GRDProduzione.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GRDProduzione.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.GRDProduzione.Location = New System.Drawing.Point(3, 3)
        Me.GRDProduzione.Name = "GRDProduzione"
        Me.GRDProduzione.Size = New System.Drawing.Size(990, 501)
        Me.GRDProduzione.TabIndex = 0
        '
        'ProduzionePlanetBindingSource
        '
        Me.ProduzionePlanetBindingSource.DataMember = "ProduzionePlanet"
        Me.ProduzionePlanetBindingSource.DataSource = Me.DBGestioneProduzioneDataSet
        '
        'DBGestioneProduzioneDataSet
        '
        Me.DBGestioneProduzioneDataSet.DataSetName = "DBGestioneProduzioneDataSet"
        Me.DBGestioneProduzioneDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.BindingSource = Me.ProduzionePlanetBindingSource
        Me.BindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.BindingNavigator1.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorDeleteItem})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 507)
        Me.BindingNavigator1.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.BindingNavigator1.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.BindingNavigator1.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.BindingNavigator1.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Me.BindingNavigatorPositionItem
        Me.BindingNavigator1.Size = New System.Drawing.Size(672, 25)
        Me.BindingNavigator1.TabIndex = 2
        Me.BindingNavigator1.Text = "BindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(34, 22)
        Me.BindingNavigatorCountItem.Text = "di {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Numero totale di elementi"
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.Text = "Elimina"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Sposta in prima posizione"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Sposta indietro"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Posizione"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 21)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Posizione corrente"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Sposta avanti"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Sposta in ultima posizione"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnEsci
        '
        Me.btnEsci.Location = New System.Drawing.Point(912, 510)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(75, 22)
        Me.btnEsci.TabIndex = 1
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'btnEsporta
        '
        Me.btnEsporta.Location = New System.Drawing.Point(833, 510)
        Me.btnEsporta.Name = "btnEsporta"
        Me.btnEsporta.Size = New System.Drawing.Size(73, 22)
        Me.btnEsporta.TabIndex = 3
        Me.btnEsporta.Text = "Esporta"
        Me.btnEsporta.UseVisualStyleBackColor = True
        '
        'btnApplica
        '
        Me.btnApplica.Location = New System.Drawing.Point(754, 510)
        Me.btnApplica.Name = "btnApplica"
        Me.btnApplica.Size = New System.Drawing.Size(73, 22)
        Me.btnApplica.TabIndex = 4
        Me.btnApplica.Text = "Applica"
        Me.btnApplica.UseVisualStyleBackColor = True
        '
        'TipologiaProduzioneTableAdapter
        '
        Me.TipologiaProduzioneTableAdapter.ClearBeforeFill = True
        '
        'LineaProduzioneTableAdapter
        '
        Me.LineaProduzioneTableAdapter.ClearBeforeFill = True
        '
        'EtichettaCartoneTableAdapter
        '
        Me.EtichettaCartoneTableAdapter.ClearBeforeFill = True
        '
        'ConfezioneTableAdapter
        '
        Me.ConfezioneTableAdapter.ClearBeforeFill = True
        '
        'ProduzionePlanetTableAdapter
        '
        Me.ProduzionePlanetTableAdapter.ClearBeforeFill = True
        '
        'frmExpPlanet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(996, 535)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "frmExpPlanet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Esportazione Dati Planet"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.GRDProduzione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProduzionePlanetBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBGestioneProduzioneDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GRDProduzione As Janus.Windows.GridEX.GridEX
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents btnEsporta As System.Windows.Forms.Button
    Friend WithEvents btnDuplica As System.Windows.Forms.Button
    Friend WithEvents DBGestioneProduzioneDataSet As GestioneProduzione.DBGestioneProduzioneDataSet
    Friend WithEvents TipologiaProduzioneTableAdapter As GestioneProduzione.DBGestioneProduzioneDataSetTableAdapters.TipologiaProduzioneTableAdapter
    Friend WithEvents LineaProduzioneTableAdapter As GestioneProduzione.DBGestioneProduzioneDataSetTableAdapters.LineaProduzioneTableAdapter
    Friend WithEvents EtichettaCartoneTableAdapter As GestioneProduzione.DBGestioneProduzioneDataSetTableAdapters.EtichettaCartoneTableAdapter
    Friend WithEvents ConfezioneTableAdapter As GestioneProduzione.DBGestioneProduzioneDataSetTableAdapters.ConfezioneTableAdapter
    Friend WithEvents ProduzionePlanetBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ProduzionePlanetTableAdapter As GestioneProduzione.DBGestioneProduzioneDataSetTableAdapters.ProduzionePlanetTableAdapter
End Class
