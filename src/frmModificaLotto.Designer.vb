Partial Class frmModificaLotto
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim JanusColorScheme1 As Janus.Windows.Common.JanusColorScheme = New Janus.Windows.Common.JanusColorScheme
        Dim grdTrasformazioni_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModificaLotto))
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.uiPanel1 = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.uiPanel2 = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.pnlNuovoLotto = New Janus.Windows.UI.Dock.UIPanel
        Me.pnlNuovoLottoContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtGiri = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkLavorazioneConclusa = New Janus.Windows.EditControls.UICheckBox
        Me.txtEtichettaTipo = New System.Windows.Forms.TextBox
        Me.txtQtaEffettivaOriginale = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtPrefissoLotto = New System.Windows.Forms.TextBox
        Me.chkLottoSenzaRicetta = New Janus.Windows.EditControls.UICheckBox
        Me.txtResaPerGiro = New System.Windows.Forms.TextBox
        Me.cmbStato = New Janus.Windows.EditControls.UIComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtResa = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtMesiScadenza = New System.Windows.Forms.TextBox
        Me.txtCodifica = New System.Windows.Forms.TextBox
        Me.txtIDLotto = New System.Windows.Forms.TextBox
        Me.txtIDRicetta = New System.Windows.Forms.TextBox
        Me.cmdScegliRicetta = New Janus.Windows.EditControls.UIButton
        Me.txtRicetta = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmdCercaArticolo = New Janus.Windows.EditControls.UIButton
        Me.txtGestionale = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbArticolo = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtaScadenza = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.dtaProduzione = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.chkLottoEsaurito = New Janus.Windows.EditControls.UICheckBox
        Me.txtQuantitaresidua = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtLotto = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtQuantita = New System.Windows.Forms.TextBox
        Me.pnlLotti = New Janus.Windows.UI.Dock.UIPanel
        Me.pnlLottiContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.cmdEliminaAssociazione = New Janus.Windows.EditControls.UIButton
        Me.grdTrasformazioni = New Janus.Windows.GridEX.GridEX
        Me.DbZalsarex1 = New Zalsarex.dbZalsarex
        Me.pnlLottiIn = New Janus.Windows.UI.Dock.UIPanel
        Me.pnlLottiInContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.grdLotto = New Janus.Windows.GridEX.GridEX
        Me.uiPanel0 = New Janus.Windows.UI.Dock.UIPanel
        Me.uiPanel0Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.btnConferma = New Janus.Windows.EditControls.UIButton
        Me.btnCreaLottoSuccessivo = New Janus.Windows.EditControls.UIButton
        Me.btnAnnulla = New Janus.Windows.EditControls.UIButton
        Me.btnAggiungiAltroIngrediente = New Janus.Windows.EditControls.UIButton
        Me.pnlLotto = New Janus.Windows.UI.Dock.UIPanel
        Me.pnlLottoContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.pnlOrigine = New Janus.Windows.UI.Dock.UIPanel
        Me.pnlOrigineContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.JanusSuperTip1 = New Janus.Windows.Common.JanusSuperTip(Me.components)
        Me.grpStatoLotto = New Janus.Windows.EditControls.UIGroupBox
        Me.cmdChiudiStato = New Janus.Windows.EditControls.UIButton
        Me.chkEvento4 = New Janus.Windows.EditControls.UICheckBox
        Me.chkEvento3 = New Janus.Windows.EditControls.UICheckBox
        Me.chkEvento2 = New Janus.Windows.EditControls.UICheckBox
        Me.chkEvento1 = New Janus.Windows.EditControls.UICheckBox
        Me.cmdApriStato = New Janus.Windows.EditControls.UIButton
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel1.SuspendLayout()
        CType(Me.uiPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel2.SuspendLayout()
        CType(Me.pnlNuovoLotto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNuovoLotto.SuspendLayout()
        Me.pnlNuovoLottoContainer.SuspendLayout()
        CType(Me.pnlLotti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLotti.SuspendLayout()
        Me.pnlLottiContainer.SuspendLayout()
        CType(Me.grdTrasformazioni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DbZalsarex1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlLottiIn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLottiIn.SuspendLayout()
        Me.pnlLottiInContainer.SuspendLayout()
        CType(Me.grdLotto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel0.SuspendLayout()
        Me.uiPanel0Container.SuspendLayout()
        CType(Me.pnlLotto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLotto.SuspendLayout()
        CType(Me.pnlOrigine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOrigine.SuspendLayout()
        CType(Me.grpStatoLotto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpStatoLotto.SuspendLayout()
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
        Me.pnlLotti.Id = New System.Guid("90022634-9fc8-49dd-88d1-3865e9ca7529")
        Me.uiPanel2.Panels.Add(Me.pnlLotti)
        Me.pnlLottiIn.Id = New System.Guid("2152f8fe-16b3-4296-888e-6e4155fcef3e")
        Me.uiPanel2.Panels.Add(Me.pnlLottiIn)
        Me.uiPanel1.Panels.Add(Me.uiPanel2)
        Me.uiPanel0.Id = New System.Guid("d0be3966-9cf7-445b-9b66-e431f443f3c7")
        Me.uiPanel1.Panels.Add(Me.uiPanel0)
        Me.UiPanelManager1.Panels.Add(Me.uiPanel1)
        '
        'Design Time Panel Info:
        '
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("ae634907-14a8-4ff1-bf5b-4b8f5c3e0007"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, Janus.Windows.UI.Dock.PanelDockStyle.Fill, True, New System.Drawing.Size(1008, 630), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("dbcf7237-9727-4106-933d-60dde529a82c"), New System.Guid("ae634907-14a8-4ff1-bf5b-4b8f5c3e0007"), Janus.Windows.UI.Dock.PanelGroupStyle.VerticalTiles, True, 567, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("134f1b4e-f6c4-49a3-a297-73c784c0f673"), New System.Guid("dbcf7237-9727-4106-933d-60dde529a82c"), 231, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("90022634-9fc8-49dd-88d1-3865e9ca7529"), New System.Guid("dbcf7237-9727-4106-933d-60dde529a82c"), 427, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("2152f8fe-16b3-4296-888e-6e4155fcef3e"), New System.Guid("dbcf7237-9727-4106-933d-60dde529a82c"), 342, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("d0be3966-9cf7-445b-9b66-e431f443f3c7"), New System.Guid("ae634907-14a8-4ff1-bf5b-4b8f5c3e0007"), 59, True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("ae634907-14a8-4ff1-bf5b-4b8f5c3e0007"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("dbcf7237-9727-4106-933d-60dde529a82c"), Janus.Windows.UI.Dock.PanelGroupStyle.VerticalTiles, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("134f1b4e-f6c4-49a3-a297-73c784c0f673"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("90022634-9fc8-49dd-88d1-3865e9ca7529"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("d0be3966-9cf7-445b-9b66-e431f443f3c7"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("2152f8fe-16b3-4296-888e-6e4155fcef3e"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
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
        Me.uiPanel1.Size = New System.Drawing.Size(1008, 630)
        Me.uiPanel1.TabIndex = 4
        Me.uiPanel1.Text = "Panel 1"
        '
        'uiPanel2
        '
        Me.uiPanel2.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel2.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.VerticalTiles
        Me.uiPanel2.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel2.Name = "uiPanel2"
        Me.uiPanel2.Size = New System.Drawing.Size(1008, 567)
        Me.uiPanel2.TabIndex = 4
        Me.uiPanel2.Text = "Panel 2"
        '
        'pnlNuovoLotto
        '
        Me.pnlNuovoLotto.InnerContainer = Me.pnlNuovoLottoContainer
        Me.pnlNuovoLotto.Location = New System.Drawing.Point(0, 0)
        Me.pnlNuovoLotto.MaximumSize = New System.Drawing.Size(0, 0)
        Me.pnlNuovoLotto.MinimumSize = New System.Drawing.Size(0, 0)
        Me.pnlNuovoLotto.Name = "pnlNuovoLotto"
        Me.pnlNuovoLotto.Size = New System.Drawing.Size(231, 567)
        Me.pnlNuovoLotto.TabIndex = 4
        Me.pnlNuovoLotto.Text = "Nuovo Lotto"
        '
        'pnlNuovoLottoContainer
        '
        Me.pnlNuovoLottoContainer.Controls.Add(Me.cmdApriStato)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.grpStatoLotto)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.Label13)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtGiri)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.Label3)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.chkLavorazioneConclusa)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtEtichettaTipo)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtQtaEffettivaOriginale)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.Label15)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtPrefissoLotto)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.chkLottoSenzaRicetta)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtResaPerGiro)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.cmbStato)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.Label14)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.Label10)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtResa)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.Label9)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtMesiScadenza)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtCodifica)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtIDLotto)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtIDRicetta)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.cmdScegliRicetta)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtRicetta)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.Label8)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.cmdCercaArticolo)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtGestionale)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.Label2)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.cmbArticolo)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.Label7)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.Label6)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.Label5)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.dtaScadenza)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.dtaProduzione)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.chkLottoEsaurito)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtQuantitaresidua)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.Label4)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtLotto)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.Label1)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtQuantita)
        Me.pnlNuovoLottoContainer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlNuovoLottoContainer.Location = New System.Drawing.Point(1, 23)
        Me.pnlNuovoLottoContainer.Name = "pnlNuovoLottoContainer"
        Me.pnlNuovoLottoContainer.Size = New System.Drawing.Size(229, 543)
        Me.pnlNuovoLottoContainer.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(135, 221)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(71, 13)
        Me.Label13.TabIndex = 105
        Me.Label13.Text = "Resa Unitaria"
        '
        'txtGiri
        '
        Me.txtGiri.Location = New System.Drawing.Point(12, 234)
        Me.txtGiri.Name = "txtGiri"
        Me.txtGiri.ReadOnly = True
        Me.txtGiri.Size = New System.Drawing.Size(87, 26)
        Me.txtGiri.TabIndex = 7
        Me.txtGiri.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(136, 263)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 102
        Me.Label3.Text = "Resa Attesa"
        '
        'chkLavorazioneConclusa
        '
        Me.chkLavorazioneConclusa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLavorazioneConclusa.Location = New System.Drawing.Point(11, 382)
        Me.chkLavorazioneConclusa.Name = "chkLavorazioneConclusa"
        Me.chkLavorazioneConclusa.Size = New System.Drawing.Size(214, 23)
        Me.chkLavorazioneConclusa.TabIndex = 14
        Me.chkLavorazioneConclusa.Text = "Lavorazione conclusa"
        Me.chkLavorazioneConclusa.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtEtichettaTipo
        '
        Me.txtEtichettaTipo.BackColor = System.Drawing.SystemColors.Control
        Me.txtEtichettaTipo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEtichettaTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEtichettaTipo.Location = New System.Drawing.Point(12, 220)
        Me.txtEtichettaTipo.Name = "txtEtichettaTipo"
        Me.txtEtichettaTipo.ReadOnly = True
        Me.txtEtichettaTipo.Size = New System.Drawing.Size(84, 13)
        Me.txtEtichettaTipo.TabIndex = 100
        Me.txtEtichettaTipo.TabStop = False
        '
        'txtQtaEffettivaOriginale
        '
        Me.txtQtaEffettivaOriginale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQtaEffettivaOriginale.Location = New System.Drawing.Point(160, 512)
        Me.txtQtaEffettivaOriginale.Name = "txtQtaEffettivaOriginale"
        Me.txtQtaEffettivaOriginale.Size = New System.Drawing.Size(64, 26)
        Me.txtQtaEffettivaOriginale.TabIndex = 97
        Me.txtQtaEffettivaOriginale.TabStop = False
        Me.txtQtaEffettivaOriginale.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(44, 408)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(142, 13)
        Me.Label15.TabIndex = 96
        Me.Label15.Text = "ARTICOLO PRODOTTO"
        '
        'txtPrefissoLotto
        '
        Me.txtPrefissoLotto.Location = New System.Drawing.Point(331, 109)
        Me.txtPrefissoLotto.Name = "txtPrefissoLotto"
        Me.txtPrefissoLotto.Size = New System.Drawing.Size(41, 26)
        Me.txtPrefissoLotto.TabIndex = 89
        Me.txtPrefissoLotto.TabStop = False
        Me.txtPrefissoLotto.Visible = False
        '
        'chkLottoSenzaRicetta
        '
        Me.chkLottoSenzaRicetta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLottoSenzaRicetta.Location = New System.Drawing.Point(12, 366)
        Me.chkLottoSenzaRicetta.Name = "chkLottoSenzaRicetta"
        Me.chkLottoSenzaRicetta.Size = New System.Drawing.Size(193, 17)
        Me.chkLottoSenzaRicetta.TabIndex = 13
        Me.chkLottoSenzaRicetta.Text = "Lotto senza Ricetta"
        Me.chkLottoSenzaRicetta.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtResaPerGiro
        '
        Me.txtResaPerGiro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtResaPerGiro.Location = New System.Drawing.Point(138, 234)
        Me.txtResaPerGiro.Name = "txtResaPerGiro"
        Me.txtResaPerGiro.ReadOnly = True
        Me.txtResaPerGiro.Size = New System.Drawing.Size(86, 26)
        Me.txtResaPerGiro.TabIndex = 8
        Me.txtResaPerGiro.TabStop = False
        '
        'cmbStato
        '
        Me.cmbStato.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbStato.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cmbStato.DisplayMember = "Descrizione"
        Me.cmbStato.Location = New System.Drawing.Point(47, 39)
        Me.cmbStato.Name = "cmbStato"
        Me.cmbStato.Size = New System.Drawing.Size(177, 26)
        Me.cmbStato.TabIndex = 1
        Me.cmbStato.ValueMember = "Codice"
        Me.cmbStato.VisualStyleManager = Me.VisualStyleManager1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(9, 45)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 13)
        Me.Label14.TabIndex = 83
        Me.Label14.Text = "Stato"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 159)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 13)
        Me.Label10.TabIndex = 82
        Me.Label10.Text = "Durata (mesi)"
        '
        'txtResa
        '
        Me.txtResa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtResa.Enabled = False
        Me.txtResa.Location = New System.Drawing.Point(138, 276)
        Me.txtResa.Name = "txtResa"
        Me.txtResa.Size = New System.Drawing.Size(86, 26)
        Me.txtResa.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 263)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 13)
        Me.Label9.TabIndex = 80
        Me.Label9.Text = "Resa Effettiva"
        '
        'txtMesiScadenza
        '
        Me.txtMesiScadenza.Location = New System.Drawing.Point(99, 153)
        Me.txtMesiScadenza.Name = "txtMesiScadenza"
        Me.txtMesiScadenza.Size = New System.Drawing.Size(41, 26)
        Me.txtMesiScadenza.TabIndex = 5
        '
        'txtCodifica
        '
        Me.txtCodifica.Location = New System.Drawing.Point(331, 243)
        Me.txtCodifica.Name = "txtCodifica"
        Me.txtCodifica.Size = New System.Drawing.Size(41, 26)
        Me.txtCodifica.TabIndex = 77
        Me.txtCodifica.Visible = False
        '
        'txtIDLotto
        '
        Me.txtIDLotto.Location = New System.Drawing.Point(331, 167)
        Me.txtIDLotto.Name = "txtIDLotto"
        Me.txtIDLotto.Size = New System.Drawing.Size(61, 26)
        Me.txtIDLotto.TabIndex = 71
        Me.txtIDLotto.Visible = False
        '
        'txtIDRicetta
        '
        Me.txtIDRicetta.Location = New System.Drawing.Point(331, 141)
        Me.txtIDRicetta.Name = "txtIDRicetta"
        Me.txtIDRicetta.Size = New System.Drawing.Size(61, 26)
        Me.txtIDRicetta.TabIndex = 70
        Me.txtIDRicetta.Visible = False
        '
        'cmdScegliRicetta
        '
        Me.cmdScegliRicetta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdScegliRicetta.Location = New System.Drawing.Point(181, 79)
        Me.cmdScegliRicetta.Name = "cmdScegliRicetta"
        Me.cmdScegliRicetta.Size = New System.Drawing.Size(42, 30)
        Me.cmdScegliRicetta.TabIndex = 3
        Me.cmdScegliRicetta.Text = "..."
        Me.cmdScegliRicetta.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtRicetta
        '
        Me.txtRicetta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRicetta.Location = New System.Drawing.Point(11, 83)
        Me.txtRicetta.Name = "txtRicetta"
        Me.txtRicetta.Size = New System.Drawing.Size(165, 26)
        Me.txtRicetta.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(7, 69)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 13)
        Me.Label8.TabIndex = 69
        Me.Label8.Text = "Ricetta"
        '
        'cmdCercaArticolo
        '
        Me.cmdCercaArticolo.Location = New System.Drawing.Point(331, 276)
        Me.cmdCercaArticolo.Name = "cmdCercaArticolo"
        Me.cmdCercaArticolo.Size = New System.Drawing.Size(33, 23)
        Me.cmdCercaArticolo.TabIndex = 3
        Me.cmdCercaArticolo.TabStop = False
        Me.cmdCercaArticolo.Text = "..."
        Me.cmdCercaArticolo.Visible = False
        Me.cmdCercaArticolo.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtGestionale
        '
        Me.txtGestionale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGestionale.Location = New System.Drawing.Point(67, 424)
        Me.txtGestionale.Name = "txtGestionale"
        Me.txtGestionale.Size = New System.Drawing.Size(157, 26)
        Me.txtGestionale.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 432)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "Gestionale"
        '
        'cmbArticolo
        '
        Me.cmbArticolo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbArticolo.FormattingEnabled = True
        Me.cmbArticolo.Location = New System.Drawing.Point(12, 473)
        Me.cmbArticolo.Name = "cmbArticolo"
        Me.cmbArticolo.Size = New System.Drawing.Size(212, 28)
        Me.cmbArticolo.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 457)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 13)
        Me.Label7.TabIndex = 61
        Me.Label7.Text = "Articolo"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 178)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 13)
        Me.Label6.TabIndex = 57
        Me.Label6.Text = "Data di Scadenza"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 26)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = "Data di " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Produzione"
        '
        'dtaScadenza
        '
        Me.dtaScadenza.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtaScadenza.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaScadenza.Location = New System.Drawing.Point(12, 192)
        Me.dtaScadenza.Name = "dtaScadenza"
        Me.dtaScadenza.Size = New System.Drawing.Size(212, 26)
        Me.dtaScadenza.TabIndex = 6
        Me.dtaScadenza.Value = New Date(2013, 5, 27, 0, 0, 0, 0)
        Me.dtaScadenza.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaScadenza.VisualStyleManager = Me.VisualStyleManager1
        '
        'dtaProduzione
        '
        Me.dtaProduzione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtaProduzione.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaProduzione.Location = New System.Drawing.Point(74, 10)
        Me.dtaProduzione.Name = "dtaProduzione"
        Me.dtaProduzione.Size = New System.Drawing.Size(150, 26)
        Me.dtaProduzione.TabIndex = 0
        Me.dtaProduzione.Value = New Date(2013, 5, 27, 0, 0, 0, 0)
        Me.dtaProduzione.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaProduzione.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkLottoEsaurito
        '
        Me.chkLottoEsaurito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLottoEsaurito.Location = New System.Drawing.Point(12, 344)
        Me.chkLottoEsaurito.Name = "chkLottoEsaurito"
        Me.chkLottoEsaurito.Size = New System.Drawing.Size(104, 23)
        Me.chkLottoEsaurito.TabIndex = 12
        Me.chkLottoEsaurito.Text = "Lotto Esaurito"
        Me.chkLottoEsaurito.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtQuantitaresidua
        '
        Me.txtQuantitaresidua.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQuantitaresidua.Location = New System.Drawing.Point(12, 318)
        Me.txtQuantitaresidua.Name = "txtQuantitaresidua"
        Me.txtQuantitaresidua.Size = New System.Drawing.Size(212, 26)
        Me.txtQuantitaresidua.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 304)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 13)
        Me.Label4.TabIndex = 53
        Me.Label4.Text = "Quantità residua"
        '
        'txtLotto
        '
        Me.txtLotto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLotto.Location = New System.Drawing.Point(12, 124)
        Me.txtLotto.Name = "txtLotto"
        Me.txtLotto.Size = New System.Drawing.Size(212, 26)
        Me.txtLotto.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 111)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Lotto"
        '
        'txtQuantita
        '
        Me.txtQuantita.Location = New System.Drawing.Point(12, 276)
        Me.txtQuantita.Name = "txtQuantita"
        Me.txtQuantita.Size = New System.Drawing.Size(87, 26)
        Me.txtQuantita.TabIndex = 9
        '
        'pnlLotti
        '
        Me.pnlLotti.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'pnlLotti.InnerContainer
        '
        Me.pnlLotti.InnerContainer = Me.pnlLottiContainer
        Me.pnlLotti.Location = New System.Drawing.Point(235, 0)
        Me.pnlLotti.Name = "pnlLotti"
        Me.pnlLotti.Size = New System.Drawing.Size(427, 567)
        Me.pnlLotti.TabIndex = 4
        Me.pnlLotti.Text = "Materia prima"
        '
        'pnlLottiContainer
        '
        Me.pnlLottiContainer.Controls.Add(Me.cmdEliminaAssociazione)
        Me.pnlLottiContainer.Controls.Add(Me.grdTrasformazioni)
        Me.pnlLottiContainer.Location = New System.Drawing.Point(1, 23)
        Me.pnlLottiContainer.Name = "pnlLottiContainer"
        Me.pnlLottiContainer.Size = New System.Drawing.Size(425, 543)
        Me.pnlLottiContainer.TabIndex = 0
        '
        'cmdEliminaAssociazione
        '
        Me.cmdEliminaAssociazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEliminaAssociazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEliminaAssociazione.Location = New System.Drawing.Point(3, 498)
        Me.cmdEliminaAssociazione.Name = "cmdEliminaAssociazione"
        Me.cmdEliminaAssociazione.Size = New System.Drawing.Size(419, 39)
        Me.cmdEliminaAssociazione.TabIndex = 20
        Me.cmdEliminaAssociazione.Text = "Elimina Associazione"
        Me.cmdEliminaAssociazione.VisualStyleManager = Me.VisualStyleManager1
        '
        'grdTrasformazioni
        '
        Me.grdTrasformazioni.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdTrasformazioni.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTrasformazioni.ColumnAutoResize = True
        Me.grdTrasformazioni.DataMember = "GetTotaliLottiConRicetta"
        Me.grdTrasformazioni.DataSource = Me.DbZalsarex1
        grdTrasformazioni_DesignTimeLayout.LayoutString = resources.GetString("grdTrasformazioni_DesignTimeLayout.LayoutString")
        Me.grdTrasformazioni.DesignTimeLayout = grdTrasformazioni_DesignTimeLayout
        Me.grdTrasformazioni.GroupRowFormatStyle.FontSize = 12.0!
        Me.grdTrasformazioni.GroupTotals = Janus.Windows.GridEX.GroupTotals.Always
        Me.grdTrasformazioni.Location = New System.Drawing.Point(0, 0)
        Me.grdTrasformazioni.Name = "grdTrasformazioni"
        Me.grdTrasformazioni.RowFormatStyle.FontSize = 12.0!
        Me.grdTrasformazioni.Size = New System.Drawing.Size(425, 492)
        Me.grdTrasformazioni.TabIndex = 18
        Me.grdTrasformazioni.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdTrasformazioni.VisualStyleManager = Me.VisualStyleManager1
        '
        'DbZalsarex1
        '
        Me.DbZalsarex1.DataSetName = "dbZalsarex"
        Me.DbZalsarex1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'pnlLottiIn
        '
        Me.pnlLottiIn.InnerContainer = Me.pnlLottiInContainer
        Me.pnlLottiIn.Location = New System.Drawing.Point(666, 0)
        Me.pnlLottiIn.Name = "pnlLottiIn"
        Me.pnlLottiIn.Size = New System.Drawing.Size(342, 567)
        Me.pnlLottiIn.TabIndex = 4
        Me.pnlLottiIn.Text = "Produzione"
        '
        'pnlLottiInContainer
        '
        Me.pnlLottiInContainer.Controls.Add(Me.grdLotto)
        Me.pnlLottiInContainer.Location = New System.Drawing.Point(1, 23)
        Me.pnlLottiInContainer.Name = "pnlLottiInContainer"
        Me.pnlLottiInContainer.Size = New System.Drawing.Size(340, 543)
        Me.pnlLottiInContainer.TabIndex = 0
        '
        'grdLotto
        '
        Me.grdLotto.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdLotto.AlternatingColors = True
        Me.grdLotto.ColumnAutoResize = True
        Me.grdLotto.DefaultFilterRowComparison = Janus.Windows.GridEX.FilterConditionOperator.Contains
        Me.grdLotto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdLotto.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.grdLotto.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.ConditionOperatorDropDown
        Me.grdLotto.GridLineStyle = Janus.Windows.GridEX.GridLineStyle.Dotted
        Me.grdLotto.Location = New System.Drawing.Point(0, 0)
        Me.grdLotto.Name = "grdLotto"
        Me.grdLotto.RowFormatStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdLotto.Size = New System.Drawing.Size(340, 543)
        Me.grdLotto.TabIndex = 19
        Me.grdLotto.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdLotto.VisualStyleManager = Me.VisualStyleManager1
        '
        'uiPanel0
        '
        Me.uiPanel0.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'uiPanel0.InnerContainer
        '
        Me.uiPanel0.InnerContainer = Me.uiPanel0Container
        Me.uiPanel0.Location = New System.Drawing.Point(0, 571)
        Me.uiPanel0.Name = "uiPanel0"
        Me.uiPanel0.Size = New System.Drawing.Size(1008, 59)
        Me.uiPanel0.TabIndex = 4
        Me.uiPanel0.Text = "Panel 0"
        '
        'uiPanel0Container
        '
        Me.uiPanel0Container.Controls.Add(Me.btnConferma)
        Me.uiPanel0Container.Controls.Add(Me.btnCreaLottoSuccessivo)
        Me.uiPanel0Container.Controls.Add(Me.btnAnnulla)
        Me.uiPanel0Container.Controls.Add(Me.btnAggiungiAltroIngrediente)
        Me.uiPanel0Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel0Container.Name = "uiPanel0Container"
        Me.uiPanel0Container.Size = New System.Drawing.Size(1006, 57)
        Me.uiPanel0Container.TabIndex = 0
        '
        'btnConferma
        '
        Me.btnConferma.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConferma.Location = New System.Drawing.Point(759, 5)
        Me.btnConferma.Name = "btnConferma"
        Me.btnConferma.Size = New System.Drawing.Size(107, 50)
        Me.btnConferma.TabIndex = 23
        Me.btnConferma.Text = "Salva"
        Me.btnConferma.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnCreaLottoSuccessivo
        '
        Me.btnCreaLottoSuccessivo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCreaLottoSuccessivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreaLottoSuccessivo.Location = New System.Drawing.Point(262, 2)
        Me.btnCreaLottoSuccessivo.Name = "btnCreaLottoSuccessivo"
        Me.btnCreaLottoSuccessivo.Size = New System.Drawing.Size(188, 53)
        Me.btnCreaLottoSuccessivo.TabIndex = 22
        Me.btnCreaLottoSuccessivo.Text = "Crea Lotto Successivo"
        Me.btnCreaLottoSuccessivo.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnnulla.Location = New System.Drawing.Point(895, 5)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(107, 50)
        Me.btnAnnulla.TabIndex = 24
        Me.btnAnnulla.Text = "Chiudi"
        Me.btnAnnulla.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnAggiungiAltroIngrediente
        '
        Me.btnAggiungiAltroIngrediente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAggiungiAltroIngrediente.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggiungiAltroIngrediente.Location = New System.Drawing.Point(2, 2)
        Me.btnAggiungiAltroIngrediente.Name = "btnAggiungiAltroIngrediente"
        Me.btnAggiungiAltroIngrediente.Size = New System.Drawing.Size(227, 53)
        Me.btnAggiungiAltroIngrediente.TabIndex = 21
        Me.btnAggiungiAltroIngrediente.Text = "Aggiungi Altro Ingrediente"
        Me.btnAggiungiAltroIngrediente.VisualStyleManager = Me.VisualStyleManager1
        '
        'pnlLotto
        '
        Me.pnlLotto.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'pnlLotto.InnerContainer
        '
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
        'JanusSuperTip1
        '
        Me.JanusSuperTip1.AutoPopDelay = 2000
        Me.JanusSuperTip1.ImageList = Nothing
        '
        'grpStatoLotto
        '
        Me.grpStatoLotto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpStatoLotto.Controls.Add(Me.cmdChiudiStato)
        Me.grpStatoLotto.Controls.Add(Me.chkEvento4)
        Me.grpStatoLotto.Controls.Add(Me.chkEvento3)
        Me.grpStatoLotto.Controls.Add(Me.chkEvento2)
        Me.grpStatoLotto.Controls.Add(Me.chkEvento1)
        Me.grpStatoLotto.Location = New System.Drawing.Point(8, 149)
        Me.grpStatoLotto.Name = "grpStatoLotto"
        Me.grpStatoLotto.Size = New System.Drawing.Size(216, 218)
        Me.grpStatoLotto.TabIndex = 106
        Me.grpStatoLotto.Text = "Stato del lotto"
        Me.grpStatoLotto.Visible = False
        '
        'cmdChiudiStato
        '
        Me.cmdChiudiStato.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdChiudiStato.BackColor = System.Drawing.Color.Red
        Me.cmdChiudiStato.Location = New System.Drawing.Point(182, 13)
        Me.cmdChiudiStato.Name = "cmdChiudiStato"
        Me.cmdChiudiStato.Size = New System.Drawing.Size(28, 24)
        Me.cmdChiudiStato.TabIndex = 101
        Me.cmdChiudiStato.TabStop = False
        Me.cmdChiudiStato.Text = "X"
        '
        'chkEvento4
        '
        Me.chkEvento4.Location = New System.Drawing.Point(6, 165)
        Me.chkEvento4.Name = "chkEvento4"
        Me.chkEvento4.Size = New System.Drawing.Size(187, 40)
        Me.chkEvento4.TabIndex = 3
        Me.chkEvento4.Text = "Evento1"
        '
        'chkEvento3
        '
        Me.chkEvento3.Location = New System.Drawing.Point(6, 119)
        Me.chkEvento3.Name = "chkEvento3"
        Me.chkEvento3.Size = New System.Drawing.Size(187, 40)
        Me.chkEvento3.TabIndex = 2
        Me.chkEvento3.Text = "Evento1"
        '
        'chkEvento2
        '
        Me.chkEvento2.Location = New System.Drawing.Point(7, 73)
        Me.chkEvento2.Name = "chkEvento2"
        Me.chkEvento2.Size = New System.Drawing.Size(187, 40)
        Me.chkEvento2.TabIndex = 1
        Me.chkEvento2.Text = "Evento1"
        '
        'chkEvento1
        '
        Me.chkEvento1.Location = New System.Drawing.Point(7, 27)
        Me.chkEvento1.Name = "chkEvento1"
        Me.chkEvento1.Size = New System.Drawing.Size(187, 40)
        Me.chkEvento1.TabIndex = 0
        Me.chkEvento1.Text = "Evento1"
        '
        'cmdApriStato
        '
        Me.cmdApriStato.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApriStato.Location = New System.Drawing.Point(147, 370)
        Me.cmdApriStato.Name = "cmdApriStato"
        Me.cmdApriStato.Size = New System.Drawing.Size(76, 36)
        Me.cmdApriStato.TabIndex = 107
        Me.cmdApriStato.TabStop = False
        Me.cmdApriStato.Text = "STATO"
        Me.cmdApriStato.VisualStyleManager = Me.VisualStyleManager1
        '
        'frmModificaLotto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1014, 636)
        Me.Controls.Add(Me.uiPanel1)
        Me.Name = "frmModificaLotto"
        Me.Text = "MODIFICA LOTTO"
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
        CType(Me.pnlLotti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLotti.ResumeLayout(False)
        Me.pnlLottiContainer.ResumeLayout(False)
        CType(Me.grdTrasformazioni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbZalsarex1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlLottiIn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLottiIn.ResumeLayout(False)
        Me.pnlLottiInContainer.ResumeLayout(False)
        CType(Me.grdLotto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel0.ResumeLayout(False)
        Me.uiPanel0Container.ResumeLayout(False)
        CType(Me.pnlLotto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLotto.ResumeLayout(False)
        CType(Me.pnlOrigine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOrigine.ResumeLayout(False)
        CType(Me.grpStatoLotto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpStatoLotto.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
