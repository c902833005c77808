<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrasformazioniLotti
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridArticoli_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTrasformazioniLotti))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer
        Me.DataGridArticoli = New Janus.Windows.GridEX.GridEX
        Me.DbZalsarex1 = New Zalsarex.dbZalsarex
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.LottoTableAdapter = New Zalsarex.dbZalsarexTableAdapters.LottoTableAdapter
        Me.BindingSource2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.VwTrasfLottoArtTableAdapter = New Zalsarex.dbZalsarexTableAdapters.vwTrasfLottoArtTableAdapter
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        CType(Me.DataGridArticoli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DbZalsarex1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 497)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(900, 40)
        Me.Panel1.TabIndex = 0
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Location = New System.Drawing.Point(813, 8)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(75, 25)
        Me.btnAnnulla.TabIndex = 3
        Me.btnAnnulla.Text = "Chiudi"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ToolStripContainer1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(900, 497)
        Me.Panel2.TabIndex = 1
        '
        'ToolStripContainer1
        '
        Me.ToolStripContainer1.BottomToolStripPanelVisible = False
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.DataGridArticoli)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(900, 472)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.LeftToolStripPanelVisible = False
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.RightToolStripPanelVisible = False
        Me.ToolStripContainer1.Size = New System.Drawing.Size(900, 497)
        Me.ToolStripContainer1.TabIndex = 1
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Padding = New System.Windows.Forms.Padding(10)
        '
        'DataGridArticoli
        '
        Me.DataGridArticoli.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.DataGridArticoli.AlternatingColors = True
        Me.DataGridArticoli.DataMember = "Lotto"
        Me.DataGridArticoli.DataSource = Me.DbZalsarex1
        Me.DataGridArticoli.DefaultFilterRowComparison = Janus.Windows.GridEX.FilterConditionOperator.Contains
        DataGridArticoli_DesignTimeLayout.LayoutString = resources.GetString("DataGridArticoli_DesignTimeLayout.LayoutString")
        Me.DataGridArticoli.DesignTimeLayout = DataGridArticoli_DesignTimeLayout
        Me.DataGridArticoli.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridArticoli.FilterMode = Janus.Windows.GridEX.FilterMode.Manual
        Me.DataGridArticoli.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.AutoComplete
        Me.DataGridArticoli.GridLineStyle = Janus.Windows.GridEX.GridLineStyle.Solid
        Me.DataGridArticoli.Hierarchical = True
        Me.DataGridArticoli.Location = New System.Drawing.Point(0, 0)
        Me.DataGridArticoli.Name = "DataGridArticoli"
        Me.DataGridArticoli.Size = New System.Drawing.Size(900, 472)
        Me.DataGridArticoli.TabIndex = 1
        '
        'DbZalsarex1
        '
        Me.DbZalsarex1.DataSetName = "dbZalsarex"
        Me.DbZalsarex1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BindingSource1
        '
        Me.BindingSource1.DataMember = "Lotto"
        Me.BindingSource1.DataSource = Me.DbZalsarex1
        '
        'LottoTableAdapter
        '
        Me.LottoTableAdapter.ClearBeforeFill = True
        '
        'BindingSource2
        '
        Me.BindingSource2.DataMember = "vwTrasfLottoArt"
        Me.BindingSource2.DataSource = Me.DbZalsarex1
        '
        'VwTrasfLottoArtTableAdapter
        '
        Me.VwTrasfLottoArtTableAdapter.ClearBeforeFill = True
        '
        'frmTrasformazioniLotti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 537)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmTrasformazioniLotti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Trasformazioni dei  Lotti"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        CType(Me.DataGridArticoli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbZalsarex1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents DataGridArticoli As Janus.Windows.GridEX.GridEX
    Friend WithEvents DbZalsarex1 As Zalsarex.dbZalsarex
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents LottoTableAdapter As Zalsarex.dbZalsarexTableAdapters.LottoTableAdapter
    Friend WithEvents BindingSource2 As System.Windows.Forms.BindingSource
    Friend WithEvents VwTrasfLottoArtTableAdapter As Zalsarex.dbZalsarexTableAdapters.vwTrasfLottoArtTableAdapter
End Class
