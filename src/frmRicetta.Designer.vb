<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRicetta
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim JanusColorScheme1 As Janus.Windows.Common.JanusColorScheme = New Janus.Windows.Common.JanusColorScheme()
        Dim UiComboBoxItem1 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UiComboBoxItem2 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.uiPanel0 = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.pnlTestata = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel1Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.UiTab1 = New Janus.Windows.UI.Tab.UITab()
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage()
        Me.txtNote = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtEvento4 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtEvento3 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtEvento2 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtEvento1 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cmbStatoRicetta = New Janus.Windows.EditControls.UIComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtEtichettaTipo = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtDurataMesi = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtResaAttesa = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtGiriStandard = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.cmdCercaArticolo = New Janus.Windows.EditControls.UIButton()
        Me.txtGestionale = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbArticolo = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbTipologia = New Janus.Windows.EditControls.UIComboBox()
        Me.txtRicetta = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtID = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.pnlDettaglio = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.pnlEditDettaglio = New Janus.Windows.UI.Dock.UIPanel()
        Me.pnlEditDettaglioContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.btnNuovoIngrediente = New Janus.Windows.EditControls.UIButton()
        Me.lblUM = New System.Windows.Forms.Label()
        Me.txtIDDettaglio = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cmdAggiungiDettaglio = New Janus.Windows.EditControls.UIButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtNoteDettaglio = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtQuantitaDettaglio = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cmdCercaArticoloDettaglio = New Janus.Windows.EditControls.UIButton()
        Me.txtGestionaleDettaglio = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbArticoloDettaglio = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lstDettaglio = New Janus.Windows.UI.Dock.UIPanel()
        Me.lstDettaglioContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.cmbModificaDettaglio = New Janus.Windows.EditControls.UIButton()
        Me.cmbEliminaDettaglio = New Janus.Windows.EditControls.UIButton()
        Me.grdDettaglio = New Janus.Windows.GridEX.GridEX()
        Me.pnlPulsantiera = New Janus.Windows.UI.Dock.UIPanel()
        Me.pnlPulsantieraContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.cmdDuplica = New Janus.Windows.EditControls.UIButton()
        Me.cmdAnnulla = New Janus.Windows.EditControls.UIButton()
        Me.cmdConferma = New Janus.Windows.EditControls.UIButton()
        Me.DbZalsarex1 = New Zalsarex.dbZalsarex()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblUltimaModifica = New System.Windows.Forms.Label()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel0.SuspendLayout()
        CType(Me.pnlTestata, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTestata.SuspendLayout()
        Me.uiPanel1Container.SuspendLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTab1.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        Me.UiTabPage2.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.pnlDettaglio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDettaglio.SuspendLayout()
        CType(Me.pnlEditDettaglio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEditDettaglio.SuspendLayout()
        Me.pnlEditDettaglioContainer.SuspendLayout()
        CType(Me.lstDettaglio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.lstDettaglio.SuspendLayout()
        Me.lstDettaglioContainer.SuspendLayout()
        CType(Me.grdDettaglio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlPulsantiera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPulsantiera.SuspendLayout()
        Me.pnlPulsantieraContainer.SuspendLayout()
        CType(Me.DbZalsarex1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.VisualStyleManager = Me.VisualStyleManager1
        Me.uiPanel0.Id = New System.Guid("94c26e35-3f3c-4380-9ddf-5d2376e27e8c")
        Me.uiPanel0.StaticGroup = True
        Me.pnlTestata.Id = New System.Guid("980351ef-8892-488f-a966-bfb25c87b815")
        Me.uiPanel0.Panels.Add(Me.pnlTestata)
        Me.pnlDettaglio.Id = New System.Guid("df83767a-a0a1-4dbb-a15f-e6a6b85f21b3")
        Me.pnlDettaglio.StaticGroup = True
        Me.pnlEditDettaglio.Id = New System.Guid("0920e90e-01fd-4b39-a1d3-ee6484a185b2")
        Me.pnlDettaglio.Panels.Add(Me.pnlEditDettaglio)
        Me.lstDettaglio.Id = New System.Guid("2f373434-32ef-441c-a39c-420a8747b2e3")
        Me.pnlDettaglio.Panels.Add(Me.lstDettaglio)
        Me.uiPanel0.Panels.Add(Me.pnlDettaglio)
        Me.pnlPulsantiera.Id = New System.Guid("107f071f-d8f0-472b-bc1e-4a9a00f6f4df")
        Me.uiPanel0.Panels.Add(Me.pnlPulsantiera)
        Me.UiPanelManager1.Panels.Add(Me.uiPanel0)
        '
        'Design Time Panel Info:
        '
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("94c26e35-3f3c-4380-9ddf-5d2376e27e8c"), Janus.Windows.UI.Dock.PanelGroupStyle.VerticalTiles, Janus.Windows.UI.Dock.PanelDockStyle.Fill, True, New System.Drawing.Size(825, 549), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("980351ef-8892-488f-a966-bfb25c87b815"), New System.Guid("94c26e35-3f3c-4380-9ddf-5d2376e27e8c"), 180, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("df83767a-a0a1-4dbb-a15f-e6a6b85f21b3"), New System.Guid("94c26e35-3f3c-4380-9ddf-5d2376e27e8c"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, 316, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("0920e90e-01fd-4b39-a1d3-ee6484a185b2"), New System.Guid("df83767a-a0a1-4dbb-a15f-e6a6b85f21b3"), 367, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("2f373434-32ef-441c-a39c-420a8747b2e3"), New System.Guid("df83767a-a0a1-4dbb-a15f-e6a6b85f21b3"), 261, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("107f071f-d8f0-472b-bc1e-4a9a00f6f4df"), New System.Guid("94c26e35-3f3c-4380-9ddf-5d2376e27e8c"), 45, True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("94c26e35-3f3c-4380-9ddf-5d2376e27e8c"), Janus.Windows.UI.Dock.PanelGroupStyle.VerticalTiles, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("980351ef-8892-488f-a966-bfb25c87b815"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("df83767a-a0a1-4dbb-a15f-e6a6b85f21b3"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("107f071f-d8f0-472b-bc1e-4a9a00f6f4df"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("0920e90e-01fd-4b39-a1d3-ee6484a185b2"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("2f373434-32ef-441c-a39c-420a8747b2e3"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'VisualStyleManager1
        '
        JanusColorScheme1.HighlightTextColor = System.Drawing.SystemColors.HighlightText
        JanusColorScheme1.Name = "Scheme0"
        JanusColorScheme1.OfficeCustomColor = System.Drawing.Color.Empty
        Me.VisualStyleManager1.ColorSchemes.Add(JanusColorScheme1)
        '
        'uiPanel0
        '
        Me.uiPanel0.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel0.Location = New System.Drawing.Point(3, 3)
        Me.uiPanel0.Name = "uiPanel0"
        Me.uiPanel0.Size = New System.Drawing.Size(825, 549)
        Me.uiPanel0.TabIndex = 4
        Me.uiPanel0.Text = "Panel 0"
        '
        'pnlTestata
        '
        Me.pnlTestata.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.pnlTestata.InnerContainer = Me.uiPanel1Container
        Me.pnlTestata.Location = New System.Drawing.Point(0, 0)
        Me.pnlTestata.MaximumSize = New System.Drawing.Size(-1, 180)
        Me.pnlTestata.MinimumSize = New System.Drawing.Size(-1, 180)
        Me.pnlTestata.Name = "pnlTestata"
        Me.pnlTestata.Size = New System.Drawing.Size(825, 180)
        Me.pnlTestata.TabIndex = 4
        Me.pnlTestata.Text = "Panel 1"
        '
        'uiPanel1Container
        '
        Me.uiPanel1Container.Controls.Add(Me.lblUltimaModifica)
        Me.uiPanel1Container.Controls.Add(Me.Label18)
        Me.uiPanel1Container.Controls.Add(Me.UiTab1)
        Me.uiPanel1Container.Controls.Add(Me.cmbStatoRicetta)
        Me.uiPanel1Container.Controls.Add(Me.Label14)
        Me.uiPanel1Container.Controls.Add(Me.Label13)
        Me.uiPanel1Container.Controls.Add(Me.txtEtichettaTipo)
        Me.uiPanel1Container.Controls.Add(Me.txtDurataMesi)
        Me.uiPanel1Container.Controls.Add(Me.Label12)
        Me.uiPanel1Container.Controls.Add(Me.txtResaAttesa)
        Me.uiPanel1Container.Controls.Add(Me.txtGiriStandard)
        Me.uiPanel1Container.Controls.Add(Me.Label11)
        Me.uiPanel1Container.Controls.Add(Me.Label10)
        Me.uiPanel1Container.Controls.Add(Me.Label3)
        Me.uiPanel1Container.Controls.Add(Me.Label1)
        Me.uiPanel1Container.Controls.Add(Me.UiGroupBox1)
        Me.uiPanel1Container.Controls.Add(Me.cmbTipologia)
        Me.uiPanel1Container.Controls.Add(Me.txtRicetta)
        Me.uiPanel1Container.Controls.Add(Me.txtID)
        Me.uiPanel1Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel1Container.Name = "uiPanel1Container"
        Me.uiPanel1Container.Size = New System.Drawing.Size(823, 178)
        Me.uiPanel1Container.TabIndex = 0
        '
        'UiTab1
        '
        Me.UiTab1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.UiTab1.FirstTabOffset = 3
        Me.UiTab1.Location = New System.Drawing.Point(314, 61)
        Me.UiTab1.Name = "UiTab1"
        Me.UiTab1.Size = New System.Drawing.Size(501, 111)
        Me.UiTab1.TabIndex = 95
        Me.UiTab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage1, Me.UiTabPage2})
        Me.UiTab1.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Left
        Me.UiTab1.TextOrientation = Janus.Windows.UI.Tab.TextOrientation.Rotate270
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.txtNote)
        Me.UiTabPage1.Location = New System.Drawing.Point(38, 1)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(460, 107)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.Text = "Note"
        '
        'txtNote
        '
        Me.txtNote.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.txtNote.Location = New System.Drawing.Point(3, 4)
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(454, 100)
        Me.txtNote.TabIndex = 8
        '
        'UiTabPage2
        '
        Me.UiTabPage2.Controls.Add(Me.Label17)
        Me.UiTabPage2.Controls.Add(Me.Label16)
        Me.UiTabPage2.Controls.Add(Me.Label15)
        Me.UiTabPage2.Controls.Add(Me.Label4)
        Me.UiTabPage2.Controls.Add(Me.txtEvento4)
        Me.UiTabPage2.Controls.Add(Me.txtEvento3)
        Me.UiTabPage2.Controls.Add(Me.txtEvento2)
        Me.UiTabPage2.Controls.Add(Me.txtEvento1)
        Me.UiTabPage2.Location = New System.Drawing.Point(38, 1)
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.Size = New System.Drawing.Size(460, 107)
        Me.UiTabPage2.TabStop = True
        Me.UiTabPage2.Text = "Eventi"
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(5, 75)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(13, 13)
        Me.Label17.TabIndex = 96
        Me.Label17.Text = "4"
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(5, 52)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 13)
        Me.Label16.TabIndex = 95
        Me.Label16.Text = "3"
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(5, 29)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(13, 13)
        Me.Label15.TabIndex = 94
        Me.Label15.Text = "2"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(5, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 93
        Me.Label4.Text = "1"
        '
        'txtEvento4
        '
        Me.txtEvento4.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtEvento4.Location = New System.Drawing.Point(24, 71)
        Me.txtEvento4.Name = "txtEvento4"
        Me.txtEvento4.Size = New System.Drawing.Size(433, 20)
        Me.txtEvento4.TabIndex = 4
        '
        'txtEvento3
        '
        Me.txtEvento3.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtEvento3.Location = New System.Drawing.Point(24, 48)
        Me.txtEvento3.Name = "txtEvento3"
        Me.txtEvento3.Size = New System.Drawing.Size(433, 20)
        Me.txtEvento3.TabIndex = 3
        '
        'txtEvento2
        '
        Me.txtEvento2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtEvento2.Location = New System.Drawing.Point(24, 25)
        Me.txtEvento2.Name = "txtEvento2"
        Me.txtEvento2.Size = New System.Drawing.Size(433, 20)
        Me.txtEvento2.TabIndex = 2
        '
        'txtEvento1
        '
        Me.txtEvento1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtEvento1.Location = New System.Drawing.Point(24, 3)
        Me.txtEvento1.Name = "txtEvento1"
        Me.txtEvento1.Size = New System.Drawing.Size(433, 20)
        Me.txtEvento1.TabIndex = 1
        '
        'cmbStatoRicetta
        '
        Me.cmbStatoRicetta.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbStatoRicetta.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cmbStatoRicetta.DisplayMember = "Descrizione"
        UiComboBoxItem1.FormatStyle.Alpha = 0
        UiComboBoxItem1.IsSeparator = False
        UiComboBoxItem1.Text = "ATTIVO"
        UiComboBoxItem1.Value = "ATT"
        UiComboBoxItem2.FormatStyle.Alpha = 0
        UiComboBoxItem2.IsSeparator = False
        UiComboBoxItem2.Text = "DEPRECATO"
        UiComboBoxItem2.Value = "DEP"
        Me.cmbStatoRicetta.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem1, UiComboBoxItem2})
        Me.cmbStatoRicetta.Location = New System.Drawing.Point(89, 60)
        Me.cmbStatoRicetta.Name = "cmbStatoRicetta"
        Me.cmbStatoRicetta.Size = New System.Drawing.Size(213, 20)
        Me.cmbStatoRicetta.TabIndex = 94
        Me.cmbStatoRicetta.ValueMember = "Codice"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(26, 65)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 13)
        Me.Label14.TabIndex = 93
        Me.Label14.Text = "Stato"
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(706, 39)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 13)
        Me.Label13.TabIndex = 92
        Me.Label13.Text = "UM"
        '
        'txtEtichettaTipo
        '
        Me.txtEtichettaTipo.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.txtEtichettaTipo.Location = New System.Drawing.Point(736, 35)
        Me.txtEtichettaTipo.Name = "txtEtichettaTipo"
        Me.txtEtichettaTipo.Size = New System.Drawing.Size(64, 20)
        Me.txtEtichettaTipo.TabIndex = 5
        '
        'txtDurataMesi
        '
        Me.txtDurataMesi.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.txtDurataMesi.Location = New System.Drawing.Point(649, 35)
        Me.txtDurataMesi.Name = "txtDurataMesi"
        Me.txtDurataMesi.Size = New System.Drawing.Size(42, 20)
        Me.txtDurataMesi.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(574, 37)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 13)
        Me.Label12.TabIndex = 85
        Me.Label12.Text = "Durata (mesi)"
        '
        'txtResaAttesa
        '
        Me.txtResaAttesa.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.txtResaAttesa.Location = New System.Drawing.Point(501, 35)
        Me.txtResaAttesa.Name = "txtResaAttesa"
        Me.txtResaAttesa.Size = New System.Drawing.Size(67, 20)
        Me.txtResaAttesa.TabIndex = 3
        '
        'txtGiriStandard
        '
        Me.txtGiriStandard.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.txtGiriStandard.Location = New System.Drawing.Point(366, 35)
        Me.txtGiriStandard.Name = "txtGiriStandard"
        Me.txtGiriStandard.Size = New System.Drawing.Size(58, 20)
        Me.txtGiriStandard.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(430, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 13)
        Me.Label11.TabIndex = 82
        Me.Label11.Text = "Resa Attesa"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(269, 37)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 13)
        Me.Label10.TabIndex = 81
        Me.Label10.Text = "N° giri per prod Std"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(26, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 79
        Me.Label3.Text = "Tipologia"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 78
        Me.Label1.Text = "Ricetta"
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.UiGroupBox1.Controls.Add(Me.cmdCercaArticolo)
        Me.UiGroupBox1.Controls.Add(Me.txtGestionale)
        Me.UiGroupBox1.Controls.Add(Me.Label2)
        Me.UiGroupBox1.Controls.Add(Me.cmbArticolo)
        Me.UiGroupBox1.Controls.Add(Me.Label7)
        Me.UiGroupBox1.Location = New System.Drawing.Point(12, 83)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(296, 65)
        Me.UiGroupBox1.TabIndex = 4
        Me.UiGroupBox1.Text = "Articolo prodotto"
        '
        'cmdCercaArticolo
        '
        Me.cmdCercaArticolo.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdCercaArticolo.Location = New System.Drawing.Point(257, 12)
        Me.cmdCercaArticolo.Name = "cmdCercaArticolo"
        Me.cmdCercaArticolo.Size = New System.Drawing.Size(33, 23)
        Me.cmdCercaArticolo.TabIndex = 6
        Me.cmdCercaArticolo.Text = "..."
        '
        'txtGestionale
        '
        Me.txtGestionale.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtGestionale.Location = New System.Drawing.Point(77, 14)
        Me.txtGestionale.Name = "txtGestionale"
        Me.txtGestionale.Size = New System.Drawing.Size(174, 20)
        Me.txtGestionale.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 77
        Me.Label2.Text = "Gestionale"
        '
        'cmbArticolo
        '
        Me.cmbArticolo.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbArticolo.FormattingEnabled = True
        Me.cmbArticolo.Location = New System.Drawing.Point(77, 37)
        Me.cmbArticolo.Name = "cmbArticolo"
        Me.cmbArticolo.Size = New System.Drawing.Size(213, 21)
        Me.cmbArticolo.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 13)
        Me.Label7.TabIndex = 76
        Me.Label7.Text = "Articolo"
        '
        'cmbTipologia
        '
        Me.cmbTipologia.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbTipologia.DisplayMember = "Descrizione"
        Me.cmbTipologia.Location = New System.Drawing.Point(89, 34)
        Me.cmbTipologia.Name = "cmbTipologia"
        Me.cmbTipologia.Size = New System.Drawing.Size(174, 20)
        Me.cmbTipologia.TabIndex = 1
        Me.cmbTipologia.ValueMember = "Codice"
        '
        'txtRicetta
        '
        Me.txtRicetta.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtRicetta.Location = New System.Drawing.Point(89, 8)
        Me.txtRicetta.Name = "txtRicetta"
        Me.txtRicetta.Size = New System.Drawing.Size(711, 20)
        Me.txtRicetta.TabIndex = 0
        '
        'txtID
        '
        Me.txtID.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.txtID.Location = New System.Drawing.Point(765, 147)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(50, 20)
        Me.txtID.TabIndex = 0
        Me.txtID.TabStop = False
        Me.txtID.Visible = False
        '
        'pnlDettaglio
        '
        Me.pnlDettaglio.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles
        Me.pnlDettaglio.Location = New System.Drawing.Point(0, 184)
        Me.pnlDettaglio.Name = "pnlDettaglio"
        Me.pnlDettaglio.Size = New System.Drawing.Size(825, 316)
        Me.pnlDettaglio.TabIndex = 4
        Me.pnlDettaglio.Text = "Ingredienti"
        '
        'pnlEditDettaglio
        '
        Me.pnlEditDettaglio.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.pnlEditDettaglio.InnerContainer = Me.pnlEditDettaglioContainer
        Me.pnlEditDettaglio.Location = New System.Drawing.Point(0, 22)
        Me.pnlEditDettaglio.Name = "pnlEditDettaglio"
        Me.pnlEditDettaglio.Size = New System.Drawing.Size(480, 294)
        Me.pnlEditDettaglio.TabIndex = 4
        Me.pnlEditDettaglio.Text = "Panel 1"
        '
        'pnlEditDettaglioContainer
        '
        Me.pnlEditDettaglioContainer.Controls.Add(Me.btnNuovoIngrediente)
        Me.pnlEditDettaglioContainer.Controls.Add(Me.lblUM)
        Me.pnlEditDettaglioContainer.Controls.Add(Me.txtIDDettaglio)
        Me.pnlEditDettaglioContainer.Controls.Add(Me.cmdAggiungiDettaglio)
        Me.pnlEditDettaglioContainer.Controls.Add(Me.Label9)
        Me.pnlEditDettaglioContainer.Controls.Add(Me.txtNoteDettaglio)
        Me.pnlEditDettaglioContainer.Controls.Add(Me.Label8)
        Me.pnlEditDettaglioContainer.Controls.Add(Me.txtQuantitaDettaglio)
        Me.pnlEditDettaglioContainer.Controls.Add(Me.cmdCercaArticoloDettaglio)
        Me.pnlEditDettaglioContainer.Controls.Add(Me.txtGestionaleDettaglio)
        Me.pnlEditDettaglioContainer.Controls.Add(Me.Label5)
        Me.pnlEditDettaglioContainer.Controls.Add(Me.cmbArticoloDettaglio)
        Me.pnlEditDettaglioContainer.Controls.Add(Me.Label6)
        Me.pnlEditDettaglioContainer.Location = New System.Drawing.Point(1, 1)
        Me.pnlEditDettaglioContainer.Name = "pnlEditDettaglioContainer"
        Me.pnlEditDettaglioContainer.Size = New System.Drawing.Size(478, 292)
        Me.pnlEditDettaglioContainer.TabIndex = 0
        '
        'btnNuovoIngrediente
        '
        Me.btnNuovoIngrediente.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.btnNuovoIngrediente.Location = New System.Drawing.Point(29, 243)
        Me.btnNuovoIngrediente.Name = "btnNuovoIngrediente"
        Me.btnNuovoIngrediente.Size = New System.Drawing.Size(89, 36)
        Me.btnNuovoIngrediente.TabIndex = 90
        Me.btnNuovoIngrediente.Text = "Pulisci dati"
        '
        'lblUM
        '
        Me.lblUM.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.lblUM.AutoSize = True
        Me.lblUM.Location = New System.Drawing.Point(198, 81)
        Me.lblUM.Name = "lblUM"
        Me.lblUM.Size = New System.Drawing.Size(16, 13)
        Me.lblUM.TabIndex = 89
        Me.lblUM.Text = "..."
        '
        'txtIDDettaglio
        '
        Me.txtIDDettaglio.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.txtIDDettaglio.Location = New System.Drawing.Point(201, 257)
        Me.txtIDDettaglio.Name = "txtIDDettaglio"
        Me.txtIDDettaglio.Size = New System.Drawing.Size(50, 20)
        Me.txtIDDettaglio.TabIndex = 88
        Me.txtIDDettaglio.TabStop = False
        Me.txtIDDettaglio.Visible = False
        '
        'cmdAggiungiDettaglio
        '
        Me.cmdAggiungiDettaglio.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdAggiungiDettaglio.Location = New System.Drawing.Point(376, 243)
        Me.cmdAggiungiDettaglio.Name = "cmdAggiungiDettaglio"
        Me.cmdAggiungiDettaglio.Size = New System.Drawing.Size(89, 36)
        Me.cmdAggiungiDettaglio.TabIndex = 14
        Me.cmdAggiungiDettaglio.Text = "Aggiungi Ingrediente"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(37, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(30, 13)
        Me.Label9.TabIndex = 86
        Me.Label9.Text = "Note"
        '
        'txtNoteDettaglio
        '
        Me.txtNoteDettaglio.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtNoteDettaglio.Location = New System.Drawing.Point(29, 128)
        Me.txtNoteDettaglio.Multiline = True
        Me.txtNoteDettaglio.Name = "txtNoteDettaglio"
        Me.txtNoteDettaglio.Size = New System.Drawing.Size(436, 94)
        Me.txtNoteDettaglio.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(26, 81)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 84
        Me.Label8.Text = "Qta / Giri"
        '
        'txtQuantitaDettaglio
        '
        Me.txtQuantitaDettaglio.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtQuantitaDettaglio.Location = New System.Drawing.Point(89, 77)
        Me.txtQuantitaDettaglio.Name = "txtQuantitaDettaglio"
        Me.txtQuantitaDettaglio.Size = New System.Drawing.Size(103, 20)
        Me.txtQuantitaDettaglio.TabIndex = 12
        '
        'cmdCercaArticoloDettaglio
        '
        Me.cmdCercaArticoloDettaglio.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdCercaArticoloDettaglio.Location = New System.Drawing.Point(432, 18)
        Me.cmdCercaArticoloDettaglio.Name = "cmdCercaArticoloDettaglio"
        Me.cmdCercaArticoloDettaglio.Size = New System.Drawing.Size(33, 23)
        Me.cmdCercaArticoloDettaglio.TabIndex = 10
        Me.cmdCercaArticoloDettaglio.Text = "..."
        '
        'txtGestionaleDettaglio
        '
        Me.txtGestionaleDettaglio.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtGestionaleDettaglio.Location = New System.Drawing.Point(89, 21)
        Me.txtGestionaleDettaglio.Name = "txtGestionaleDettaglio"
        Me.txtGestionaleDettaglio.Size = New System.Drawing.Size(337, 20)
        Me.txtGestionaleDettaglio.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(26, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 82
        Me.Label5.Text = "Gestionale"
        '
        'cmbArticoloDettaglio
        '
        Me.cmbArticoloDettaglio.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbArticoloDettaglio.FormattingEnabled = True
        Me.cmbArticoloDettaglio.Location = New System.Drawing.Point(89, 50)
        Me.cmbArticoloDettaglio.Name = "cmbArticoloDettaglio"
        Me.cmbArticoloDettaglio.Size = New System.Drawing.Size(376, 21)
        Me.cmbArticoloDettaglio.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(25, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 13)
        Me.Label6.TabIndex = 81
        Me.Label6.Text = "Articolo"
        '
        'lstDettaglio
        '
        Me.lstDettaglio.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.lstDettaglio.InnerContainer = Me.lstDettaglioContainer
        Me.lstDettaglio.Location = New System.Drawing.Point(484, 22)
        Me.lstDettaglio.Name = "lstDettaglio"
        Me.lstDettaglio.Size = New System.Drawing.Size(341, 294)
        Me.lstDettaglio.TabIndex = 4
        Me.lstDettaglio.Text = "Panel 1"
        '
        'lstDettaglioContainer
        '
        Me.lstDettaglioContainer.Controls.Add(Me.cmbModificaDettaglio)
        Me.lstDettaglioContainer.Controls.Add(Me.cmbEliminaDettaglio)
        Me.lstDettaglioContainer.Controls.Add(Me.grdDettaglio)
        Me.lstDettaglioContainer.Location = New System.Drawing.Point(1, 1)
        Me.lstDettaglioContainer.Name = "lstDettaglioContainer"
        Me.lstDettaglioContainer.Size = New System.Drawing.Size(339, 292)
        Me.lstDettaglioContainer.TabIndex = 0
        '
        'cmbModificaDettaglio
        '
        Me.cmbModificaDettaglio.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbModificaDettaglio.Location = New System.Drawing.Point(3, 257)
        Me.cmbModificaDettaglio.Name = "cmbModificaDettaglio"
        Me.cmbModificaDettaglio.Size = New System.Drawing.Size(107, 30)
        Me.cmbModificaDettaglio.TabIndex = 16
        Me.cmbModificaDettaglio.Text = "Modifica"
        '
        'cmbEliminaDettaglio
        '
        Me.cmbEliminaDettaglio.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbEliminaDettaglio.Location = New System.Drawing.Point(247, 257)
        Me.cmbEliminaDettaglio.Name = "cmbEliminaDettaglio"
        Me.cmbEliminaDettaglio.Size = New System.Drawing.Size(89, 30)
        Me.cmbEliminaDettaglio.TabIndex = 17
        Me.cmbEliminaDettaglio.Text = "Elimina"
        '
        'grdDettaglio
        '
        Me.grdDettaglio.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdDettaglio.AlternatingColors = True
        Me.grdDettaglio.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.grdDettaglio.Location = New System.Drawing.Point(0, 0)
        Me.grdDettaglio.Name = "grdDettaglio"
        Me.grdDettaglio.Size = New System.Drawing.Size(339, 251)
        Me.grdDettaglio.TabIndex = 15
        '
        'pnlPulsantiera
        '
        Me.pnlPulsantiera.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.pnlPulsantiera.InnerContainer = Me.pnlPulsantieraContainer
        Me.pnlPulsantiera.Location = New System.Drawing.Point(0, 504)
        Me.pnlPulsantiera.MaximumSize = New System.Drawing.Size(-1, 45)
        Me.pnlPulsantiera.MinimumSize = New System.Drawing.Size(-1, 45)
        Me.pnlPulsantiera.Name = "pnlPulsantiera"
        Me.pnlPulsantiera.Size = New System.Drawing.Size(825, 45)
        Me.pnlPulsantiera.TabIndex = 4
        Me.pnlPulsantiera.Text = "Panel 2"
        '
        'pnlPulsantieraContainer
        '
        Me.pnlPulsantieraContainer.Controls.Add(Me.cmdDuplica)
        Me.pnlPulsantieraContainer.Controls.Add(Me.cmdAnnulla)
        Me.pnlPulsantieraContainer.Controls.Add(Me.cmdConferma)
        Me.pnlPulsantieraContainer.Location = New System.Drawing.Point(1, 1)
        Me.pnlPulsantieraContainer.Name = "pnlPulsantieraContainer"
        Me.pnlPulsantieraContainer.Size = New System.Drawing.Size(823, 43)
        Me.pnlPulsantieraContainer.TabIndex = 0
        '
        'cmdDuplica
        '
        Me.cmdDuplica.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.cmdDuplica.Location = New System.Drawing.Point(376, 5)
        Me.cmdDuplica.Name = "cmdDuplica"
        Me.cmdDuplica.Size = New System.Drawing.Size(89, 30)
        Me.cmdDuplica.TabIndex = 20
        Me.cmdDuplica.Text = "Duplica Ricetta"
        '
        'cmdAnnulla
        '
        Me.cmdAnnulla.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdAnnulla.Location = New System.Drawing.Point(731, 5)
        Me.cmdAnnulla.Name = "cmdAnnulla"
        Me.cmdAnnulla.Size = New System.Drawing.Size(89, 30)
        Me.cmdAnnulla.TabIndex = 18
        Me.cmdAnnulla.Text = "Esci"
        '
        'cmdConferma
        '
        Me.cmdConferma.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.cmdConferma.Location = New System.Drawing.Point(8, 5)
        Me.cmdConferma.Name = "cmdConferma"
        Me.cmdConferma.Size = New System.Drawing.Size(89, 30)
        Me.cmdConferma.TabIndex = 19
        Me.cmdConferma.Text = "Salva Ricetta"
        '
        'DbZalsarex1
        '
        Me.DbZalsarex1.DataSetName = "dbZalsarex"
        Me.DbZalsarex1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(25, 151)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(78, 13)
        Me.Label18.TabIndex = 96
        Me.Label18.Text = "Ultima modifica"
        '
        'lblUltimaModifica
        '
        Me.lblUltimaModifica.AutoSize = True
        Me.lblUltimaModifica.Location = New System.Drawing.Point(114, 151)
        Me.lblUltimaModifica.Name = "lblUltimaModifica"
        Me.lblUltimaModifica.Size = New System.Drawing.Size(78, 13)
        Me.lblUltimaModifica.TabIndex = 97
        Me.lblUltimaModifica.Text = "Ultima modifica"
        '
        'frmRicetta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(831, 555)
        Me.Controls.Add(Me.uiPanel0)
        Me.Name = "frmRicetta"
        Me.Text = "Gestione Ricette"
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel0.ResumeLayout(False)
        CType(Me.pnlTestata, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTestata.ResumeLayout(False)
        Me.uiPanel1Container.ResumeLayout(False)
        Me.uiPanel1Container.PerformLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTab1.ResumeLayout(False)
        Me.UiTabPage1.ResumeLayout(False)
        Me.UiTabPage1.PerformLayout()
        Me.UiTabPage2.ResumeLayout(False)
        Me.UiTabPage2.PerformLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.UiGroupBox1.PerformLayout()
        CType(Me.pnlDettaglio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDettaglio.ResumeLayout(False)
        CType(Me.pnlEditDettaglio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEditDettaglio.ResumeLayout(False)
        Me.pnlEditDettaglioContainer.ResumeLayout(False)
        Me.pnlEditDettaglioContainer.PerformLayout()
        CType(Me.lstDettaglio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.lstDettaglio.ResumeLayout(False)
        Me.lstDettaglioContainer.ResumeLayout(False)
        CType(Me.grdDettaglio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlPulsantiera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPulsantiera.ResumeLayout(False)
        Me.pnlPulsantieraContainer.ResumeLayout(False)
        CType(Me.DbZalsarex1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiPanel0 As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
    Friend WithEvents pnlTestata As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel1Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents pnlDettaglio As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents pnlPulsantiera As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents pnlPulsantieraContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents pnlEditDettaglio As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents pnlEditDettaglioContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents lstDettaglio As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents lstDettaglioContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents cmbTipologia As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtRicetta As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtID As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents grdDettaglio As Janus.Windows.GridEX.GridEX
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents cmdCercaArticolo As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtGestionale As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbArticolo As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdAnnulla As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdConferma As Janus.Windows.EditControls.UIButton
    Friend WithEvents DbZalsarex1 As Zalsarex.dbZalsarex
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtNoteDettaglio As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtQuantitaDettaglio As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cmdCercaArticoloDettaglio As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtGestionaleDettaglio As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbArticoloDettaglio As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdAggiungiDettaglio As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtIDDettaglio As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cmbModificaDettaglio As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmbEliminaDettaglio As Janus.Windows.EditControls.UIButton
    Friend WithEvents lblUM As System.Windows.Forms.Label
    Friend WithEvents txtGiriStandard As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtResaAttesa As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDurataMesi As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnNuovoIngrediente As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtEtichettaTipo As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmdDuplica As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmbStatoRicetta As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtNote As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents UiTab1 As Janus.Windows.UI.Tab.UITab
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtEvento4 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtEvento3 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtEvento2 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtEvento1 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents lblUltimaModifica As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
End Class
