<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLotti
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
        Me.components = New System.ComponentModel.Container()
        Dim Scheme1 As Janus.Windows.Common.JanusColorScheme = New Janus.Windows.Common.JanusColorScheme()
        Dim DataGridArticoli_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLotti))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnAnnulla = New Janus.Windows.EditControls.UIButton()
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.btnNuovo = New Janus.Windows.EditControls.UIButton()
        Me.btnModifica = New Janus.Windows.EditControls.UIButton()
        Me.btnCancella = New Janus.Windows.EditControls.UIButton()
        Me.btnAggiorna = New System.Windows.Forms.Button()
        Me.chkLottiNonEsauriti = New Janus.Windows.EditControls.UICheckBox()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.chkProdottiFiniti = New Janus.Windows.EditControls.UICheckBox()
        Me.chkSemilavorati = New Janus.Windows.EditControls.UICheckBox()
        Me.chkMateriePrime = New Janus.Windows.EditControls.UICheckBox()
        Me.DataGridArticoli = New Janus.Windows.GridEX.GridEX()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.DbZalsarex1 = New Zalsarex.dbZalsarex()
        Me.BindingSource2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.LottoTableAdapter = New Zalsarex.dbZalsarexTableAdapters.LottoTableAdapter()
        Me.VwTrasfLottoArtTableAdapter = New Zalsarex.dbZalsarexTableAdapters.vwTrasfLottoArtTableAdapter()
        Me.grdEsporta = New Janus.Windows.GridEX.Export.GridEXExporter(Me.components)
        Me.btnEsporta = New Janus.Windows.EditControls.UIButton()
        Me.saveDialogXSL = New System.Windows.Forms.SaveFileDialog()
        Me.Panel1.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.DataGridArticoli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.DbZalsarex1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Controls.Add(Me.btnEsporta)
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Controls.Add(Me.btnNuovo)
        Me.Panel1.Controls.Add(Me.btnModifica)
        Me.Panel1.Controls.Add(Me.btnCancella)
        Me.Panel1.Controls.Add(Me.btnAggiorna)
        Me.Panel1.Controls.Add(Me.chkLottiNonEsauriti)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 570)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1555, 74)
        Me.Panel1.TabIndex = 0
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Location = New System.Drawing.Point(1427, 7)
        Me.btnAnnulla.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(112, 59)
        Me.btnAnnulla.TabIndex = 94
        Me.btnAnnulla.Text = "Chiudi"
        Me.btnAnnulla.VisualStyleManager = Me.VisualStyleManager1
        '
        'VisualStyleManager1
        '
        Scheme1.HighlightTextColor = System.Drawing.SystemColors.HighlightText
        Scheme1.Name = "Scheme0"
        Scheme1.OfficeCustomColor = System.Drawing.Color.Empty
        Me.VisualStyleManager1.ColorSchemes.Add(Scheme1)
        Me.VisualStyleManager1.DefaultColorScheme = "Scheme0"
        '
        'btnNuovo
        '
        Me.btnNuovo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNuovo.Location = New System.Drawing.Point(1307, 7)
        Me.btnNuovo.Margin = New System.Windows.Forms.Padding(4)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(112, 59)
        Me.btnNuovo.TabIndex = 93
        Me.btnNuovo.Text = "Nuovo"
        Me.btnNuovo.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnModifica
        '
        Me.btnModifica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnModifica.Location = New System.Drawing.Point(1187, 7)
        Me.btnModifica.Margin = New System.Windows.Forms.Padding(4)
        Me.btnModifica.Name = "btnModifica"
        Me.btnModifica.Size = New System.Drawing.Size(112, 59)
        Me.btnModifica.TabIndex = 92
        Me.btnModifica.Text = "Modifica"
        Me.btnModifica.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnCancella
        '
        Me.btnCancella.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancella.Location = New System.Drawing.Point(1067, 7)
        Me.btnCancella.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCancella.Name = "btnCancella"
        Me.btnCancella.Size = New System.Drawing.Size(112, 59)
        Me.btnCancella.TabIndex = 91
        Me.btnCancella.Text = "Cancella"
        Me.btnCancella.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnAggiorna
        '
        Me.btnAggiorna.BackgroundImage = My.Resources.Resources.Ricicla
        Me.btnAggiorna.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAggiorna.Location = New System.Drawing.Point(13, 8)
        Me.btnAggiorna.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(63, 60)
        Me.btnAggiorna.TabIndex = 90
        Me.btnAggiorna.UseVisualStyleBackColor = True
        '
        'chkLottiNonEsauriti
        '
        Me.chkLottiNonEsauriti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkLottiNonEsauriti.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkLottiNonEsauriti.Checked = True
        Me.chkLottiNonEsauriti.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLottiNonEsauriti.Location = New System.Drawing.Point(672, 10)
        Me.chkLottiNonEsauriti.Margin = New System.Windows.Forms.Padding(4)
        Me.chkLottiNonEsauriti.Name = "chkLottiNonEsauriti"
        Me.chkLottiNonEsauriti.Size = New System.Drawing.Size(184, 49)
        Me.chkLottiNonEsauriti.TabIndex = 89
        Me.chkLottiNonEsauriti.Text = "Lotti non esauriti"
        Me.chkLottiNonEsauriti.TextAlignment = Janus.Windows.EditControls.TextAlignment.Center
        Me.chkLottiNonEsauriti.VisualStyleManager = Me.VisualStyleManager1
        '
        'ToolStripContainer1
        '
        Me.ToolStripContainer1.BottomToolStripPanelVisible = False
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Panel3)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.DataGridArticoli)
        Me.ToolStripContainer1.ContentPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(1555, 545)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.LeftToolStripPanelVisible = False
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.RightToolStripPanelVisible = False
        Me.ToolStripContainer1.Size = New System.Drawing.Size(1555, 570)
        Me.ToolStripContainer1.TabIndex = 1
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Padding = New System.Windows.Forms.Padding(10)
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1555, 78)
        Me.Panel3.TabIndex = 2
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.chkProdottiFiniti, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chkSemilavorati, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chkMateriePrime, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1555, 78)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'chkProdottiFiniti
        '
        Me.chkProdottiFiniti.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkProdottiFiniti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkProdottiFiniti.Location = New System.Drawing.Point(1045, 4)
        Me.chkProdottiFiniti.Margin = New System.Windows.Forms.Padding(4)
        Me.chkProdottiFiniti.Name = "chkProdottiFiniti"
        Me.chkProdottiFiniti.Size = New System.Drawing.Size(506, 70)
        Me.chkProdottiFiniti.TabIndex = 92
        Me.chkProdottiFiniti.Text = "PRODOTTI FINITI"
        Me.chkProdottiFiniti.TextAlignment = Janus.Windows.EditControls.TextAlignment.Center
        Me.chkProdottiFiniti.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkSemilavorati
        '
        Me.chkSemilavorati.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkSemilavorati.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSemilavorati.Location = New System.Drawing.Point(517, 4)
        Me.chkSemilavorati.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSemilavorati.Name = "chkSemilavorati"
        Me.chkSemilavorati.Size = New System.Drawing.Size(520, 70)
        Me.chkSemilavorati.TabIndex = 91
        Me.chkSemilavorati.Text = "SEMILAVORATI"
        Me.chkSemilavorati.TextAlignment = Janus.Windows.EditControls.TextAlignment.Center
        Me.chkSemilavorati.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkMateriePrime
        '
        Me.chkMateriePrime.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkMateriePrime.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkMateriePrime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkMateriePrime.Location = New System.Drawing.Point(4, 4)
        Me.chkMateriePrime.Margin = New System.Windows.Forms.Padding(4)
        Me.chkMateriePrime.Name = "chkMateriePrime"
        Me.chkMateriePrime.Size = New System.Drawing.Size(505, 70)
        Me.chkMateriePrime.TabIndex = 90
        Me.chkMateriePrime.Text = "MATERIE PRIME"
        Me.chkMateriePrime.TextAlignment = Janus.Windows.EditControls.TextAlignment.Center
        Me.chkMateriePrime.VisualStyleManager = Me.VisualStyleManager1
        '
        'DataGridArticoli
        '
        Me.DataGridArticoli.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.DataGridArticoli.AlternatingColors = True
        Me.DataGridArticoli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridArticoli.DataMember = "Lotto"
        Me.DataGridArticoli.DefaultFilterRowComparison = Janus.Windows.GridEX.FilterConditionOperator.Contains
        DataGridArticoli_DesignTimeLayout.LayoutString = resources.GetString("DataGridArticoli_DesignTimeLayout.LayoutString")
        Me.DataGridArticoli.DesignTimeLayout = DataGridArticoli_DesignTimeLayout
        Me.DataGridArticoli.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.DataGridArticoli.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.ConditionOperatorDropDown
        Me.DataGridArticoli.GridLineStyle = Janus.Windows.GridEX.GridLineStyle.Solid
        Me.DataGridArticoli.Hierarchical = True
        Me.DataGridArticoli.Location = New System.Drawing.Point(0, 85)
        Me.DataGridArticoli.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridArticoli.Name = "DataGridArticoli"
        Me.DataGridArticoli.Size = New System.Drawing.Size(1551, 453)
        Me.DataGridArticoli.TabIndex = 1
        Me.DataGridArticoli.TotalRow = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.DataGridArticoli.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed
        Me.DataGridArticoli.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.DataGridArticoli.VisualStyleManager = Me.VisualStyleManager1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ToolStripContainer1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1555, 570)
        Me.Panel2.TabIndex = 1
        '
        'DbZalsarex1
        '
        Me.DbZalsarex1.DataSetName = "dbZalsarex"
        Me.DbZalsarex1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BindingSource2
        '
        Me.BindingSource2.DataMember = "vwTrasfLottoArt"
        Me.BindingSource2.DataSource = Me.DbZalsarex1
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
        'VwTrasfLottoArtTableAdapter
        '
        Me.VwTrasfLottoArtTableAdapter.ClearBeforeFill = True
        '
        'grdEsporta
        '
        Me.grdEsporta.GridEX = Me.DataGridArticoli
        Me.grdEsporta.SheetName = "Lotti"
        '
        'btnEsporta
        '
        Me.btnEsporta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEsporta.Location = New System.Drawing.Point(947, 8)
        Me.btnEsporta.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEsporta.Name = "btnEsporta"
        Me.btnEsporta.Size = New System.Drawing.Size(112, 59)
        Me.btnEsporta.TabIndex = 95
        Me.btnEsporta.Text = "Esporta"
        Me.btnEsporta.VisualStyleManager = Me.VisualStyleManager1
        '
        'saveDialogXSL
        '
        Me.saveDialogXSL.DefaultExt = "*.xls"
        Me.saveDialogXSL.FileName = "Lotti"
        Me.saveDialogXSL.Filter = "File XLS|*.xls"
        Me.saveDialogXSL.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)
        Me.saveDialogXSL.Title = "Salva la griglia in Excel"
        '
        'frmLotti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1555, 644)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmLotti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Lotti"
        Me.Panel1.ResumeLayout(False)
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.DataGridArticoli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.DbZalsarex1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BindingSource2 As System.Windows.Forms.BindingSource
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents chkLottiNonEsauriti As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DbZalsarex1 As Zalsarex.dbZalsarex
    Friend WithEvents LottoTableAdapter As Zalsarex.dbZalsarexTableAdapters.LottoTableAdapter
    Friend WithEvents VwTrasfLottoArtTableAdapter As Zalsarex.dbZalsarexTableAdapters.vwTrasfLottoArtTableAdapter
    Friend WithEvents VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
    Friend WithEvents btnCancella As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnAnnulla As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnNuovo As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnModifica As Janus.Windows.EditControls.UIButton
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents chkProdottiFiniti As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkSemilavorati As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkMateriePrime As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents DataGridArticoli As Janus.Windows.GridEX.GridEX
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnEsporta As Janus.Windows.EditControls.UIButton
    Friend WithEvents grdEsporta As Janus.Windows.GridEX.Export.GridEXExporter
    Friend WithEvents saveDialogXSL As System.Windows.Forms.SaveFileDialog
End Class
