<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLottiInLavorazione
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridArticoli_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim Scheme0 As Janus.Windows.Common.JanusColorScheme = New Janus.Windows.Common.JanusColorScheme()
        DataGridArticoli_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLottiInLavorazione))
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.uiPanel0 = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.pnlGriglia = New Janus.Windows.UI.Dock.UIPanel()
        Me.pnlGrigliaContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.DataGridArticoli = New Janus.Windows.GridEX.GridEX()
        Me.DbZalsarexBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DbZalsarex = New Zalsarex.dbZalsarex()
        Me.pnlPulsanti = New Janus.Windows.UI.Dock.UIPanel()
        Me.pnlPulsantiContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.btnModifica = New Janus.Windows.EditControls.UIButton()
        Me.btnAnnulla = New Janus.Windows.EditControls.UIButton()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.LottoTableAdapter = New Zalsarex.dbZalsarexTableAdapters.LottoTableAdapter()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel0.SuspendLayout()
        CType(Me.pnlGriglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGriglia.SuspendLayout()
        Me.pnlGrigliaContainer.SuspendLayout()
        CType(Me.DataGridArticoli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DbZalsarexBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DbZalsarex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlPulsanti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPulsanti.SuspendLayout()
        Me.pnlPulsantiContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.VisualStyleManager = Me.VisualStyleManager1
        Me.uiPanel0.Id = New System.Guid("82d5d409-9a3c-452b-a56f-d92cbb0a131f")
        Me.uiPanel0.StaticGroup = True
        Me.pnlGriglia.Id = New System.Guid("8dc3977a-8d76-4472-9341-3d0db8ee4de0")
        Me.uiPanel0.Panels.Add(Me.pnlGriglia)
        Me.pnlPulsanti.Id = New System.Guid("9bedbd7c-4418-4e65-bfbd-62966d25c0c4")
        Me.uiPanel0.Panels.Add(Me.pnlPulsanti)
        Me.UiPanelManager1.Panels.Add(Me.uiPanel0)
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("82d5d409-9a3c-452b-a56f-d92cbb0a131f"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, Janus.Windows.UI.Dock.PanelDockStyle.Fill, True, New System.Drawing.Size(875, 446), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("8dc3977a-8d76-4472-9341-3d0db8ee4de0"), New System.Guid("82d5d409-9a3c-452b-a56f-d92cbb0a131f"), 378, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("9bedbd7c-4418-4e65-bfbd-62966d25c0c4"), New System.Guid("82d5d409-9a3c-452b-a56f-d92cbb0a131f"), 64, True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("82d5d409-9a3c-452b-a56f-d92cbb0a131f"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("8dc3977a-8d76-4472-9341-3d0db8ee4de0"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("9bedbd7c-4418-4e65-bfbd-62966d25c0c4"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        Scheme0.HighlightTextColor = System.Drawing.SystemColors.HighlightText
        Scheme0.Name = "Scheme0"
        Scheme0.OfficeCustomColor = System.Drawing.Color.Empty
        Me.VisualStyleManager1.ColorSchemes.Add(Scheme0)
        '
        'uiPanel0
        '
        Me.uiPanel0.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel0.Location = New System.Drawing.Point(3, 3)
        Me.uiPanel0.Name = "uiPanel0"
        Me.uiPanel0.Size = New System.Drawing.Size(875, 446)
        Me.uiPanel0.TabIndex = 4
        Me.uiPanel0.Text = "Panel 0"
        '
        'pnlGriglia
        '
        Me.pnlGriglia.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.pnlGriglia.InnerContainer = Me.pnlGrigliaContainer
        Me.pnlGriglia.Location = New System.Drawing.Point(0, 0)
        Me.pnlGriglia.Name = "pnlGriglia"
        Me.pnlGriglia.Size = New System.Drawing.Size(875, 378)
        Me.pnlGriglia.TabIndex = 4
        Me.pnlGriglia.Text = "Panel 1"
        '
        'pnlGrigliaContainer
        '
        Me.pnlGrigliaContainer.Controls.Add(Me.DataGridArticoli)
        Me.pnlGrigliaContainer.Location = New System.Drawing.Point(1, 1)
        Me.pnlGrigliaContainer.Name = "pnlGrigliaContainer"
        Me.pnlGrigliaContainer.Size = New System.Drawing.Size(873, 376)
        Me.pnlGrigliaContainer.TabIndex = 0
        '
        'DataGridArticoli
        '
        Me.DataGridArticoli.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.DataGridArticoli.AlternatingColors = True
        Me.DataGridArticoli.DataMember = "Lotto"
        Me.DataGridArticoli.DataSource = Me.DbZalsarexBindingSource
        Me.DataGridArticoli.DefaultFilterRowComparison = Janus.Windows.GridEX.FilterConditionOperator.Contains
        DataGridArticoli_DesignTimeLayout.LayoutString = resources.GetString("DataGridArticoli_DesignTimeLayout.LayoutString")
        Me.DataGridArticoli.DesignTimeLayout = DataGridArticoli_DesignTimeLayout
        Me.DataGridArticoli.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridArticoli.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.DataGridArticoli.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.ConditionOperatorDropDown
        Me.DataGridArticoli.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.DataGridArticoli.GridLineStyle = Janus.Windows.GridEX.GridLineStyle.Solid
        Me.DataGridArticoli.Hierarchical = True
        Me.DataGridArticoli.Location = New System.Drawing.Point(0, 0)
        Me.DataGridArticoli.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridArticoli.Name = "DataGridArticoli"
        Me.DataGridArticoli.Size = New System.Drawing.Size(873, 376)
        Me.DataGridArticoli.TabIndex = 2
        Me.DataGridArticoli.TotalRow = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.DataGridArticoli.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed
        Me.DataGridArticoli.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        Me.DataGridArticoli.VisualStyleManager = Me.VisualStyleManager1
        '
        'DbZalsarexBindingSource
        '
        Me.DbZalsarexBindingSource.DataMember = "Lotto"
        Me.DbZalsarexBindingSource.DataSource = Me.DbZalsarex
        '
        'DbZalsarex
        '
        Me.DbZalsarex.DataSetName = "dbZalsarex"
        Me.DbZalsarex.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'pnlPulsanti
        '
        Me.pnlPulsanti.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.pnlPulsanti.InnerContainer = Me.pnlPulsantiContainer
        Me.pnlPulsanti.Location = New System.Drawing.Point(0, 382)
        Me.pnlPulsanti.MaximumSize = New System.Drawing.Size(-1, 359)
        Me.pnlPulsanti.Name = "pnlPulsanti"
        Me.pnlPulsanti.Size = New System.Drawing.Size(875, 64)
        Me.pnlPulsanti.TabIndex = 4
        Me.pnlPulsanti.Text = "Panel 1"
        '
        'pnlPulsantiContainer
        '
        Me.pnlPulsantiContainer.Controls.Add(Me.btnModifica)
        Me.pnlPulsantiContainer.Controls.Add(Me.btnAnnulla)
        Me.pnlPulsantiContainer.Controls.Add(Me.Button2)
        Me.pnlPulsantiContainer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlPulsantiContainer.Location = New System.Drawing.Point(1, 1)
        Me.pnlPulsantiContainer.Name = "pnlPulsantiContainer"
        Me.pnlPulsantiContainer.Size = New System.Drawing.Size(873, 62)
        Me.pnlPulsantiContainer.TabIndex = 0
        '
        'btnModifica
        '
        Me.btnModifica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnModifica.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModifica.Location = New System.Drawing.Point(543, 4)
        Me.btnModifica.Margin = New System.Windows.Forms.Padding(4)
        Me.btnModifica.Name = "btnModifica"
        Me.btnModifica.Size = New System.Drawing.Size(112, 54)
        Me.btnModifica.TabIndex = 100
        Me.btnModifica.Text = "Modifica"
        Me.btnModifica.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnnulla.Location = New System.Drawing.Point(758, 4)
        Me.btnAnnulla.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(106, 54)
        Me.btnAnnulla.TabIndex = 99
        Me.btnAnnulla.Text = "Chiudi"
        Me.btnAnnulla.VisualStyleManager = Me.VisualStyleManager1
        '
        'Button2
        '
        Me.Button2.BackgroundImage = My.Resources.Resources.Ricicla
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.Location = New System.Drawing.Point(9, 1)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(63, 60)
        Me.Button2.TabIndex = 98
        Me.Button2.UseVisualStyleBackColor = True
        '
        'LottoTableAdapter
        '
        Me.LottoTableAdapter.ClearBeforeFill = True
        '
        'frmLottiInLavorazione
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(881, 452)
        Me.Controls.Add(Me.uiPanel0)
        Me.Name = "frmLottiInLavorazione"
        Me.Text = "LOTTI IN LAVORAZIONE"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel0.ResumeLayout(False)
        CType(Me.pnlGriglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGriglia.ResumeLayout(False)
        Me.pnlGrigliaContainer.ResumeLayout(False)
        CType(Me.DataGridArticoli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbZalsarexBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbZalsarex, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlPulsanti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPulsanti.ResumeLayout(False)
        Me.pnlPulsantiContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiPanel0 As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents pnlGriglia As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents pnlGrigliaContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents pnlPulsanti As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents pnlPulsantiContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents DataGridArticoli As Janus.Windows.GridEX.GridEX
    Friend WithEvents btnAnnulla As Janus.Windows.EditControls.UIButton
    Friend WithEvents DbZalsarexBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DbZalsarex As Zalsarex.dbZalsarex
    Friend WithEvents LottoTableAdapter As Zalsarex.dbZalsarexTableAdapters.LottoTableAdapter
    Friend WithEvents btnModifica As Janus.Windows.EditControls.UIButton
    Friend WithEvents VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
End Class
