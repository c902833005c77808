<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddLottoPF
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
        Me.components = New System.ComponentModel.Container()
        Dim JanusColorScheme1 As Janus.Windows.Common.JanusColorScheme = New Janus.Windows.Common.JanusColorScheme()
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.uiPanel1 = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uiPanel2 = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.pnlNuovoLotto = New Janus.Windows.UI.Dock.UIPanel()
        Me.pnlNuovoLottoContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.UiTab1 = New Janus.Windows.UI.Tab.UITab()
        Me.tabRivenduto = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox()
        Me.cmdEliminaFornitore = New Janus.Windows.EditControls.UIButton()
        Me.UiGroupBox3 = New Janus.Windows.EditControls.UIGroupBox()
        Me.dtaRifDataDDT = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.txtRifDDT = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtRifCodArtFornitore = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtRifLottoFornitore = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmdScegliFornitore = New Janus.Windows.EditControls.UIButton()
        Me.txtCodiceFornitore = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbFornitore = New System.Windows.Forms.ComboBox()
        Me.tabLavorato = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiGroupBox4 = New Janus.Windows.EditControls.UIGroupBox()
        Me.cmbCancellaLotto = New Janus.Windows.EditControls.UIButton()
        Me.txtDescrizioneArticoloLottoOrigine = New System.Windows.Forms.TextBox()
        Me.txtIDArticoloLottoOrigine = New System.Windows.Forms.TextBox()
        Me.cmdScegliArticoloLottoOrigine = New Janus.Windows.EditControls.UIButton()
        Me.txtArticoloLottoOrigine = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtIDLottoOrigine = New System.Windows.Forms.TextBox()
        Me.dtaDataScadenzaLottoOrigine = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.cmdScegliLottoOrigine = New Janus.Windows.EditControls.UIButton()
        Me.txtLottoOrigine = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmdCercaArticolo = New Janus.Windows.EditControls.UIButton()
        Me.txtGestionale = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbArticolo = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dtaConsegna = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.cmbStato = New Janus.Windows.EditControls.UIComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtResaPerGiro = New System.Windows.Forms.TextBox()
        Me.txtCodifica = New System.Windows.Forms.TextBox()
        Me.txtIDLotto = New System.Windows.Forms.TextBox()
        Me.txtIDRicetta = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtaScadenza = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.dtaProduzione = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.chkLottoEsaurito = New Janus.Windows.EditControls.UICheckBox()
        Me.txtLotto = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtQuantita = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.uiPanel0 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel0Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.btnAnnulla = New Janus.Windows.EditControls.UIButton()
        Me.btnConferma = New Janus.Windows.EditControls.UIButton()
        Me.DbZalsarex1 = New Zalsarex.dbZalsarex()
        Me.pnlLotto = New Janus.Windows.UI.Dock.UIPanel()
        Me.pnlLottoContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.pnlOrigine = New Janus.Windows.UI.Dock.UIPanel()
        Me.pnlOrigineContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel1.SuspendLayout()
        CType(Me.uiPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel2.SuspendLayout()
        CType(Me.pnlNuovoLotto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNuovoLotto.SuspendLayout()
        Me.pnlNuovoLottoContainer.SuspendLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTab1.SuspendLayout()
        Me.tabRivenduto.SuspendLayout()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox2.SuspendLayout()
        CType(Me.UiGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox3.SuspendLayout()
        Me.tabLavorato.SuspendLayout()
        CType(Me.UiGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox4.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel0.SuspendLayout()
        Me.uiPanel0Container.SuspendLayout()
        CType(Me.DbZalsarex1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlLotto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLotto.SuspendLayout()
        CType(Me.pnlOrigine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOrigine.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.VisualStyleManager = Me.VisualStyleManager1
        Me.uiPanel1.Id = New System.Guid("ae634907-14a8-4ff1-bf5b-4b8f5c3e0007")
        Me.uiPanel1.StaticGroup = True
        Me.uiPanel2.Id = New System.Guid("dbcf7237-9727-4106-933d-60dde529a82c")
        Me.uiPanel2.StaticGroup = True
        Me.pnlNuovoLotto.Id = New System.Guid("134f1b4e-f6c4-49a3-a297-73c784c0f673")
        Me.uiPanel2.Panels.Add(Me.pnlNuovoLotto)
        Me.uiPanel1.Panels.Add(Me.uiPanel2)
        Me.uiPanel0.Id = New System.Guid("d0be3966-9cf7-445b-9b66-e431f443f3c7")
        Me.uiPanel1.Panels.Add(Me.uiPanel0)
        Me.UiPanelManager1.Panels.Add(Me.uiPanel1)
        '
        'Design Time Panel Info:
        '
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("ae634907-14a8-4ff1-bf5b-4b8f5c3e0007"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, Janus.Windows.UI.Dock.PanelDockStyle.Fill, True, New System.Drawing.Size(643, 678), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("dbcf7237-9727-4106-933d-60dde529a82c"), New System.Guid("ae634907-14a8-4ff1-bf5b-4b8f5c3e0007"), Janus.Windows.UI.Dock.PanelGroupStyle.VerticalTiles, True, 594, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("134f1b4e-f6c4-49a3-a297-73c784c0f673"), New System.Guid("dbcf7237-9727-4106-933d-60dde529a82c"), 243, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("d0be3966-9cf7-445b-9b66-e431f443f3c7"), New System.Guid("ae634907-14a8-4ff1-bf5b-4b8f5c3e0007"), 80, True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("ae634907-14a8-4ff1-bf5b-4b8f5c3e0007"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("dbcf7237-9727-4106-933d-60dde529a82c"), Janus.Windows.UI.Dock.PanelGroupStyle.VerticalTiles, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("134f1b4e-f6c4-49a3-a297-73c784c0f673"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("90022634-9fc8-49dd-88d1-3865e9ca7529"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("d0be3966-9cf7-445b-9b66-e431f443f3c7"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("5131d96d-b1be-47a6-a84f-f0f5c8c70e57"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'VisualStyleManager1
        '
        JanusColorScheme1.HighlightTextColor = System.Drawing.SystemColors.HighlightText
        JanusColorScheme1.Name = "Scheme0"
        JanusColorScheme1.OfficeCustomColor = System.Drawing.Color.Empty
        Me.VisualStyleManager1.ColorSchemes.Add(JanusColorScheme1)
        '
        'uiPanel1
        '
        Me.uiPanel1.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel1.Location = New System.Drawing.Point(3, 3)
        Me.uiPanel1.Name = "uiPanel1"
        Me.uiPanel1.Size = New System.Drawing.Size(643, 678)
        Me.uiPanel1.TabIndex = 4
        Me.uiPanel1.Text = "Panel 1"
        '
        'uiPanel2
        '
        Me.uiPanel2.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel2.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.VerticalTiles
        Me.uiPanel2.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel2.Name = "uiPanel2"
        Me.uiPanel2.Size = New System.Drawing.Size(643, 594)
        Me.uiPanel2.TabIndex = 4
        Me.uiPanel2.Text = "Panel 2"
        '
        'pnlNuovoLotto
        '
        Me.pnlNuovoLotto.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlNuovoLotto.InnerContainer = Me.pnlNuovoLottoContainer
        Me.pnlNuovoLotto.Location = New System.Drawing.Point(0, 0)
        Me.pnlNuovoLotto.Name = "pnlNuovoLotto"
        Me.pnlNuovoLotto.Size = New System.Drawing.Size(643, 594)
        Me.pnlNuovoLotto.TabIndex = 4
        Me.pnlNuovoLotto.Text = "Nuovo Lotto"
        '
        'pnlNuovoLottoContainer
        '
        Me.pnlNuovoLottoContainer.Controls.Add(Me.UiTab1)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.UiGroupBox1)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.Label9)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.dtaConsegna)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.cmbStato)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.Label14)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtResaPerGiro)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtCodifica)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtIDLotto)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtIDRicetta)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.Label6)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.Label5)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.dtaScadenza)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.dtaProduzione)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.chkLottoEsaurito)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtLotto)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.Label1)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtQuantita)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.Label3)
        Me.pnlNuovoLottoContainer.Location = New System.Drawing.Point(1, 23)
        Me.pnlNuovoLottoContainer.Name = "pnlNuovoLottoContainer"
        Me.pnlNuovoLottoContainer.Size = New System.Drawing.Size(641, 570)
        Me.pnlNuovoLottoContainer.TabIndex = 26
        '
        'UiTab1
        '
        Me.UiTab1.FirstTabOffset = 3
        Me.UiTab1.Location = New System.Drawing.Point(12, 134)
        Me.UiTab1.Name = "UiTab1"
        Me.UiTab1.Size = New System.Drawing.Size(617, 194)
        Me.UiTab1.TabIndex = 5
        Me.UiTab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.tabRivenduto, Me.tabLavorato})
        Me.UiTab1.VisualStyleManager = Me.VisualStyleManager1
        '
        'tabRivenduto
        '
        Me.tabRivenduto.Controls.Add(Me.UiGroupBox2)
        Me.tabRivenduto.Location = New System.Drawing.Point(1, 28)
        Me.tabRivenduto.Name = "tabRivenduto"
        Me.tabRivenduto.Size = New System.Drawing.Size(615, 165)
        Me.tabRivenduto.TabStop = True
        Me.tabRivenduto.Text = "Dati Prodotto Finito Rivenduto"
        '
        'UiGroupBox2
        '
        Me.UiGroupBox2.Controls.Add(Me.cmdEliminaFornitore)
        Me.UiGroupBox2.Controls.Add(Me.UiGroupBox3)
        Me.UiGroupBox2.Controls.Add(Me.txtRifCodArtFornitore)
        Me.UiGroupBox2.Controls.Add(Me.Label12)
        Me.UiGroupBox2.Controls.Add(Me.txtRifLottoFornitore)
        Me.UiGroupBox2.Controls.Add(Me.Label11)
        Me.UiGroupBox2.Controls.Add(Me.cmdScegliFornitore)
        Me.UiGroupBox2.Controls.Add(Me.txtCodiceFornitore)
        Me.UiGroupBox2.Controls.Add(Me.Label10)
        Me.UiGroupBox2.Controls.Add(Me.Label8)
        Me.UiGroupBox2.Controls.Add(Me.cmbFornitore)
        Me.UiGroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UiGroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox2.Size = New System.Drawing.Size(615, 165)
        Me.UiGroupBox2.TabIndex = 6
        Me.UiGroupBox2.Text = "Fornitore"
        Me.UiGroupBox2.VisualStyleManager = Me.VisualStyleManager1
        '
        'cmdEliminaFornitore
        '
        Me.cmdEliminaFornitore.Location = New System.Drawing.Point(525, 11)
        Me.cmdEliminaFornitore.Name = "cmdEliminaFornitore"
        Me.cmdEliminaFornitore.Size = New System.Drawing.Size(39, 28)
        Me.cmdEliminaFornitore.TabIndex = 97
        Me.cmdEliminaFornitore.Text = "X"
        Me.cmdEliminaFornitore.VisualStyleManager = Me.VisualStyleManager1
        '
        'UiGroupBox3
        '
        Me.UiGroupBox3.Controls.Add(Me.dtaRifDataDDT)
        Me.UiGroupBox3.Controls.Add(Me.txtRifDDT)
        Me.UiGroupBox3.Controls.Add(Me.Label4)
        Me.UiGroupBox3.Controls.Add(Me.Label13)
        Me.UiGroupBox3.Location = New System.Drawing.Point(343, 77)
        Me.UiGroupBox3.Name = "UiGroupBox3"
        Me.UiGroupBox3.Size = New System.Drawing.Size(266, 83)
        Me.UiGroupBox3.TabIndex = 93
        Me.UiGroupBox3.Text = "DDT"
        Me.UiGroupBox3.VisualStyleManager = Me.VisualStyleManager1
        '
        'dtaRifDataDDT
        '
        Me.dtaRifDataDDT.DropDownCalendar.Visible = False
        Me.dtaRifDataDDT.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaRifDataDDT.Location = New System.Drawing.Point(72, 47)
        Me.dtaRifDataDDT.Name = "dtaRifDataDDT"
        Me.dtaRifDataDDT.Size = New System.Drawing.Size(187, 26)
        Me.dtaRifDataDDT.TabIndex = 9
        Me.dtaRifDataDDT.Value = New Date(2013, 10, 1, 0, 0, 0, 0)
        Me.dtaRifDataDDT.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaRifDataDDT.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtRifDDT
        '
        Me.txtRifDDT.Location = New System.Drawing.Point(73, 15)
        Me.txtRifDDT.Name = "txtRifDDT"
        Me.txtRifDDT.Size = New System.Drawing.Size(187, 26)
        Me.txtRifDDT.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 20)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "Numero"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 51)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(44, 20)
        Me.Label13.TabIndex = 53
        Me.Label13.Text = "Data"
        '
        'txtRifCodArtFornitore
        '
        Me.txtRifCodArtFornitore.Location = New System.Drawing.Point(202, 124)
        Me.txtRifCodArtFornitore.Name = "txtRifCodArtFornitore"
        Me.txtRifCodArtFornitore.Size = New System.Drawing.Size(120, 26)
        Me.txtRifCodArtFornitore.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(13, 127)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(183, 20)
        Me.Label12.TabIndex = 96
        Me.Label12.Text = "Codice Articolo Fornitore"
        '
        'txtRifLottoFornitore
        '
        Me.txtRifLottoFornitore.Location = New System.Drawing.Point(202, 89)
        Me.txtRifLottoFornitore.Name = "txtRifLottoFornitore"
        Me.txtRifLottoFornitore.Size = New System.Drawing.Size(120, 26)
        Me.txtRifLottoFornitore.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(14, 92)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(109, 20)
        Me.Label11.TabIndex = 94
        Me.Label11.Text = "Lotto fornitore"
        '
        'cmdScegliFornitore
        '
        Me.cmdScegliFornitore.Location = New System.Drawing.Point(570, 11)
        Me.cmdScegliFornitore.Name = "cmdScegliFornitore"
        Me.cmdScegliFornitore.Size = New System.Drawing.Size(39, 28)
        Me.cmdScegliFornitore.TabIndex = 4
        Me.cmdScegliFornitore.Text = "..."
        Me.cmdScegliFornitore.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtCodiceFornitore
        '
        Me.txtCodiceFornitore.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCodiceFornitore.Location = New System.Drawing.Point(92, 13)
        Me.txtCodiceFornitore.Name = "txtCodiceFornitore"
        Me.txtCodiceFornitore.Size = New System.Drawing.Size(429, 26)
        Me.txtCodiceFornitore.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(13, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 20)
        Me.Label10.TabIndex = 91
        Me.Label10.Text = "Codice"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 20)
        Me.Label8.TabIndex = 88
        Me.Label8.Text = "Fornitore"
        '
        'cmbFornitore
        '
        Me.cmbFornitore.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbFornitore.FormattingEnabled = True
        Me.cmbFornitore.Location = New System.Drawing.Point(92, 43)
        Me.cmbFornitore.Name = "cmbFornitore"
        Me.cmbFornitore.Size = New System.Drawing.Size(517, 28)
        Me.cmbFornitore.TabIndex = 5
        '
        'tabLavorato
        '
        Me.tabLavorato.Controls.Add(Me.UiGroupBox4)
        Me.tabLavorato.Location = New System.Drawing.Point(1, 28)
        Me.tabLavorato.Name = "tabLavorato"
        Me.tabLavorato.Size = New System.Drawing.Size(615, 165)
        Me.tabLavorato.TabStop = True
        Me.tabLavorato.Text = "Dati Prodotto Finito Lavorato"
        '
        'UiGroupBox4
        '
        Me.UiGroupBox4.Controls.Add(Me.cmbCancellaLotto)
        Me.UiGroupBox4.Controls.Add(Me.txtDescrizioneArticoloLottoOrigine)
        Me.UiGroupBox4.Controls.Add(Me.txtIDArticoloLottoOrigine)
        Me.UiGroupBox4.Controls.Add(Me.cmdScegliArticoloLottoOrigine)
        Me.UiGroupBox4.Controls.Add(Me.txtArticoloLottoOrigine)
        Me.UiGroupBox4.Controls.Add(Me.Label16)
        Me.UiGroupBox4.Controls.Add(Me.txtIDLottoOrigine)
        Me.UiGroupBox4.Controls.Add(Me.dtaDataScadenzaLottoOrigine)
        Me.UiGroupBox4.Controls.Add(Me.cmdScegliLottoOrigine)
        Me.UiGroupBox4.Controls.Add(Me.txtLottoOrigine)
        Me.UiGroupBox4.Controls.Add(Me.Label19)
        Me.UiGroupBox4.Controls.Add(Me.Label20)
        Me.UiGroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UiGroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.UiGroupBox4.Name = "UiGroupBox4"
        Me.UiGroupBox4.Size = New System.Drawing.Size(615, 165)
        Me.UiGroupBox4.TabIndex = 7
        Me.UiGroupBox4.Text = "Lotto di origine"
        Me.UiGroupBox4.VisualStyleManager = Me.VisualStyleManager1
        '
        'cmbCancellaLotto
        '
        Me.cmbCancellaLotto.Location = New System.Drawing.Point(511, 84)
        Me.cmbCancellaLotto.Name = "cmbCancellaLotto"
        Me.cmbCancellaLotto.Size = New System.Drawing.Size(39, 28)
        Me.cmbCancellaLotto.TabIndex = 102
        Me.cmbCancellaLotto.Text = "X"
        Me.cmbCancellaLotto.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtDescrizioneArticoloLottoOrigine
        '
        Me.txtDescrizioneArticoloLottoOrigine.Location = New System.Drawing.Point(93, 54)
        Me.txtDescrizioneArticoloLottoOrigine.Name = "txtDescrizioneArticoloLottoOrigine"
        Me.txtDescrizioneArticoloLottoOrigine.ReadOnly = True
        Me.txtDescrizioneArticoloLottoOrigine.Size = New System.Drawing.Size(457, 26)
        Me.txtDescrizioneArticoloLottoOrigine.TabIndex = 12
        '
        'txtIDArticoloLottoOrigine
        '
        Me.txtIDArticoloLottoOrigine.Location = New System.Drawing.Point(411, 122)
        Me.txtIDArticoloLottoOrigine.Name = "txtIDArticoloLottoOrigine"
        Me.txtIDArticoloLottoOrigine.ReadOnly = True
        Me.txtIDArticoloLottoOrigine.Size = New System.Drawing.Size(62, 26)
        Me.txtIDArticoloLottoOrigine.TabIndex = 101
        Me.txtIDArticoloLottoOrigine.TabStop = False
        Me.txtIDArticoloLottoOrigine.Visible = False
        '
        'cmdScegliArticoloLottoOrigine
        '
        Me.cmdScegliArticoloLottoOrigine.Enabled = False
        Me.cmdScegliArticoloLottoOrigine.Location = New System.Drawing.Point(556, 17)
        Me.cmdScegliArticoloLottoOrigine.Name = "cmdScegliArticoloLottoOrigine"
        Me.cmdScegliArticoloLottoOrigine.Size = New System.Drawing.Size(40, 31)
        Me.cmdScegliArticoloLottoOrigine.TabIndex = 11
        Me.cmdScegliArticoloLottoOrigine.Text = "..."
        Me.cmdScegliArticoloLottoOrigine.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtArticoloLottoOrigine
        '
        Me.txtArticoloLottoOrigine.Location = New System.Drawing.Point(93, 22)
        Me.txtArticoloLottoOrigine.Name = "txtArticoloLottoOrigine"
        Me.txtArticoloLottoOrigine.ReadOnly = True
        Me.txtArticoloLottoOrigine.Size = New System.Drawing.Size(457, 26)
        Me.txtArticoloLottoOrigine.TabIndex = 10
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(12, 22)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(62, 20)
        Me.Label16.TabIndex = 100
        Me.Label16.Text = "Articolo"
        '
        'txtIDLottoOrigine
        '
        Me.txtIDLottoOrigine.Location = New System.Drawing.Point(486, 122)
        Me.txtIDLottoOrigine.Name = "txtIDLottoOrigine"
        Me.txtIDLottoOrigine.ReadOnly = True
        Me.txtIDLottoOrigine.Size = New System.Drawing.Size(62, 26)
        Me.txtIDLottoOrigine.TabIndex = 96
        Me.txtIDLottoOrigine.TabStop = False
        Me.txtIDLottoOrigine.Visible = False
        '
        'dtaDataScadenzaLottoOrigine
        '
        Me.dtaDataScadenzaLottoOrigine.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaDataScadenzaLottoOrigine.Location = New System.Drawing.Point(140, 118)
        Me.dtaDataScadenzaLottoOrigine.Name = "dtaDataScadenzaLottoOrigine"
        Me.dtaDataScadenzaLottoOrigine.Size = New System.Drawing.Size(126, 26)
        Me.dtaDataScadenzaLottoOrigine.TabIndex = 15
        Me.dtaDataScadenzaLottoOrigine.Value = New Date(2013, 10, 1, 0, 0, 0, 0)
        Me.dtaDataScadenzaLottoOrigine.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaDataScadenzaLottoOrigine.VisualStyleManager = Me.VisualStyleManager1
        '
        'cmdScegliLottoOrigine
        '
        Me.cmdScegliLottoOrigine.Location = New System.Drawing.Point(556, 79)
        Me.cmdScegliLottoOrigine.Name = "cmdScegliLottoOrigine"
        Me.cmdScegliLottoOrigine.Size = New System.Drawing.Size(40, 33)
        Me.cmdScegliLottoOrigine.TabIndex = 14
        Me.cmdScegliLottoOrigine.Text = "..."
        Me.cmdScegliLottoOrigine.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtLottoOrigine
        '
        Me.txtLottoOrigine.Location = New System.Drawing.Point(93, 86)
        Me.txtLottoOrigine.Name = "txtLottoOrigine"
        Me.txtLottoOrigine.Size = New System.Drawing.Size(414, 26)
        Me.txtLottoOrigine.TabIndex = 13
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(14, 89)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(58, 20)
        Me.Label19.TabIndex = 91
        Me.Label19.Text = "Codice"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(14, 122)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(120, 20)
        Me.Label20.TabIndex = 88
        Me.Label20.Text = "Data Scadenza"
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Controls.Add(Me.txtNote)
        Me.UiGroupBox1.Controls.Add(Me.Label15)
        Me.UiGroupBox1.Controls.Add(Me.cmdCercaArticolo)
        Me.UiGroupBox1.Controls.Add(Me.txtGestionale)
        Me.UiGroupBox1.Controls.Add(Me.Label2)
        Me.UiGroupBox1.Controls.Add(Me.cmbArticolo)
        Me.UiGroupBox1.Controls.Add(Me.Label7)
        Me.UiGroupBox1.Location = New System.Drawing.Point(12, 6)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(617, 122)
        Me.UiGroupBox1.TabIndex = 0
        Me.UiGroupBox1.Text = "Articolo"
        Me.UiGroupBox1.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(111, 85)
        Me.txtNote.MaxLength = 150
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(477, 26)
        Me.txtNote.TabIndex = 71
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(14, 88)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 20)
        Me.Label15.TabIndex = 70
        Me.Label15.Text = "Note"
        '
        'cmdCercaArticolo
        '
        Me.cmdCercaArticolo.Location = New System.Drawing.Point(556, 17)
        Me.cmdCercaArticolo.Name = "cmdCercaArticolo"
        Me.cmdCercaArticolo.Size = New System.Drawing.Size(39, 28)
        Me.cmdCercaArticolo.TabIndex = 1
        Me.cmdCercaArticolo.Text = "..."
        Me.cmdCercaArticolo.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtGestionale
        '
        Me.txtGestionale.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtGestionale.Location = New System.Drawing.Point(111, 19)
        Me.txtGestionale.Name = "txtGestionale"
        Me.txtGestionale.Size = New System.Drawing.Size(438, 26)
        Me.txtGestionale.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 20)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "Gestionale"
        '
        'cmbArticolo
        '
        Me.cmbArticolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbArticolo.FormattingEnabled = True
        Me.cmbArticolo.Location = New System.Drawing.Point(111, 51)
        Me.cmbArticolo.Name = "cmbArticolo"
        Me.cmbArticolo.Size = New System.Drawing.Size(477, 28)
        Me.cmbArticolo.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 20)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "Articolo"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(25, 404)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(137, 20)
        Me.Label9.TabIndex = 90
        Me.Label9.Text = "Data di Consegna"
        '
        'dtaConsegna
        '
        Me.dtaConsegna.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaConsegna.Location = New System.Drawing.Point(183, 398)
        Me.dtaConsegna.Name = "dtaConsegna"
        Me.dtaConsegna.Size = New System.Drawing.Size(150, 26)
        Me.dtaConsegna.TabIndex = 18
        Me.dtaConsegna.Value = New Date(2013, 10, 1, 0, 0, 0, 0)
        Me.dtaConsegna.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaConsegna.VisualStyleManager = Me.VisualStyleManager1
        '
        'cmbStato
        '
        Me.cmbStato.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cmbStato.DisplayMember = "Descrizione"
        Me.cmbStato.Location = New System.Drawing.Point(441, 369)
        Me.cmbStato.Name = "cmbStato"
        Me.cmbStato.Size = New System.Drawing.Size(187, 26)
        Me.cmbStato.TabIndex = 22
        Me.cmbStato.ValueMember = "Codice"
        Me.cmbStato.VisualStyleManager = Me.VisualStyleManager1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(377, 375)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 20)
        Me.Label14.TabIndex = 85
        Me.Label14.Text = "Stato"
        '
        'txtResaPerGiro
        '
        Me.txtResaPerGiro.Location = New System.Drawing.Point(292, 511)
        Me.txtResaPerGiro.Name = "txtResaPerGiro"
        Me.txtResaPerGiro.ReadOnly = True
        Me.txtResaPerGiro.Size = New System.Drawing.Size(41, 26)
        Me.txtResaPerGiro.TabIndex = 78
        Me.txtResaPerGiro.TabStop = False
        Me.txtResaPerGiro.Visible = False
        '
        'txtCodifica
        '
        Me.txtCodifica.Location = New System.Drawing.Point(339, 511)
        Me.txtCodifica.Name = "txtCodifica"
        Me.txtCodifica.ReadOnly = True
        Me.txtCodifica.Size = New System.Drawing.Size(41, 26)
        Me.txtCodifica.TabIndex = 75
        Me.txtCodifica.TabStop = False
        Me.txtCodifica.Visible = False
        '
        'txtIDLotto
        '
        Me.txtIDLotto.Location = New System.Drawing.Point(473, 511)
        Me.txtIDLotto.Name = "txtIDLotto"
        Me.txtIDLotto.ReadOnly = True
        Me.txtIDLotto.Size = New System.Drawing.Size(61, 26)
        Me.txtIDLotto.TabIndex = 72
        Me.txtIDLotto.TabStop = False
        Me.txtIDLotto.Visible = False
        '
        'txtIDRicetta
        '
        Me.txtIDRicetta.Location = New System.Drawing.Point(392, 511)
        Me.txtIDRicetta.Name = "txtIDRicetta"
        Me.txtIDRicetta.ReadOnly = True
        Me.txtIDRicetta.Size = New System.Drawing.Size(61, 26)
        Me.txtIDRicetta.TabIndex = 66
        Me.txtIDRicetta.TabStop = False
        Me.txtIDRicetta.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(25, 436)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(136, 20)
        Me.Label6.TabIndex = 57
        Me.Label6.Text = "Data di Scadenza"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(25, 467)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 20)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = "Data di Produzione"
        '
        'dtaScadenza
        '
        Me.dtaScadenza.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaScadenza.Location = New System.Drawing.Point(183, 430)
        Me.dtaScadenza.Name = "dtaScadenza"
        Me.dtaScadenza.Size = New System.Drawing.Size(150, 26)
        Me.dtaScadenza.TabIndex = 19
        Me.dtaScadenza.Value = New Date(2013, 10, 1, 0, 0, 0, 0)
        Me.dtaScadenza.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaScadenza.VisualStyleManager = Me.VisualStyleManager1
        '
        'dtaProduzione
        '
        Me.dtaProduzione.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaProduzione.Location = New System.Drawing.Point(183, 461)
        Me.dtaProduzione.Name = "dtaProduzione"
        Me.dtaProduzione.ShowCheckBox = True
        Me.dtaProduzione.Size = New System.Drawing.Size(150, 26)
        Me.dtaProduzione.TabIndex = 20
        Me.dtaProduzione.Value = New Date(2013, 10, 1, 0, 0, 0, 0)
        Me.dtaProduzione.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaProduzione.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkLottoEsaurito
        '
        Me.chkLottoEsaurito.Location = New System.Drawing.Point(381, 340)
        Me.chkLottoEsaurito.Name = "chkLottoEsaurito"
        Me.chkLottoEsaurito.Size = New System.Drawing.Size(215, 23)
        Me.chkLottoEsaurito.TabIndex = 21
        Me.chkLottoEsaurito.Text = "Lotto Esaurito"
        Me.chkLottoEsaurito.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtLotto
        '
        Me.txtLotto.Location = New System.Drawing.Point(122, 365)
        Me.txtLotto.Name = "txtLotto"
        Me.txtLotto.Size = New System.Drawing.Size(211, 26)
        Me.txtLotto.TabIndex = 17
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 368)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 20)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Lotto"
        '
        'txtQuantita
        '
        Me.txtQuantita.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtQuantita.Location = New System.Drawing.Point(123, 333)
        Me.txtQuantita.Name = "txtQuantita"
        Me.txtQuantita.Size = New System.Drawing.Size(211, 26)
        Me.txtQuantita.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(25, 336)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 20)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "Quantità"
        '
        'uiPanel0
        '
        Me.uiPanel0.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel0.InnerContainer = Me.uiPanel0Container
        Me.uiPanel0.Location = New System.Drawing.Point(0, 598)
        Me.uiPanel0.Name = "uiPanel0"
        Me.uiPanel0.Size = New System.Drawing.Size(643, 80)
        Me.uiPanel0.TabIndex = 4
        Me.uiPanel0.Text = "Panel 0"
        '
        'uiPanel0Container
        '
        Me.uiPanel0Container.Controls.Add(Me.btnAnnulla)
        Me.uiPanel0Container.Controls.Add(Me.btnConferma)
        Me.uiPanel0Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel0Container.Name = "uiPanel0Container"
        Me.uiPanel0Container.Size = New System.Drawing.Size(641, 78)
        Me.uiPanel0Container.TabIndex = 26
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnnulla.Location = New System.Drawing.Point(534, 3)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(104, 72)
        Me.btnAnnulla.TabIndex = 26
        Me.btnAnnulla.Text = "ESCI"
        Me.btnAnnulla.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnConferma
        '
        Me.btnConferma.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConferma.Location = New System.Drawing.Point(413, 2)
        Me.btnConferma.Name = "btnConferma"
        Me.btnConferma.Size = New System.Drawing.Size(107, 73)
        Me.btnConferma.TabIndex = 25
        Me.btnConferma.Text = "CONFERMA"
        Me.btnConferma.VisualStyleManager = Me.VisualStyleManager1
        '
        'DbZalsarex1
        '
        Me.DbZalsarex1.DataSetName = "dbZalsarex"
        Me.DbZalsarex1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'pnlLotto
        '
        Me.pnlLotto.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[True]
        Me.pnlLotto.InnerContainer = Me.pnlLottoContainer
        Me.pnlLotto.Location = New System.Drawing.Point(0, 0)
        Me.pnlLotto.Name = "pnlLotto"
        Me.pnlLotto.Size = New System.Drawing.Size(193, 388)
        Me.pnlLotto.TabIndex = 4
        Me.pnlLotto.Text = "Nuovo Lotto"
        '
        'pnlLottoContainer
        '
        Me.pnlLottoContainer.Location = New System.Drawing.Point(0, 0)
        Me.pnlLottoContainer.Name = "pnlLottoContainer"
        Me.pnlLottoContainer.Size = New System.Drawing.Size(193, 388)
        Me.pnlLottoContainer.TabIndex = 0
        '
        'pnlOrigine
        '
        Me.pnlOrigine.InnerContainer = Me.pnlOrigineContainer
        Me.pnlOrigine.Location = New System.Drawing.Point(197, 0)
        Me.pnlOrigine.Name = "pnlOrigine"
        Me.pnlOrigine.Size = New System.Drawing.Size(192, 388)
        Me.pnlOrigine.TabIndex = 4
        Me.pnlOrigine.Text = "Lotti di provenienza"
        '
        'pnlOrigineContainer
        '
        Me.pnlOrigineContainer.Location = New System.Drawing.Point(0, 0)
        Me.pnlOrigineContainer.Name = "pnlOrigineContainer"
        Me.pnlOrigineContainer.Size = New System.Drawing.Size(192, 388)
        Me.pnlOrigineContainer.TabIndex = 0
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.EditContextMenu.Key = ""
        Me.UiCommandManager1.Id = New System.Guid("0a5721eb-0f22-40fc-bfd3-25ff9054ef9d")
        Me.UiCommandManager1.LeftRebar = Me.LeftRebar1
        Me.UiCommandManager1.RightRebar = Me.RightRebar1
        Me.UiCommandManager1.TopRebar = Me.TopRebar1
        Me.UiCommandManager1.VisualStyleManager = Me.VisualStyleManager1
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.UiCommandManager1
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 684)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.Size = New System.Drawing.Size(649, 0)
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.UiCommandManager1
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 684)
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.UiCommandManager1
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(649, 0)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.Size = New System.Drawing.Size(0, 684)
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(649, 0)
        '
        'frmAddLottoPF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(649, 684)
        Me.Controls.Add(Me.uiPanel1)
        Me.Controls.Add(Me.LeftRebar1)
        Me.Controls.Add(Me.RightRebar1)
        Me.Controls.Add(Me.TopRebar1)
        Me.Controls.Add(Me.BottomRebar1)
        Me.Name = "frmAddLottoPF"
        Me.Text = "PRODOTTO FINITO"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel1.ResumeLayout(False)
        CType(Me.uiPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel2.ResumeLayout(False)
        CType(Me.pnlNuovoLotto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNuovoLotto.ResumeLayout(False)
        Me.pnlNuovoLottoContainer.ResumeLayout(False)
        Me.pnlNuovoLottoContainer.PerformLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTab1.ResumeLayout(False)
        Me.tabRivenduto.ResumeLayout(False)
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox2.ResumeLayout(False)
        Me.UiGroupBox2.PerformLayout()
        CType(Me.UiGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox3.ResumeLayout(False)
        Me.UiGroupBox3.PerformLayout()
        Me.tabLavorato.ResumeLayout(False)
        CType(Me.UiGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox4.ResumeLayout(False)
        Me.UiGroupBox4.PerformLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.UiGroupBox1.PerformLayout()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel0.ResumeLayout(False)
        Me.uiPanel0Container.ResumeLayout(False)
        CType(Me.DbZalsarex1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlLotto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLotto.ResumeLayout(False)
        CType(Me.pnlOrigine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOrigine.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiPanel1 As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
    Friend WithEvents pnlLotto As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents pnlLottoContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents pnlOrigine As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents pnlOrigineContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel2 As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiPanel0 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel0Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents pnlNuovoLotto As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents pnlNuovoLottoContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents DbZalsarex1 As Zalsarex.dbZalsarex
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtaScadenza As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents dtaProduzione As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents chkLottoEsaurito As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtLotto As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtQuantita As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtIDRicetta As System.Windows.Forms.TextBox
    Friend WithEvents txtIDLotto As System.Windows.Forms.TextBox
    Friend WithEvents txtCodifica As System.Windows.Forms.TextBox
    Friend WithEvents txtResaPerGiro As System.Windows.Forms.TextBox
    Friend WithEvents cmbStato As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents cmdCercaArticolo As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtGestionale As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbArticolo As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtaConsegna As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents UiTab1 As Janus.Windows.UI.Tab.UITab
    Friend WithEvents tabRivenduto As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiGroupBox2 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents UiGroupBox3 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents dtaRifDataDDT As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents txtRifDDT As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtRifCodArtFornitore As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtRifLottoFornitore As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmdScegliFornitore As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtCodiceFornitore As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbFornitore As System.Windows.Forms.ComboBox
    Friend WithEvents tabLavorato As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiGroupBox4 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents cmdScegliLottoOrigine As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtLottoOrigine As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents dtaDataScadenzaLottoOrigine As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents txtIDLottoOrigine As System.Windows.Forms.TextBox
    Friend WithEvents cmdScegliArticoloLottoOrigine As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtArticoloLottoOrigine As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtIDArticoloLottoOrigine As System.Windows.Forms.TextBox
    Friend WithEvents txtDescrizioneArticoloLottoOrigine As System.Windows.Forms.TextBox
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents btnAnnulla As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnConferma As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdEliminaFornitore As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmbCancellaLotto As Janus.Windows.EditControls.UIButton
End Class
