<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddLottoMP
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
        Me.UiGroupBox3 = New Janus.Windows.EditControls.UIGroupBox()
        Me.dtaRifDataDDT = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.txtRifDDT = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdCercaArticolo = New Janus.Windows.EditControls.UIButton()
        Me.dtaScadenza = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtaProduzione = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.txtRifCodArtFornitore = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtGestionale = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtRifLottoFornitore = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbArticolo = New System.Windows.Forms.ComboBox()
        Me.txtQuantita = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.txtCodiceFornitore = New System.Windows.Forms.TextBox()
        Me.cmbFornitore = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmdScegliFornitore = New Janus.Windows.EditControls.UIButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dtaConsegna = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.cmbStato = New Janus.Windows.EditControls.UIComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtResaPerGiro = New System.Windows.Forms.TextBox()
        Me.txtCodifica = New System.Windows.Forms.TextBox()
        Me.txtIDLotto = New System.Windows.Forms.TextBox()
        Me.txtIDRicetta = New System.Windows.Forms.TextBox()
        Me.chkLottoEsaurito = New Janus.Windows.EditControls.UICheckBox()
        Me.txtLotto = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.uiPanel0 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel0Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.btnAnnulla = New Janus.Windows.EditControls.UIButton()
        Me.btnConferma = New Janus.Windows.EditControls.UIButton()
        Me.DbZalsarex1 = New Zalsarex.dbZalsarex()
        Me.pnlLotto = New Janus.Windows.UI.Dock.UIPanel()
        Me.pnlLottoContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.pnlOrigine = New Janus.Windows.UI.Dock.UIPanel()
        Me.pnlOrigineContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel1.SuspendLayout()
        CType(Me.uiPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel2.SuspendLayout()
        CType(Me.pnlNuovoLotto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNuovoLotto.SuspendLayout()
        Me.pnlNuovoLottoContainer.SuspendLayout()
        CType(Me.UiGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox3.SuspendLayout()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox2.SuspendLayout()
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
        Me.SuspendLayout()
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.VisualStyleManager = Me.VisualStyleManager1
        '
        'uiPanel1
        '
        Me.uiPanel1.Id = New System.Guid("ae634907-14a8-4ff1-bf5b-4b8f5c3e0007")
        Me.uiPanel1.StaticGroup = True
        '
        'uiPanel2
        '
        Me.uiPanel2.Id = New System.Guid("dbcf7237-9727-4106-933d-60dde529a82c")
        Me.uiPanel2.StaticGroup = True
        '
        'pnlNuovoLotto
        '
        Me.pnlNuovoLotto.Id = New System.Guid("134f1b4e-f6c4-49a3-a297-73c784c0f673")
        Me.uiPanel2.Panels.Add(Me.pnlNuovoLotto)
        Me.uiPanel1.Panels.Add(Me.uiPanel2)
        '
        'uiPanel0
        '
        Me.uiPanel0.Id = New System.Guid("d0be3966-9cf7-445b-9b66-e431f443f3c7")
        Me.uiPanel1.Panels.Add(Me.uiPanel0)
        Me.UiPanelManager1.Panels.Add(Me.uiPanel1)
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("ae634907-14a8-4ff1-bf5b-4b8f5c3e0007"), Janus.Windows.UI.Dock.PanelGroupStyle.Default, Janus.Windows.UI.Dock.PanelDockStyle.Fill, True, New System.Drawing.Size(681, 626), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("dbcf7237-9727-4106-933d-60dde529a82c"), New System.Guid("ae634907-14a8-4ff1-bf5b-4b8f5c3e0007"), Janus.Windows.UI.Dock.PanelGroupStyle.Tab, True, 558, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("134f1b4e-f6c4-49a3-a297-73c784c0f673"), New System.Guid("dbcf7237-9727-4106-933d-60dde529a82c"), 243, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("d0be3966-9cf7-445b-9b66-e431f443f3c7"), New System.Guid("ae634907-14a8-4ff1-bf5b-4b8f5c3e0007"), 64, True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("ae634907-14a8-4ff1-bf5b-4b8f5c3e0007"), Janus.Windows.UI.Dock.PanelGroupStyle.Default, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("dbcf7237-9727-4106-933d-60dde529a82c"), Janus.Windows.UI.Dock.PanelGroupStyle.Tab, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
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
        Me.VisualStyleManager1.DefaultColorScheme = "Scheme0"
        '
        'uiPanel1
        '
        Me.uiPanel1.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel1.Location = New System.Drawing.Point(3, 3)
        Me.uiPanel1.Name = "uiPanel1"
        Me.uiPanel1.Size = New System.Drawing.Size(681, 626)
        Me.uiPanel1.TabIndex = 4
        Me.uiPanel1.Text = "Panel 1"
        '
        'uiPanel2
        '
        Me.uiPanel2.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel2.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.Tab
        Me.uiPanel2.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel2.Name = "uiPanel2"
        Me.uiPanel2.Size = New System.Drawing.Size(681, 558)
        Me.uiPanel2.TabIndex = 4
        Me.uiPanel2.Text = "Panel 2"
        '
        'pnlNuovoLotto
        '
        Me.pnlNuovoLotto.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlNuovoLotto.InnerContainer = Me.pnlNuovoLottoContainer
        Me.pnlNuovoLotto.Location = New System.Drawing.Point(0, 0)
        Me.pnlNuovoLotto.Name = "pnlNuovoLotto"
        Me.pnlNuovoLotto.Size = New System.Drawing.Size(681, 558)
        Me.pnlNuovoLotto.TabIndex = 4
        Me.pnlNuovoLotto.Text = "Nuovo Lotto"
        '
        'pnlNuovoLottoContainer
        '
        Me.pnlNuovoLottoContainer.Controls.Add(Me.UiGroupBox3)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.UiGroupBox2)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.UiGroupBox1)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.Label9)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.dtaConsegna)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.cmbStato)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.Label14)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtResaPerGiro)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtCodifica)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtIDLotto)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtIDRicetta)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.chkLottoEsaurito)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.txtLotto)
        Me.pnlNuovoLottoContainer.Controls.Add(Me.Label1)
        Me.pnlNuovoLottoContainer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlNuovoLottoContainer.Location = New System.Drawing.Point(1, 23)
        Me.pnlNuovoLottoContainer.Name = "pnlNuovoLottoContainer"
        Me.pnlNuovoLottoContainer.Size = New System.Drawing.Size(679, 534)
        Me.pnlNuovoLottoContainer.TabIndex = 0
        '
        'UiGroupBox3
        '
        Me.UiGroupBox3.Controls.Add(Me.dtaRifDataDDT)
        Me.UiGroupBox3.Controls.Add(Me.txtRifDDT)
        Me.UiGroupBox3.Controls.Add(Me.Label4)
        Me.UiGroupBox3.Controls.Add(Me.Label13)
        Me.UiGroupBox3.Location = New System.Drawing.Point(401, 105)
        Me.UiGroupBox3.Name = "UiGroupBox3"
        Me.UiGroupBox3.Size = New System.Drawing.Size(266, 86)
        Me.UiGroupBox3.TabIndex = 5
        Me.UiGroupBox3.Text = "DDT"
        Me.UiGroupBox3.VisualStyleManager = Me.VisualStyleManager1
        '
        'dtaRifDataDDT
        '
        Me.dtaRifDataDDT.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaRifDataDDT.Location = New System.Drawing.Point(73, 47)
        Me.dtaRifDataDDT.Name = "dtaRifDataDDT"
        Me.dtaRifDataDDT.Size = New System.Drawing.Size(187, 26)
        Me.dtaRifDataDDT.TabIndex = 5
        Me.dtaRifDataDDT.Value = New Date(2013, 10, 1, 0, 0, 0, 0)
        Me.dtaRifDataDDT.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaRifDataDDT.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtRifDDT
        '
        Me.txtRifDDT.Location = New System.Drawing.Point(73, 15)
        Me.txtRifDDT.Name = "txtRifDDT"
        Me.txtRifDDT.Size = New System.Drawing.Size(187, 26)
        Me.txtRifDDT.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 20)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "Numero"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(11, 51)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(44, 20)
        Me.Label13.TabIndex = 53
        Me.Label13.Text = "Data"
        '
        'UiGroupBox2
        '
        Me.UiGroupBox2.Controls.Add(Me.txtNote)
        Me.UiGroupBox2.Controls.Add(Me.Label6)
        Me.UiGroupBox2.Controls.Add(Me.cmdCercaArticolo)
        Me.UiGroupBox2.Controls.Add(Me.dtaScadenza)
        Me.UiGroupBox2.Controls.Add(Me.Label15)
        Me.UiGroupBox2.Controls.Add(Me.Label5)
        Me.UiGroupBox2.Controls.Add(Me.dtaProduzione)
        Me.UiGroupBox2.Controls.Add(Me.txtRifCodArtFornitore)
        Me.UiGroupBox2.Controls.Add(Me.Label12)
        Me.UiGroupBox2.Controls.Add(Me.txtGestionale)
        Me.UiGroupBox2.Controls.Add(Me.Label2)
        Me.UiGroupBox2.Controls.Add(Me.txtRifLottoFornitore)
        Me.UiGroupBox2.Controls.Add(Me.Label11)
        Me.UiGroupBox2.Controls.Add(Me.cmbArticolo)
        Me.UiGroupBox2.Controls.Add(Me.txtQuantita)
        Me.UiGroupBox2.Controls.Add(Me.Label3)
        Me.UiGroupBox2.Controls.Add(Me.Label7)
        Me.UiGroupBox2.Location = New System.Drawing.Point(12, 193)
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox2.Size = New System.Drawing.Size(655, 285)
        Me.UiGroupBox2.TabIndex = 8
        Me.UiGroupBox2.Text = "Articolo"
        Me.UiGroupBox2.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(165, 91)
        Me.txtNote.MaxLength = 150
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(467, 26)
        Me.txtNote.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(14, 190)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(136, 20)
        Me.Label6.TabIndex = 100
        Me.Label6.Text = "Data di Scadenza"
        '
        'cmdCercaArticolo
        '
        Me.cmdCercaArticolo.Location = New System.Drawing.Point(588, 21)
        Me.cmdCercaArticolo.Name = "cmdCercaArticolo"
        Me.cmdCercaArticolo.Size = New System.Drawing.Size(44, 30)
        Me.cmdCercaArticolo.TabIndex = 7
        Me.cmdCercaArticolo.Text = "..."
        Me.cmdCercaArticolo.VisualStyleManager = Me.VisualStyleManager1
        '
        'dtaScadenza
        '
        Me.dtaScadenza.Checked = False
        Me.dtaScadenza.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaScadenza.IsNullDate = True
        Me.dtaScadenza.Location = New System.Drawing.Point(226, 186)
        Me.dtaScadenza.Name = "dtaScadenza"
        Me.dtaScadenza.ShowCheckBox = True
        Me.dtaScadenza.Size = New System.Drawing.Size(230, 26)
        Me.dtaScadenza.TabIndex = 12
        Me.dtaScadenza.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaScadenza.VisualStyleManager = Me.VisualStyleManager1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(13, 94)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 20)
        Me.Label15.TabIndex = 68
        Me.Label15.Text = "Note"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(14, 250)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 20)
        Me.Label5.TabIndex = 98
        Me.Label5.Text = "Data di Produzione"
        '
        'dtaProduzione
        '
        Me.dtaProduzione.Checked = False
        Me.dtaProduzione.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaProduzione.IsNullDate = True
        Me.dtaProduzione.Location = New System.Drawing.Point(225, 250)
        Me.dtaProduzione.Name = "dtaProduzione"
        Me.dtaProduzione.ShowCheckBox = True
        Me.dtaProduzione.Size = New System.Drawing.Size(230, 26)
        Me.dtaProduzione.TabIndex = 14
        Me.dtaProduzione.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaProduzione.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtRifCodArtFornitore
        '
        Me.txtRifCodArtFornitore.Location = New System.Drawing.Point(225, 218)
        Me.txtRifCodArtFornitore.Name = "txtRifCodArtFornitore"
        Me.txtRifCodArtFornitore.Size = New System.Drawing.Size(230, 26)
        Me.txtRifCodArtFornitore.TabIndex = 13
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(14, 221)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(183, 20)
        Me.Label12.TabIndex = 96
        Me.Label12.Text = "Codice Articolo Fornitore"
        '
        'txtGestionale
        '
        Me.txtGestionale.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtGestionale.Location = New System.Drawing.Point(165, 25)
        Me.txtGestionale.Name = "txtGestionale"
        Me.txtGestionale.Size = New System.Drawing.Size(417, 26)
        Me.txtGestionale.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 20)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "Gestionale"
        '
        'txtRifLottoFornitore
        '
        Me.txtRifLottoFornitore.Location = New System.Drawing.Point(226, 154)
        Me.txtRifLottoFornitore.Name = "txtRifLottoFornitore"
        Me.txtRifLottoFornitore.Size = New System.Drawing.Size(230, 26)
        Me.txtRifLottoFornitore.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(14, 157)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(109, 20)
        Me.Label11.TabIndex = 94
        Me.Label11.Text = "Lotto fornitore"
        '
        'cmbArticolo
        '
        Me.cmbArticolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbArticolo.FormattingEnabled = True
        Me.cmbArticolo.Location = New System.Drawing.Point(165, 57)
        Me.cmbArticolo.Name = "cmbArticolo"
        Me.cmbArticolo.Size = New System.Drawing.Size(467, 28)
        Me.cmbArticolo.TabIndex = 8
        '
        'txtQuantita
        '
        Me.txtQuantita.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtQuantita.Location = New System.Drawing.Point(225, 123)
        Me.txtQuantita.Name = "txtQuantita"
        Me.txtQuantita.Size = New System.Drawing.Size(172, 26)
        Me.txtQuantita.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 126)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 20)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "Quantità"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(14, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 20)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "Articolo"
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Controls.Add(Me.txtCodiceFornitore)
        Me.UiGroupBox1.Controls.Add(Me.cmbFornitore)
        Me.UiGroupBox1.Controls.Add(Me.Label8)
        Me.UiGroupBox1.Controls.Add(Me.Label10)
        Me.UiGroupBox1.Controls.Add(Me.cmdScegliFornitore)
        Me.UiGroupBox1.Location = New System.Drawing.Point(12, 6)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(655, 93)
        Me.UiGroupBox1.TabIndex = 0
        Me.UiGroupBox1.Text = "Fornitore"
        Me.UiGroupBox1.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtCodiceFornitore
        '
        Me.txtCodiceFornitore.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCodiceFornitore.Location = New System.Drawing.Point(165, 18)
        Me.txtCodiceFornitore.Name = "txtCodiceFornitore"
        Me.txtCodiceFornitore.Size = New System.Drawing.Size(417, 26)
        Me.txtCodiceFornitore.TabIndex = 0
        '
        'cmbFornitore
        '
        Me.cmbFornitore.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbFornitore.FormattingEnabled = True
        Me.cmbFornitore.Location = New System.Drawing.Point(165, 50)
        Me.cmbFornitore.Name = "cmbFornitore"
        Me.cmbFornitore.Size = New System.Drawing.Size(467, 28)
        Me.cmbFornitore.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(11, 53)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 20)
        Me.Label8.TabIndex = 88
        Me.Label8.Text = "Fornitore"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(11, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 20)
        Me.Label10.TabIndex = 91
        Me.Label10.Text = "Codice"
        '
        'cmdScegliFornitore
        '
        Me.cmdScegliFornitore.Location = New System.Drawing.Point(588, 16)
        Me.cmdScegliFornitore.Name = "cmdScegliFornitore"
        Me.cmdScegliFornitore.Size = New System.Drawing.Size(44, 28)
        Me.cmdScegliFornitore.TabIndex = 1
        Me.cmdScegliFornitore.Text = "..."
        Me.cmdScegliFornitore.VisualStyleManager = Me.VisualStyleManager1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(23, 140)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(137, 20)
        Me.Label9.TabIndex = 90
        Me.Label9.Text = "Data di Consegna"
        '
        'dtaConsegna
        '
        Me.dtaConsegna.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaConsegna.IsNullDate = True
        Me.dtaConsegna.Location = New System.Drawing.Point(177, 134)
        Me.dtaConsegna.Name = "dtaConsegna"
        Me.dtaConsegna.Size = New System.Drawing.Size(149, 26)
        Me.dtaConsegna.TabIndex = 3
        Me.dtaConsegna.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dtaConsegna.VisualStyleManager = Me.VisualStyleManager1
        '
        'cmbStato
        '
        Me.cmbStato.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cmbStato.DisplayMember = "Descrizione"
        Me.cmbStato.Location = New System.Drawing.Point(266, 484)
        Me.cmbStato.Name = "cmbStato"
        Me.cmbStato.Size = New System.Drawing.Size(238, 26)
        Me.cmbStato.TabIndex = 16
        Me.cmbStato.ValueMember = "Codice"
        Me.cmbStato.VisualStyleManager = Me.VisualStyleManager1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(212, 487)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 20)
        Me.Label14.TabIndex = 85
        Me.Label14.Text = "Stato"
        '
        'txtResaPerGiro
        '
        Me.txtResaPerGiro.Location = New System.Drawing.Point(750, 21)
        Me.txtResaPerGiro.Name = "txtResaPerGiro"
        Me.txtResaPerGiro.Size = New System.Drawing.Size(41, 26)
        Me.txtResaPerGiro.TabIndex = 78
        Me.txtResaPerGiro.TabStop = False
        Me.txtResaPerGiro.Visible = False
        '
        'txtCodifica
        '
        Me.txtCodifica.Location = New System.Drawing.Point(750, 47)
        Me.txtCodifica.Name = "txtCodifica"
        Me.txtCodifica.Size = New System.Drawing.Size(41, 26)
        Me.txtCodifica.TabIndex = 75
        Me.txtCodifica.TabStop = False
        Me.txtCodifica.Visible = False
        '
        'txtIDLotto
        '
        Me.txtIDLotto.Location = New System.Drawing.Point(730, 99)
        Me.txtIDLotto.Name = "txtIDLotto"
        Me.txtIDLotto.Size = New System.Drawing.Size(61, 26)
        Me.txtIDLotto.TabIndex = 72
        Me.txtIDLotto.TabStop = False
        Me.txtIDLotto.Visible = False
        '
        'txtIDRicetta
        '
        Me.txtIDRicetta.Location = New System.Drawing.Point(730, 73)
        Me.txtIDRicetta.Name = "txtIDRicetta"
        Me.txtIDRicetta.Size = New System.Drawing.Size(61, 26)
        Me.txtIDRicetta.TabIndex = 66
        Me.txtIDRicetta.TabStop = False
        Me.txtIDRicetta.Visible = False
        '
        'chkLottoEsaurito
        '
        Me.chkLottoEsaurito.Location = New System.Drawing.Point(529, 486)
        Me.chkLottoEsaurito.Name = "chkLottoEsaurito"
        Me.chkLottoEsaurito.Size = New System.Drawing.Size(138, 23)
        Me.chkLottoEsaurito.TabIndex = 17
        Me.chkLottoEsaurito.Text = "Lotto Esaurito"
        Me.chkLottoEsaurito.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtLotto
        '
        Me.txtLotto.Enabled = False
        Me.txtLotto.Location = New System.Drawing.Point(78, 484)
        Me.txtLotto.Name = "txtLotto"
        Me.txtLotto.Size = New System.Drawing.Size(123, 26)
        Me.txtLotto.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(26, 487)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 20)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Lotto"
        '
        'uiPanel0
        '
        Me.uiPanel0.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel0.InnerContainer = Me.uiPanel0Container
        Me.uiPanel0.Location = New System.Drawing.Point(0, 562)
        Me.uiPanel0.Name = "uiPanel0"
        Me.uiPanel0.Size = New System.Drawing.Size(681, 64)
        Me.uiPanel0.TabIndex = 4
        Me.uiPanel0.Text = "Panel 0"
        '
        'uiPanel0Container
        '
        Me.uiPanel0Container.Controls.Add(Me.btnAnnulla)
        Me.uiPanel0Container.Controls.Add(Me.btnConferma)
        Me.uiPanel0Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel0Container.Name = "uiPanel0Container"
        Me.uiPanel0Container.Size = New System.Drawing.Size(679, 62)
        Me.uiPanel0Container.TabIndex = 0
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnnulla.Location = New System.Drawing.Point(562, 7)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(108, 47)
        Me.btnAnnulla.TabIndex = 19
        Me.btnAnnulla.Text = "ESCI"
        Me.btnAnnulla.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnConferma
        '
        Me.btnConferma.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConferma.Location = New System.Drawing.Point(440, 8)
        Me.btnConferma.Name = "btnConferma"
        Me.btnConferma.Size = New System.Drawing.Size(104, 46)
        Me.btnConferma.TabIndex = 18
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
        'frmAddLottoMP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(687, 632)
        Me.Controls.Add(Me.uiPanel1)
        Me.Name = "frmAddLottoMP"
        Me.Text = "MATERIA PRIMA"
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
        CType(Me.UiGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox3.ResumeLayout(False)
        Me.UiGroupBox3.PerformLayout()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox2.ResumeLayout(False)
        Me.UiGroupBox2.PerformLayout()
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
    Friend WithEvents cmbFornitore As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents UiGroupBox3 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents txtRifDDT As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents UiGroupBox2 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents txtRifCodArtFornitore As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtRifLottoFornitore As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmdScegliFornitore As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtCodiceFornitore As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents cmdCercaArticolo As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtGestionale As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbArticolo As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtaConsegna As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents dtaRifDataDDT As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtaProduzione As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtaScadenza As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents btnAnnulla As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnConferma As Janus.Windows.EditControls.UIButton
End Class
