<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSituazioneLotto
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
        Dim Scheme0 As Janus.Windows.Common.JanusColorScheme = New Janus.Windows.Common.JanusColorScheme()
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.uiPanel0 = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.pnlLotto = New Janus.Windows.UI.Dock.UIPanel()
        Me.pnlLottoContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.UiGroupBox4 = New Janus.Windows.EditControls.UIGroupBox()
        Me.txtResaEffettiva = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkEsaurito = New System.Windows.Forms.CheckBox()
        Me.txtQtaVenduta = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtQtaResidua = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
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
        Me.pnlTab = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.pnlLottiAssociati = New Janus.Windows.UI.Dock.UIPanel()
        Me.pnlLottiAssociatiContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.grdLottiAssociati = New Janus.Windows.GridEX.GridEX()
        Me.pnlDocumenti = New Janus.Windows.UI.Dock.UIPanel()
        Me.pnlDocumentiContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.grdDocumentiAssociati = New Janus.Windows.GridEX.GridEX()
        Me.pnlLottiPadre = New Janus.Windows.UI.Dock.UIPanel()
        Me.pnlLottiPadreContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.grdLottiPadre = New Janus.Windows.GridEX.GridEX()
        Me.pnlFunzioni = New Janus.Windows.UI.Dock.UIPanel()
        Me.pnlFunzioniContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.grdEsport = New Janus.Windows.GridEX.Export.GridEXExporter(Me.components)
        Me.dlgCartella = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnEsporta = New Janus.Windows.EditControls.UIButton()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel0.SuspendLayout()
        CType(Me.pnlLotto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLotto.SuspendLayout()
        Me.pnlLottoContainer.SuspendLayout()
        CType(Me.UiGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox4.SuspendLayout()
        CType(Me.pnlTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTab.SuspendLayout()
        CType(Me.pnlLottiAssociati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLottiAssociati.SuspendLayout()
        Me.pnlLottiAssociatiContainer.SuspendLayout()
        CType(Me.grdLottiAssociati, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlDocumenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDocumenti.SuspendLayout()
        Me.pnlDocumentiContainer.SuspendLayout()
        CType(Me.grdDocumentiAssociati, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlLottiPadre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLottiPadre.SuspendLayout()
        Me.pnlLottiPadreContainer.SuspendLayout()
        CType(Me.grdLottiPadre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlFunzioni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFunzioni.SuspendLayout()
        Me.SuspendLayout()
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.VisualStyleManager = Me.VisualStyleManager1
        '
        'uiPanel0
        '
        Me.uiPanel0.Id = New System.Guid("2a6a40da-7370-4647-9896-fec071929c30")
        Me.uiPanel0.StaticGroup = True
        Me.pnlLotto.Id = New System.Guid("db13849a-ddc5-4650-acd3-ad073ffe70c5")
        Me.uiPanel0.Panels.Add(Me.pnlLotto)
        Me.pnlTab.Id = New System.Guid("65ffd1be-463c-430a-891d-1dac80ab9601")
        Me.pnlTab.StaticGroup = True
        Me.pnlLottiAssociati.Id = New System.Guid("23404220-9904-4d3f-a307-ac03e0c8d6cc")
        Me.pnlTab.Panels.Add(Me.pnlLottiAssociati)
        Me.pnlDocumenti.Id = New System.Guid("46153433-4b4c-42fc-892e-736b791eac9c")
        Me.pnlTab.Panels.Add(Me.pnlDocumenti)
        Me.pnlLottiPadre.Id = New System.Guid("a14499e9-cfb0-4707-af6d-34b67ab134ee")
        Me.pnlTab.Panels.Add(Me.pnlLottiPadre)
        Me.uiPanel0.Panels.Add(Me.pnlTab)
        Me.pnlFunzioni.Id = New System.Guid("543d1560-a54b-458a-bee8-bbc6746b5053")
        Me.uiPanel0.Panels.Add(Me.pnlFunzioni)
        Me.UiPanelManager1.Panels.Add(Me.uiPanel0)
        '
        'Design time panel info
        '
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("2a6a40da-7370-4647-9896-fec071929c30"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), CType(4, Janus.Windows.UI.Dock.PanelDockStyle), True, New System.Drawing.Size(900, 481), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("db13849a-ddc5-4650-acd3-ad073ffe70c5"), New System.Guid("2a6a40da-7370-4647-9896-fec071929c30"), 146, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("65ffd1be-463c-430a-891d-1dac80ab9601"), New System.Guid("2a6a40da-7370-4647-9896-fec071929c30"), CType(2, Janus.Windows.UI.Dock.PanelGroupStyle), True, 287, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("23404220-9904-4d3f-a307-ac03e0c8d6cc"), New System.Guid("65ffd1be-463c-430a-891d-1dac80ab9601"), -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("46153433-4b4c-42fc-892e-736b791eac9c"), New System.Guid("65ffd1be-463c-430a-891d-1dac80ab9601"), -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("a14499e9-cfb0-4707-af6d-34b67ab134ee"), New System.Guid("65ffd1be-463c-430a-891d-1dac80ab9601"), -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("543d1560-a54b-458a-bee8-bbc6746b5053"), New System.Guid("2a6a40da-7370-4647-9896-fec071929c30"), 40, True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("2a6a40da-7370-4647-9896-fec071929c30"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("db13849a-ddc5-4650-acd3-ad073ffe70c5"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("65ffd1be-463c-430a-891d-1dac80ab9601"), CType(2, Janus.Windows.UI.Dock.PanelGroupStyle), True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("23404220-9904-4d3f-a307-ac03e0c8d6cc"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("46153433-4b4c-42fc-892e-736b791eac9c"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("543d1560-a54b-458a-bee8-bbc6746b5053"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("a14499e9-cfb0-4707-af6d-34b67ab134ee"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'VisualStyleManager1
        '
        Scheme0.HighlightTextColor = System.Drawing.SystemColors.HighlightText
        Scheme0.Name = "Scheme0"
        Scheme0.OfficeCustomColor = System.Drawing.Color.Empty
        Me.VisualStyleManager1.ColorSchemes.Add(Scheme0)
        '
        'uiPanel0
        '
        Me.uiPanel0.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel0.Location = New System.Drawing.Point(3, 3)
        Me.uiPanel0.MaximumSize = New System.Drawing.Size(-1, 481)
        Me.uiPanel0.MinimumSize = New System.Drawing.Size(-1, 481)
        Me.uiPanel0.Name = "uiPanel0"
        Me.uiPanel0.Size = New System.Drawing.Size(900, 481)
        Me.uiPanel0.TabIndex = 4
        Me.uiPanel0.Text = "Panel 0"
        '
        'pnlLotto
        '
        Me.pnlLotto.InnerContainer = Me.pnlLottoContainer
        Me.pnlLotto.Location = New System.Drawing.Point(0, 0)
        Me.pnlLotto.MaximumSize = New System.Drawing.Size(900, -1)
        Me.pnlLotto.MinimumSize = New System.Drawing.Size(900, 100)
        Me.pnlLotto.Name = "pnlLotto"
        Me.pnlLotto.Size = New System.Drawing.Size(900, 146)
        Me.pnlLotto.TabIndex = 4
        Me.pnlLotto.Text = "Lotto"
        '
        'pnlLottoContainer
        '
        Me.pnlLottoContainer.Controls.Add(Me.UiGroupBox4)
        Me.pnlLottoContainer.Location = New System.Drawing.Point(1, 23)
        Me.pnlLottoContainer.Name = "pnlLottoContainer"
        Me.pnlLottoContainer.Size = New System.Drawing.Size(898, 122)
        Me.pnlLottoContainer.TabIndex = 0
        '
        'UiGroupBox4
        '
        Me.UiGroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox4.Controls.Add(Me.txtResaEffettiva)
        Me.UiGroupBox4.Controls.Add(Me.Label4)
        Me.UiGroupBox4.Controls.Add(Me.Label3)
        Me.UiGroupBox4.Controls.Add(Me.chkEsaurito)
        Me.UiGroupBox4.Controls.Add(Me.txtQtaVenduta)
        Me.UiGroupBox4.Controls.Add(Me.Label2)
        Me.UiGroupBox4.Controls.Add(Me.txtQtaResidua)
        Me.UiGroupBox4.Controls.Add(Me.Label1)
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
        Me.UiGroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.UiGroupBox4.MinimumSize = New System.Drawing.Size(0, 105)
        Me.UiGroupBox4.Name = "UiGroupBox4"
        Me.UiGroupBox4.Size = New System.Drawing.Size(898, 122)
        Me.UiGroupBox4.TabIndex = 99
        Me.UiGroupBox4.Text = "Lotto di origine"
        Me.UiGroupBox4.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtResaEffettiva
        '
        Me.txtResaEffettiva.Location = New System.Drawing.Point(132, 96)
        Me.txtResaEffettiva.Name = "txtResaEffettiva"
        Me.txtResaEffettiva.ReadOnly = True
        Me.txtResaEffettiva.Size = New System.Drawing.Size(91, 20)
        Me.txtResaEffettiva.TabIndex = 109
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 13)
        Me.Label4.TabIndex = 108
        Me.Label4.Text = "Resa Effettiva:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(458, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 107
        Me.Label3.Text = "Esaurito:"
        '
        'chkEsaurito
        '
        Me.chkEsaurito.AutoSize = True
        Me.chkEsaurito.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEsaurito.Enabled = False
        Me.chkEsaurito.Location = New System.Drawing.Point(511, 77)
        Me.chkEsaurito.Name = "chkEsaurito"
        Me.chkEsaurito.Size = New System.Drawing.Size(15, 14)
        Me.chkEsaurito.TabIndex = 106
        Me.chkEsaurito.UseVisualStyleBackColor = True
        '
        'txtQtaVenduta
        '
        Me.txtQtaVenduta.Location = New System.Drawing.Point(357, 74)
        Me.txtQtaVenduta.Name = "txtQtaVenduta"
        Me.txtQtaVenduta.ReadOnly = True
        Me.txtQtaVenduta.Size = New System.Drawing.Size(86, 20)
        Me.txtQtaVenduta.TabIndex = 105
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(229, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 13)
        Me.Label2.TabIndex = 104
        Me.Label2.Text = "Q.tà venduta al dettaglio:"
        '
        'txtQtaResidua
        '
        Me.txtQtaResidua.Location = New System.Drawing.Point(132, 74)
        Me.txtQtaResidua.Name = "txtQtaResidua"
        Me.txtQtaResidua.ReadOnly = True
        Me.txtQtaResidua.Size = New System.Drawing.Size(91, 20)
        Me.txtQtaResidua.TabIndex = 103
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 102
        Me.Label1.Text = "Quantità residua:"
        '
        'txtDescrizioneArticoloLottoOrigine
        '
        Me.txtDescrizioneArticoloLottoOrigine.Location = New System.Drawing.Point(397, 22)
        Me.txtDescrizioneArticoloLottoOrigine.Name = "txtDescrizioneArticoloLottoOrigine"
        Me.txtDescrizioneArticoloLottoOrigine.ReadOnly = True
        Me.txtDescrizioneArticoloLottoOrigine.Size = New System.Drawing.Size(493, 20)
        Me.txtDescrizioneArticoloLottoOrigine.TabIndex = 12
        '
        'txtIDArticoloLottoOrigine
        '
        Me.txtIDArticoloLottoOrigine.Location = New System.Drawing.Point(64, 20)
        Me.txtIDArticoloLottoOrigine.Name = "txtIDArticoloLottoOrigine"
        Me.txtIDArticoloLottoOrigine.ReadOnly = True
        Me.txtIDArticoloLottoOrigine.Size = New System.Drawing.Size(22, 20)
        Me.txtIDArticoloLottoOrigine.TabIndex = 101
        Me.txtIDArticoloLottoOrigine.TabStop = False
        Me.txtIDArticoloLottoOrigine.Visible = False
        '
        'cmdScegliArticoloLottoOrigine
        '
        Me.cmdScegliArticoloLottoOrigine.Location = New System.Drawing.Point(92, 20)
        Me.cmdScegliArticoloLottoOrigine.Name = "cmdScegliArticoloLottoOrigine"
        Me.cmdScegliArticoloLottoOrigine.Size = New System.Drawing.Size(33, 23)
        Me.cmdScegliArticoloLottoOrigine.TabIndex = 11
        Me.cmdScegliArticoloLottoOrigine.Text = "..."
        Me.cmdScegliArticoloLottoOrigine.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtArticoloLottoOrigine
        '
        Me.txtArticoloLottoOrigine.Location = New System.Drawing.Point(132, 22)
        Me.txtArticoloLottoOrigine.Name = "txtArticoloLottoOrigine"
        Me.txtArticoloLottoOrigine.ReadOnly = True
        Me.txtArticoloLottoOrigine.Size = New System.Drawing.Size(259, 20)
        Me.txtArticoloLottoOrigine.TabIndex = 10
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(12, 22)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(42, 13)
        Me.Label16.TabIndex = 100
        Me.Label16.Text = "Articolo"
        '
        'txtIDLottoOrigine
        '
        Me.txtIDLottoOrigine.Location = New System.Drawing.Point(58, 46)
        Me.txtIDLottoOrigine.Name = "txtIDLottoOrigine"
        Me.txtIDLottoOrigine.ReadOnly = True
        Me.txtIDLottoOrigine.Size = New System.Drawing.Size(28, 20)
        Me.txtIDLottoOrigine.TabIndex = 96
        Me.txtIDLottoOrigine.TabStop = False
        Me.txtIDLottoOrigine.Visible = False
        '
        'dtaDataScadenzaLottoOrigine
        '
        Me.dtaDataScadenzaLottoOrigine.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaDataScadenzaLottoOrigine.Location = New System.Drawing.Point(764, 47)
        Me.dtaDataScadenzaLottoOrigine.Name = "dtaDataScadenzaLottoOrigine"
        Me.dtaDataScadenzaLottoOrigine.ReadOnly = True
        Me.dtaDataScadenzaLottoOrigine.Size = New System.Drawing.Size(126, 20)
        Me.dtaDataScadenzaLottoOrigine.TabIndex = 15
        Me.dtaDataScadenzaLottoOrigine.Value = New Date(2013, 10, 1, 0, 0, 0, 0)
        Me.dtaDataScadenzaLottoOrigine.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaDataScadenzaLottoOrigine.VisualStyleManager = Me.VisualStyleManager1
        '
        'cmdScegliLottoOrigine
        '
        Me.cmdScegliLottoOrigine.Location = New System.Drawing.Point(92, 46)
        Me.cmdScegliLottoOrigine.Name = "cmdScegliLottoOrigine"
        Me.cmdScegliLottoOrigine.Size = New System.Drawing.Size(33, 23)
        Me.cmdScegliLottoOrigine.TabIndex = 14
        Me.cmdScegliLottoOrigine.Text = "..."
        Me.cmdScegliLottoOrigine.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtLottoOrigine
        '
        Me.txtLottoOrigine.Location = New System.Drawing.Point(132, 48)
        Me.txtLottoOrigine.Name = "txtLottoOrigine"
        Me.txtLottoOrigine.ReadOnly = True
        Me.txtLottoOrigine.Size = New System.Drawing.Size(394, 20)
        Me.txtLottoOrigine.TabIndex = 13
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(12, 51)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(40, 13)
        Me.Label19.TabIndex = 91
        Me.Label19.Text = "Codice"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(677, 51)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(81, 13)
        Me.Label20.TabIndex = 88
        Me.Label20.Text = "Data Scadenza"
        '
        'pnlTab
        '
        Me.pnlTab.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.pnlTab.GroupStyle = CType(2, Janus.Windows.UI.Dock.PanelGroupStyle)
        Me.pnlTab.Location = New System.Drawing.Point(0, 150)
        Me.pnlTab.Name = "pnlTab"
        Me.pnlTab.SelectedPanel = Me.pnlDocumenti
        Me.pnlTab.Size = New System.Drawing.Size(900, 287)
        Me.pnlTab.TabIndex = 4
        '
        'pnlLottiAssociati
        '
        Me.pnlLottiAssociati.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.pnlLottiAssociati.InnerContainer = Me.pnlLottiAssociatiContainer
        Me.pnlLottiAssociati.Location = New System.Drawing.Point(0, 0)
        Me.pnlLottiAssociati.Name = "pnlLottiAssociati"
        Me.pnlLottiAssociati.Size = New System.Drawing.Size(900, 268)
        Me.pnlLottiAssociati.TabIndex = 4
        Me.pnlLottiAssociati.Text = "Lotti Associati"
        '
        'pnlLottiAssociatiContainer
        '
        Me.pnlLottiAssociatiContainer.Controls.Add(Me.grdLottiAssociati)
        Me.pnlLottiAssociatiContainer.Location = New System.Drawing.Point(1, 1)
        Me.pnlLottiAssociatiContainer.Name = "pnlLottiAssociatiContainer"
        Me.pnlLottiAssociatiContainer.Size = New System.Drawing.Size(898, 267)
        Me.pnlLottiAssociatiContainer.TabIndex = 0
        '
        'grdLottiAssociati
        '
        Me.grdLottiAssociati.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdLottiAssociati.Location = New System.Drawing.Point(0, 0)
        Me.grdLottiAssociati.Name = "grdLottiAssociati"
        Me.grdLottiAssociati.Size = New System.Drawing.Size(898, 267)
        Me.grdLottiAssociati.TabIndex = 0
        Me.grdLottiAssociati.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdLottiAssociati.VisualStyleManager = Me.VisualStyleManager1
        '
        'pnlDocumenti
        '
        Me.pnlDocumenti.InnerContainer = Me.pnlDocumentiContainer
        Me.pnlDocumenti.Location = New System.Drawing.Point(0, 0)
        Me.pnlDocumenti.Name = "pnlDocumenti"
        Me.pnlDocumenti.Size = New System.Drawing.Size(900, 268)
        Me.pnlDocumenti.TabIndex = 4
        Me.pnlDocumenti.Text = "Documenti Associati"
        '
        'pnlDocumentiContainer
        '
        Me.pnlDocumentiContainer.Controls.Add(Me.grdDocumentiAssociati)
        Me.pnlDocumentiContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDocumentiContainer.Location = New System.Drawing.Point(1, 1)
        Me.pnlDocumentiContainer.Name = "pnlDocumentiContainer"
        Me.pnlDocumentiContainer.Size = New System.Drawing.Size(898, 266)
        Me.pnlDocumentiContainer.TabIndex = 0
        Me.pnlDocumentiContainer.Text = "Documenti"
        '
        'grdDocumentiAssociati
        '
        Me.grdDocumentiAssociati.AlternatingColors = True
        Me.grdDocumentiAssociati.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDocumentiAssociati.Location = New System.Drawing.Point(0, 0)
        Me.grdDocumentiAssociati.Name = "grdDocumentiAssociati"
        Me.grdDocumentiAssociati.Size = New System.Drawing.Size(898, 266)
        Me.grdDocumentiAssociati.TabIndex = 0
        Me.grdDocumentiAssociati.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdDocumentiAssociati.VisualStyleManager = Me.VisualStyleManager1
        '
        'pnlLottiPadre
        '
        Me.pnlLottiPadre.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.pnlLottiPadre.InnerContainer = Me.pnlLottiPadreContainer
        Me.pnlLottiPadre.Location = New System.Drawing.Point(0, 0)
        Me.pnlLottiPadre.Name = "pnlLottiPadre"
        Me.pnlLottiPadre.Size = New System.Drawing.Size(900, 268)
        Me.pnlLottiPadre.TabIndex = 4
        Me.pnlLottiPadre.Text = "Lotti padre"
        '
        'pnlLottiPadreContainer
        '
        Me.pnlLottiPadreContainer.Controls.Add(Me.grdLottiPadre)
        Me.pnlLottiPadreContainer.Location = New System.Drawing.Point(1, 1)
        Me.pnlLottiPadreContainer.Name = "pnlLottiPadreContainer"
        Me.pnlLottiPadreContainer.Size = New System.Drawing.Size(898, 267)
        Me.pnlLottiPadreContainer.TabIndex = 0
        '
        'grdLottiPadre
        '
        Me.grdLottiPadre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdLottiPadre.Location = New System.Drawing.Point(0, 0)
        Me.grdLottiPadre.Name = "grdLottiPadre"
        Me.grdLottiPadre.Size = New System.Drawing.Size(898, 267)
        Me.grdLottiPadre.TabIndex = 1
        Me.grdLottiPadre.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdLottiPadre.VisualStyleManager = Me.VisualStyleManager1
        '
        'pnlFunzioni
        '
        Me.pnlFunzioni.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.pnlFunzioni.InnerContainer = Me.pnlFunzioniContainer
        Me.pnlFunzioni.Location = New System.Drawing.Point(0, 441)
        Me.pnlFunzioni.MaximumSize = New System.Drawing.Size(-1, 40)
        Me.pnlFunzioni.MinimumSize = New System.Drawing.Size(-1, 40)
        Me.pnlFunzioni.Name = "pnlFunzioni"
        Me.pnlFunzioni.Size = New System.Drawing.Size(900, 40)
        Me.pnlFunzioni.TabIndex = 4
        Me.pnlFunzioni.Text = "Panel 1"
        '
        'pnlFunzioniContainer
        '
        Me.pnlFunzioniContainer.Location = New System.Drawing.Point(1, 1)
        Me.pnlFunzioniContainer.MaximumSize = New System.Drawing.Size(0, 38)
        Me.pnlFunzioniContainer.MinimumSize = New System.Drawing.Size(0, 38)
        Me.pnlFunzioniContainer.Name = "pnlFunzioniContainer"
        Me.pnlFunzioniContainer.Size = New System.Drawing.Size(898, 38)
        Me.pnlFunzioniContainer.TabIndex = 0
        '
        'dlgCartella
        '
        Me.dlgCartella.Description = "Seleziona la cartella di export dei documenti associati al lotto"
        Me.dlgCartella.SelectedPath = "Desktop"
        '
        'btnEsporta
        '
        Me.btnEsporta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEsporta.Location = New System.Drawing.Point(819, 452)
        Me.btnEsporta.Name = "btnEsporta"
        Me.btnEsporta.Size = New System.Drawing.Size(75, 23)
        Me.btnEsporta.TabIndex = 5
        Me.btnEsporta.Text = "Esporta"
        Me.btnEsporta.VisualStyleManager = Me.VisualStyleManager1
        '
        'frmSituazioneLotto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(906, 487)
        Me.Controls.Add(Me.btnEsporta)
        Me.Controls.Add(Me.uiPanel0)
        Me.Name = "frmSituazioneLotto"
        Me.Text = "Documenti interessati dal lotto"
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel0.ResumeLayout(False)
        CType(Me.pnlLotto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLotto.ResumeLayout(False)
        Me.pnlLottoContainer.ResumeLayout(False)
        CType(Me.UiGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox4.ResumeLayout(False)
        Me.UiGroupBox4.PerformLayout()
        CType(Me.pnlTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTab.ResumeLayout(False)
        CType(Me.pnlLottiAssociati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLottiAssociati.ResumeLayout(False)
        Me.pnlLottiAssociatiContainer.ResumeLayout(False)
        CType(Me.grdLottiAssociati, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlDocumenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDocumenti.ResumeLayout(False)
        Me.pnlDocumentiContainer.ResumeLayout(False)
        CType(Me.grdDocumentiAssociati, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlLottiPadre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLottiPadre.ResumeLayout(False)
        Me.pnlLottiPadreContainer.ResumeLayout(False)
        CType(Me.grdLottiPadre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlFunzioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFunzioni.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiPanel0 As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents pnlLotto As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents pnlLottoContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents pnlTab As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents pnlLottiAssociati As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents pnlLottiAssociatiContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents grdLottiAssociati As Janus.Windows.GridEX.GridEX
    Friend WithEvents pnlDocumenti As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents pnlDocumentiContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents grdDocumentiAssociati As Janus.Windows.GridEX.GridEX
    Friend WithEvents UiGroupBox4 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents txtDescrizioneArticoloLottoOrigine As System.Windows.Forms.TextBox
    Friend WithEvents txtIDArticoloLottoOrigine As System.Windows.Forms.TextBox
    Friend WithEvents cmdScegliArticoloLottoOrigine As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtArticoloLottoOrigine As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtIDLottoOrigine As System.Windows.Forms.TextBox
    Friend WithEvents dtaDataScadenzaLottoOrigine As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents cmdScegliLottoOrigine As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtLottoOrigine As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents grdEsport As Janus.Windows.GridEX.Export.GridEXExporter
    Friend WithEvents dlgCartella As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnEsporta As Janus.Windows.EditControls.UIButton
    Friend WithEvents pnlFunzioni As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents pnlFunzioniContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents pnlLottiPadre As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents pnlLottiPadreContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents grdLottiPadre As Janus.Windows.GridEX.GridEX
    Friend WithEvents VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
    Friend WithEvents txtQtaVenduta As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtQtaResidua As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkEsaurito As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtResaEffettiva As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
