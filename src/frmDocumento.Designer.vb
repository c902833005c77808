Partial Class frmDocumento
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rdbDDTAttrezzature = New System.Windows.Forms.GroupBox()
        Me.tabDatiDocumento = New System.Windows.Forms.TabControl()
        Me.tabNote = New System.Windows.Forms.TabPage()
        Me.txtNoteStampa = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tabGestionale = New System.Windows.Forms.TabPage()
        Me.btnImpostaDataTrasporto = New System.Windows.Forms.Button()
        Me.btnVettore = New System.Windows.Forms.Button()
        Me.btnPagamento = New System.Windows.Forms.Button()
        Me.btnImballo = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmbFiliale = New Janus.Windows.EditControls.UIComboBox()
        Me.dtaDataTrasporto = New System.Windows.Forms.DateTimePicker()
        Me.txtNumeroColli = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbImballo = New Janus.Windows.EditControls.UIComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbPagamento = New Janus.Windows.EditControls.UIComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbVettore = New Janus.Windows.EditControls.UIComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbTrasporto = New Janus.Windows.EditControls.UIComboBox()
        Me.txtDDTAttrezzature = New System.Windows.Forms.TextBox()
        Me.rdbDDTAttrezzature1 = New System.Windows.Forms.RadioButton()
        Me.txtRiferimentoOrdine = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnSceltaCliente = New System.Windows.Forms.Button()
        Me.rdbReso = New System.Windows.Forms.RadioButton()
        Me.rdbScontrino = New System.Windows.Forms.RadioButton()
        Me.rdbBolla = New System.Windows.Forms.RadioButton()
        Me.cmbCodiceCliente = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtData = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnModifica = New System.Windows.Forms.Button()
        Me.DataGridArticoliOrdinati = New System.Windows.Forms.DataGridView()
        Me.btnTogli = New System.Windows.Forms.Button()
        Me.txtCodiceDocumento = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.UiButton1 = New Janus.Windows.EditControls.UIButton()
        Me.txtQtaPrecedente = New System.Windows.Forms.TextBox()
        Me.txtIDLotto = New System.Windows.Forms.TextBox()
        Me.cmdCercaLotto = New Janus.Windows.EditControls.UIButton()
        Me.cmdCercaArticolo = New Janus.Windows.EditControls.UIButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtLotto = New System.Windows.Forms.TextBox()
        Me.txtDescrizione = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCodiceGenerale = New System.Windows.Forms.TextBox()
        Me.btnConfermaModifica = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAggiungi = New System.Windows.Forms.Button()
        Me.txtPeso = New System.Windows.Forms.TextBox()
        Me.txtUnitaMisura = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodice = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPrezzo = New System.Windows.Forms.TextBox()
        Me.txtQuantitaConfermata = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtQuantita = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnEsporta = New System.Windows.Forms.Button()
        Me.CmdStampaFiscale = New System.Windows.Forms.Button()
        Me.btnRicaricaPicking = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnConferma = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.rdbDDTAttrezzature.SuspendLayout()
        Me.tabDatiDocumento.SuspendLayout()
        Me.tabNote.SuspendLayout()
        Me.tabGestionale.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DataGridArticoliOrdinati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Controls.Add(Me.rdbDDTAttrezzature)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(885, 609)
        Me.Panel2.TabIndex = 5
        '
        'rdbDDTAttrezzature
        '
        Me.rdbDDTAttrezzature.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbDDTAttrezzature.BackColor = System.Drawing.Color.Transparent
        Me.rdbDDTAttrezzature.Controls.Add(Me.tabDatiDocumento)
        Me.rdbDDTAttrezzature.Controls.Add(Me.txtDDTAttrezzature)
        Me.rdbDDTAttrezzature.Controls.Add(Me.rdbDDTAttrezzature1)
        Me.rdbDDTAttrezzature.Controls.Add(Me.txtRiferimentoOrdine)
        Me.rdbDDTAttrezzature.Controls.Add(Me.Label14)
        Me.rdbDDTAttrezzature.Controls.Add(Me.btnSceltaCliente)
        Me.rdbDDTAttrezzature.Controls.Add(Me.rdbReso)
        Me.rdbDDTAttrezzature.Controls.Add(Me.rdbScontrino)
        Me.rdbDDTAttrezzature.Controls.Add(Me.rdbBolla)
        Me.rdbDDTAttrezzature.Controls.Add(Me.cmbCodiceCliente)
        Me.rdbDDTAttrezzature.Controls.Add(Me.Label4)
        Me.rdbDDTAttrezzature.Controls.Add(Me.txtData)
        Me.rdbDDTAttrezzature.Controls.Add(Me.Label9)
        Me.rdbDDTAttrezzature.Location = New System.Drawing.Point(24, 21)
        Me.rdbDDTAttrezzature.Name = "rdbDDTAttrezzature"
        Me.rdbDDTAttrezzature.Size = New System.Drawing.Size(835, 154)
        Me.rdbDDTAttrezzature.TabIndex = 18
        Me.rdbDDTAttrezzature.TabStop = False
        Me.rdbDDTAttrezzature.Text = "Dati Documento"
        '
        'tabDatiDocumento
        '
        Me.tabDatiDocumento.Alignment = System.Windows.Forms.TabAlignment.Right
        Me.tabDatiDocumento.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabDatiDocumento.Controls.Add(Me.tabNote)
        Me.tabDatiDocumento.Controls.Add(Me.tabGestionale)
        Me.tabDatiDocumento.Location = New System.Drawing.Point(423, 19)
        Me.tabDatiDocumento.Multiline = True
        Me.tabDatiDocumento.Name = "tabDatiDocumento"
        Me.tabDatiDocumento.SelectedIndex = 0
        Me.tabDatiDocumento.Size = New System.Drawing.Size(406, 129)
        Me.tabDatiDocumento.TabIndex = 30
        '
        'tabNote
        '
        Me.tabNote.BackColor = System.Drawing.Color.LightGray
        Me.tabNote.Controls.Add(Me.txtNoteStampa)
        Me.tabNote.Controls.Add(Me.Label12)
        Me.tabNote.Controls.Add(Me.txtNote)
        Me.tabNote.Controls.Add(Me.Label11)
        Me.tabNote.Location = New System.Drawing.Point(4, 4)
        Me.tabNote.Name = "tabNote"
        Me.tabNote.Padding = New System.Windows.Forms.Padding(3)
        Me.tabNote.Size = New System.Drawing.Size(379, 121)
        Me.tabNote.TabIndex = 0
        Me.tabNote.Text = "NOTE"
        '
        'txtNoteStampa
        '
        Me.txtNoteStampa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNoteStampa.Location = New System.Drawing.Point(191, 16)
        Me.txtNoteStampa.Multiline = True
        Me.txtNoteStampa.Name = "txtNoteStampa"
        Me.txtNoteStampa.Size = New System.Drawing.Size(183, 102)
        Me.txtNoteStampa.TabIndex = 24
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(191, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(91, 13)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Note da stampare"
        '
        'txtNote
        '
        Me.txtNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNote.Location = New System.Drawing.Point(3, 16)
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(183, 102)
        Me.txtNote.TabIndex = 22
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(0, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(30, 13)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Note"
        '
        'tabGestionale
        '
        Me.tabGestionale.BackColor = System.Drawing.Color.LightGray
        Me.tabGestionale.Controls.Add(Me.Button2)
        Me.tabGestionale.Controls.Add(Me.btnImpostaDataTrasporto)
        Me.tabGestionale.Controls.Add(Me.btnVettore)
        Me.tabGestionale.Controls.Add(Me.btnPagamento)
        Me.tabGestionale.Controls.Add(Me.btnImballo)
        Me.tabGestionale.Controls.Add(Me.Label21)
        Me.tabGestionale.Controls.Add(Me.cmbFiliale)
        Me.tabGestionale.Controls.Add(Me.dtaDataTrasporto)
        Me.tabGestionale.Controls.Add(Me.txtNumeroColli)
        Me.tabGestionale.Controls.Add(Me.Label19)
        Me.tabGestionale.Controls.Add(Me.Label18)
        Me.tabGestionale.Controls.Add(Me.cmbImballo)
        Me.tabGestionale.Controls.Add(Me.Label17)
        Me.tabGestionale.Controls.Add(Me.cmbPagamento)
        Me.tabGestionale.Controls.Add(Me.Label16)
        Me.tabGestionale.Controls.Add(Me.cmbVettore)
        Me.tabGestionale.Controls.Add(Me.Label15)
        Me.tabGestionale.Controls.Add(Me.cmbTrasporto)
        Me.tabGestionale.Location = New System.Drawing.Point(4, 4)
        Me.tabGestionale.Name = "tabGestionale"
        Me.tabGestionale.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGestionale.Size = New System.Drawing.Size(379, 121)
        Me.tabGestionale.TabIndex = 1
        Me.tabGestionale.Text = "ALTRO"
        '
        'btnImpostaDataTrasporto
        '
        Me.btnImpostaDataTrasporto.FlatAppearance.BorderSize = 0
        Me.btnImpostaDataTrasporto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImpostaDataTrasporto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImpostaDataTrasporto.ForeColor = System.Drawing.Color.Black
        Me.btnImpostaDataTrasporto.Location = New System.Drawing.Point(11, 31)
        Me.btnImpostaDataTrasporto.Name = "btnImpostaDataTrasporto"
        Me.btnImpostaDataTrasporto.Size = New System.Drawing.Size(52, 21)
        Me.btnImpostaDataTrasporto.TabIndex = 36
        Me.btnImpostaDataTrasporto.Text = "in data"
        Me.btnImpostaDataTrasporto.UseVisualStyleBackColor = True
        '
        'btnVettore
        '
        Me.btnVettore.Location = New System.Drawing.Point(66, 86)
        Me.btnVettore.Name = "btnVettore"
        Me.btnVettore.Size = New System.Drawing.Size(28, 20)
        Me.btnVettore.TabIndex = 35
        Me.btnVettore.Text = "..."
        Me.btnVettore.UseVisualStyleBackColor = True
        '
        'btnPagamento
        '
        Me.btnPagamento.Location = New System.Drawing.Point(66, 57)
        Me.btnPagamento.Name = "btnPagamento"
        Me.btnPagamento.Size = New System.Drawing.Size(28, 20)
        Me.btnPagamento.TabIndex = 34
        Me.btnPagamento.Text = "..."
        Me.btnPagamento.UseVisualStyleBackColor = True
        '
        'btnImballo
        '
        Me.btnImballo.Location = New System.Drawing.Point(243, 7)
        Me.btnImballo.Name = "btnImballo"
        Me.btnImballo.Size = New System.Drawing.Size(28, 20)
        Me.btnImballo.TabIndex = 33
        Me.btnImballo.Text = "..."
        Me.btnImballo.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(215, 36)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(33, 13)
        Me.Label21.TabIndex = 27
        Me.Label21.Text = "Filiale"
        '
        'cmbFiliale
        '
        Me.cmbFiliale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFiliale.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cmbFiliale.Location = New System.Drawing.Point(278, 31)
        Me.cmbFiliale.Name = "cmbFiliale"
        Me.cmbFiliale.Size = New System.Drawing.Size(95, 20)
        Me.cmbFiliale.TabIndex = 26
        '
        'dtaDataTrasporto
        '
        Me.dtaDataTrasporto.CustomFormat = "dd MM yyyy    HH:mm:ss"
        Me.dtaDataTrasporto.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtaDataTrasporto.Location = New System.Drawing.Point(66, 31)
        Me.dtaDataTrasporto.Name = "dtaDataTrasporto"
        Me.dtaDataTrasporto.Size = New System.Drawing.Size(145, 20)
        Me.dtaDataTrasporto.TabIndex = 25
        '
        'txtNumeroColli
        '
        Me.txtNumeroColli.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNumeroColli.Location = New System.Drawing.Point(288, 84)
        Me.txtNumeroColli.Name = "txtNumeroColli"
        Me.txtNumeroColli.Size = New System.Drawing.Size(75, 20)
        Me.txtNumeroColli.TabIndex = 23
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(240, 89)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(41, 13)
        Me.Label19.TabIndex = 22
        Me.Label19.Text = "N° Colli"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(200, 11)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 13)
        Me.Label18.TabIndex = 21
        Me.Label18.Text = "Imballo"
        '
        'cmbImballo
        '
        Me.cmbImballo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbImballo.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cmbImballo.DisplayMember = "Descrizione"
        Me.cmbImballo.Location = New System.Drawing.Point(278, 6)
        Me.cmbImballo.Name = "cmbImballo"
        Me.cmbImballo.Size = New System.Drawing.Size(95, 20)
        Me.cmbImballo.TabIndex = 20
        Me.cmbImballo.ValueMember = "Codice"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(8, 63)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(61, 13)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = "Pagamento"
        '
        'cmbPagamento
        '
        Me.cmbPagamento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPagamento.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cmbPagamento.DisplayMember = "Descrizione"
        Me.cmbPagamento.Location = New System.Drawing.Point(102, 57)
        Me.cmbPagamento.Name = "cmbPagamento"
        Me.cmbPagamento.Size = New System.Drawing.Size(271, 20)
        Me.cmbPagamento.TabIndex = 18
        Me.cmbPagamento.ValueMember = "Codice"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(11, 91)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 13)
        Me.Label16.TabIndex = 17
        Me.Label16.Text = "Vettore"
        '
        'cmbVettore
        '
        Me.cmbVettore.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVettore.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cmbVettore.DisplayMember = "Descrizione"
        Me.cmbVettore.Location = New System.Drawing.Point(102, 86)
        Me.cmbVettore.Name = "cmbVettore"
        Me.cmbVettore.Size = New System.Drawing.Size(130, 20)
        Me.cmbVettore.TabIndex = 16
        Me.cmbVettore.ValueMember = "Codice"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 11)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "Trasporto"
        '
        'cmbTrasporto
        '
        Me.cmbTrasporto.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cmbTrasporto.DisplayMember = "Descrizione"
        Me.cmbTrasporto.Location = New System.Drawing.Point(66, 6)
        Me.cmbTrasporto.Name = "cmbTrasporto"
        Me.cmbTrasporto.Size = New System.Drawing.Size(128, 20)
        Me.cmbTrasporto.TabIndex = 11
        Me.cmbTrasporto.ValueMember = "Codice"
        '
        'txtDDTAttrezzature
        '
        Me.txtDDTAttrezzature.BackColor = System.Drawing.Color.White
        Me.txtDDTAttrezzature.Enabled = False
        Me.txtDDTAttrezzature.Location = New System.Drawing.Point(182, 107)
        Me.txtDDTAttrezzature.Name = "txtDDTAttrezzature"
        Me.txtDDTAttrezzature.ReadOnly = True
        Me.txtDDTAttrezzature.Size = New System.Drawing.Size(235, 20)
        Me.txtDDTAttrezzature.TabIndex = 29
        '
        'rdbDDTAttrezzature1
        '
        Me.rdbDDTAttrezzature1.AutoSize = True
        Me.rdbDDTAttrezzature1.Location = New System.Drawing.Point(23, 107)
        Me.rdbDDTAttrezzature1.Name = "rdbDDTAttrezzature1"
        Me.rdbDDTAttrezzature1.Size = New System.Drawing.Size(107, 17)
        Me.rdbDDTAttrezzature1.TabIndex = 27
        Me.rdbDDTAttrezzature1.TabStop = True
        Me.rdbDDTAttrezzature1.Text = "DDT Attrezzature"
        Me.rdbDDTAttrezzature1.UseVisualStyleBackColor = True
        '
        'txtRiferimentoOrdine
        '
        Me.txtRiferimentoOrdine.BackColor = System.Drawing.Color.White
        Me.txtRiferimentoOrdine.Location = New System.Drawing.Point(182, 79)
        Me.txtRiferimentoOrdine.Name = "txtRiferimentoOrdine"
        Me.txtRiferimentoOrdine.ReadOnly = True
        Me.txtRiferimentoOrdine.Size = New System.Drawing.Size(235, 20)
        Me.txtRiferimentoOrdine.TabIndex = 26
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(119, 82)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 13)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "Rif. Ordine"
        '
        'btnSceltaCliente
        '
        Me.btnSceltaCliente.Location = New System.Drawing.Point(389, 20)
        Me.btnSceltaCliente.Name = "btnSceltaCliente"
        Me.btnSceltaCliente.Size = New System.Drawing.Size(28, 20)
        Me.btnSceltaCliente.TabIndex = 24
        Me.btnSceltaCliente.Text = "..."
        Me.btnSceltaCliente.UseVisualStyleBackColor = True
        '
        'rdbReso
        '
        Me.rdbReso.AutoSize = True
        Me.rdbReso.Location = New System.Drawing.Point(23, 21)
        Me.rdbReso.Name = "rdbReso"
        Me.rdbReso.Size = New System.Drawing.Size(50, 17)
        Me.rdbReso.TabIndex = 15
        Me.rdbReso.TabStop = True
        Me.rdbReso.Text = "Reso"
        Me.rdbReso.UseVisualStyleBackColor = True
        '
        'rdbScontrino
        '
        Me.rdbScontrino.AutoSize = True
        Me.rdbScontrino.Location = New System.Drawing.Point(23, 80)
        Me.rdbScontrino.Name = "rdbScontrino"
        Me.rdbScontrino.Size = New System.Drawing.Size(70, 17)
        Me.rdbScontrino.TabIndex = 10
        Me.rdbScontrino.TabStop = True
        Me.rdbScontrino.Text = "Scontrino"
        Me.rdbScontrino.UseVisualStyleBackColor = True
        '
        'rdbBolla
        '
        Me.rdbBolla.AutoSize = True
        Me.rdbBolla.Location = New System.Drawing.Point(23, 51)
        Me.rdbBolla.Name = "rdbBolla"
        Me.rdbBolla.Size = New System.Drawing.Size(48, 17)
        Me.rdbBolla.TabIndex = 9
        Me.rdbBolla.TabStop = True
        Me.rdbBolla.Text = "Bolla"
        Me.rdbBolla.UseVisualStyleBackColor = True
        '
        'cmbCodiceCliente
        '
        Me.cmbCodiceCliente.Enabled = False
        Me.cmbCodiceCliente.FormattingEnabled = True
        Me.cmbCodiceCliente.ItemHeight = 13
        Me.cmbCodiceCliente.Location = New System.Drawing.Point(182, 19)
        Me.cmbCodiceCliente.Name = "cmbCodiceCliente"
        Me.cmbCodiceCliente.Size = New System.Drawing.Size(193, 21)
        Me.cmbCodiceCliente.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(119, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Cliente"
        '
        'txtData
        '
        Me.txtData.Location = New System.Drawing.Point(182, 50)
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(235, 20)
        Me.txtData.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(119, 54)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(30, 13)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Data"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnModifica)
        Me.GroupBox2.Controls.Add(Me.DataGridArticoliOrdinati)
        Me.GroupBox2.Controls.Add(Me.btnTogli)
        Me.GroupBox2.Controls.Add(Me.txtCodiceDocumento)
        Me.GroupBox2.Location = New System.Drawing.Point(24, 181)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(835, 199)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Articoli nel Documento"
        '
        'btnModifica
        '
        Me.btnModifica.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnModifica.Location = New System.Drawing.Point(687, 170)
        Me.btnModifica.Name = "btnModifica"
        Me.btnModifica.Size = New System.Drawing.Size(63, 23)
        Me.btnModifica.TabIndex = 7
        Me.btnModifica.Text = "Modifica"
        Me.btnModifica.UseVisualStyleBackColor = True
        '
        'DataGridArticoliOrdinati
        '
        Me.DataGridArticoliOrdinati.AllowUserToAddRows = False
        Me.DataGridArticoliOrdinati.AllowUserToDeleteRows = False
        Me.DataGridArticoliOrdinati.AllowUserToOrderColumns = True
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        Me.DataGridArticoliOrdinati.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridArticoliOrdinati.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridArticoliOrdinati.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridArticoliOrdinati.BackgroundColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridArticoliOrdinati.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridArticoliOrdinati.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridArticoliOrdinati.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridArticoliOrdinati.Location = New System.Drawing.Point(14, 22)
        Me.DataGridArticoliOrdinati.MultiSelect = False
        Me.DataGridArticoliOrdinati.Name = "DataGridArticoliOrdinati"
        Me.DataGridArticoliOrdinati.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridArticoliOrdinati.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridArticoliOrdinati.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridArticoliOrdinati.Size = New System.Drawing.Size(805, 142)
        Me.DataGridArticoliOrdinati.TabIndex = 17
        '
        'btnTogli
        '
        Me.btnTogli.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTogli.Location = New System.Drawing.Point(756, 170)
        Me.btnTogli.Name = "btnTogli"
        Me.btnTogli.Size = New System.Drawing.Size(63, 23)
        Me.btnTogli.TabIndex = 8
        Me.btnTogli.Text = "Rimuovi"
        Me.btnTogli.UseVisualStyleBackColor = True
        '
        'txtCodiceDocumento
        '
        Me.txtCodiceDocumento.BackColor = System.Drawing.Color.White
        Me.txtCodiceDocumento.Enabled = False
        Me.txtCodiceDocumento.Location = New System.Drawing.Point(168, -4)
        Me.txtCodiceDocumento.Name = "txtCodiceDocumento"
        Me.txtCodiceDocumento.Size = New System.Drawing.Size(47, 20)
        Me.txtCodiceDocumento.TabIndex = 16
        Me.txtCodiceDocumento.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.UiButton1)
        Me.GroupBox3.Controls.Add(Me.txtQtaPrecedente)
        Me.GroupBox3.Controls.Add(Me.txtIDLotto)
        Me.GroupBox3.Controls.Add(Me.cmdCercaLotto)
        Me.GroupBox3.Controls.Add(Me.cmdCercaArticolo)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.txtLotto)
        Me.GroupBox3.Controls.Add(Me.txtDescrizione)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.txtCodiceGenerale)
        Me.GroupBox3.Controls.Add(Me.btnConfermaModifica)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.btnAggiungi)
        Me.GroupBox3.Controls.Add(Me.txtPeso)
        Me.GroupBox3.Controls.Add(Me.txtUnitaMisura)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.txtCodice)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtPrezzo)
        Me.GroupBox3.Controls.Add(Me.txtQuantitaConfermata)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.txtQuantita)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Location = New System.Drawing.Point(24, 386)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(835, 197)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Articolo"
        '
        'UiButton1
        '
        Me.UiButton1.Location = New System.Drawing.Point(78, 137)
        Me.UiButton1.Name = "UiButton1"
        Me.UiButton1.Size = New System.Drawing.Size(33, 23)
        Me.UiButton1.TabIndex = 53
        Me.UiButton1.Text = "X"
        '
        'txtQtaPrecedente
        '
        Me.txtQtaPrecedente.BackColor = System.Drawing.Color.White
        Me.txtQtaPrecedente.Location = New System.Drawing.Point(756, 29)
        Me.txtQtaPrecedente.Name = "txtQtaPrecedente"
        Me.txtQtaPrecedente.ReadOnly = True
        Me.txtQtaPrecedente.Size = New System.Drawing.Size(63, 20)
        Me.txtQtaPrecedente.TabIndex = 52
        Me.txtQtaPrecedente.Visible = False
        '
        'txtIDLotto
        '
        Me.txtIDLotto.Location = New System.Drawing.Point(117, 163)
        Me.txtIDLotto.Name = "txtIDLotto"
        Me.txtIDLotto.Size = New System.Drawing.Size(58, 20)
        Me.txtIDLotto.TabIndex = 51
        Me.txtIDLotto.Visible = False
        '
        'cmdCercaLotto
        '
        Me.cmdCercaLotto.Location = New System.Drawing.Point(342, 135)
        Me.cmdCercaLotto.Name = "cmdCercaLotto"
        Me.cmdCercaLotto.Size = New System.Drawing.Size(33, 23)
        Me.cmdCercaLotto.TabIndex = 50
        Me.cmdCercaLotto.Text = "..."
        '
        'cmdCercaArticolo
        '
        Me.cmdCercaArticolo.Location = New System.Drawing.Point(342, 26)
        Me.cmdCercaArticolo.Name = "cmdCercaArticolo"
        Me.cmdCercaArticolo.Size = New System.Drawing.Size(33, 23)
        Me.cmdCercaArticolo.TabIndex = 43
        Me.cmdCercaArticolo.Text = "..."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(41, 140)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(31, 13)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Lotto"
        '
        'txtLotto
        '
        Me.txtLotto.Enabled = False
        Me.txtLotto.Location = New System.Drawing.Point(117, 137)
        Me.txtLotto.Name = "txtLotto"
        Me.txtLotto.Size = New System.Drawing.Size(219, 20)
        Me.txtLotto.TabIndex = 4
        '
        'txtDescrizione
        '
        Me.txtDescrizione.BackColor = System.Drawing.Color.White
        Me.txtDescrizione.Location = New System.Drawing.Point(117, 55)
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.ReadOnly = True
        Me.txtDescrizione.Size = New System.Drawing.Size(219, 20)
        Me.txtDescrizione.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(40, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 13)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Codice"
        '
        'txtCodiceGenerale
        '
        Me.txtCodiceGenerale.Location = New System.Drawing.Point(117, 28)
        Me.txtCodiceGenerale.Name = "txtCodiceGenerale"
        Me.txtCodiceGenerale.Size = New System.Drawing.Size(219, 20)
        Me.txtCodiceGenerale.TabIndex = 0
        '
        'btnConfermaModifica
        '
        Me.btnConfermaModifica.Location = New System.Drawing.Point(604, 168)
        Me.btnConfermaModifica.Name = "btnConfermaModifica"
        Me.btnConfermaModifica.Size = New System.Drawing.Size(63, 23)
        Me.btnConfermaModifica.TabIndex = 9
        Me.btnConfermaModifica.Text = "Conferma"
        Me.btnConfermaModifica.UseVisualStyleBackColor = True
        Me.btnConfermaModifica.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(40, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Descrizione"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(397, 133)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Peso"
        '
        'btnAggiungi
        '
        Me.btnAggiungi.Location = New System.Drawing.Point(673, 168)
        Me.btnAggiungi.Name = "btnAggiungi"
        Me.btnAggiungi.Size = New System.Drawing.Size(63, 23)
        Me.btnAggiungi.TabIndex = 9
        Me.btnAggiungi.Text = "Aggiungi"
        Me.btnAggiungi.UseVisualStyleBackColor = True
        '
        'txtPeso
        '
        Me.txtPeso.BackColor = System.Drawing.Color.White
        Me.txtPeso.Location = New System.Drawing.Point(517, 130)
        Me.txtPeso.Name = "txtPeso"
        Me.txtPeso.ReadOnly = True
        Me.txtPeso.Size = New System.Drawing.Size(219, 20)
        Me.txtPeso.TabIndex = 8
        '
        'txtUnitaMisura
        '
        Me.txtUnitaMisura.AcceptsTab = True
        Me.txtUnitaMisura.BackColor = System.Drawing.Color.White
        Me.txtUnitaMisura.Location = New System.Drawing.Point(517, 98)
        Me.txtUnitaMisura.Name = "txtUnitaMisura"
        Me.txtUnitaMisura.ReadOnly = True
        Me.txtUnitaMisura.Size = New System.Drawing.Size(219, 20)
        Me.txtUnitaMisura.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(397, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Unità di Misura"
        '
        'txtCodice
        '
        Me.txtCodice.BackColor = System.Drawing.Color.White
        Me.txtCodice.Location = New System.Drawing.Point(517, 63)
        Me.txtCodice.Name = "txtCodice"
        Me.txtCodice.ReadOnly = True
        Me.txtCodice.Size = New System.Drawing.Size(219, 20)
        Me.txtCodice.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(396, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Codice Articolo"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(41, 113)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Prezzo"
        '
        'txtPrezzo
        '
        Me.txtPrezzo.Location = New System.Drawing.Point(117, 110)
        Me.txtPrezzo.Name = "txtPrezzo"
        Me.txtPrezzo.Size = New System.Drawing.Size(219, 20)
        Me.txtPrezzo.TabIndex = 3
        '
        'txtQuantitaConfermata
        '
        Me.txtQuantitaConfermata.BackColor = System.Drawing.Color.White
        Me.txtQuantitaConfermata.Location = New System.Drawing.Point(517, 28)
        Me.txtQuantitaConfermata.Name = "txtQuantitaConfermata"
        Me.txtQuantitaConfermata.ReadOnly = True
        Me.txtQuantitaConfermata.Size = New System.Drawing.Size(219, 20)
        Me.txtQuantitaConfermata.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(396, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(103, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Quantità confermata"
        '
        'txtQuantita
        '
        Me.txtQuantita.BackColor = System.Drawing.Color.White
        Me.txtQuantita.Location = New System.Drawing.Point(117, 82)
        Me.txtQuantita.Name = "txtQuantita"
        Me.txtQuantita.Size = New System.Drawing.Size(219, 20)
        Me.txtQuantita.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(40, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Quantità"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Controls.Add(Me.btnEsporta)
        Me.Panel1.Controls.Add(Me.CmdStampaFiscale)
        Me.Panel1.Controls.Add(Me.btnRicaricaPicking)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Controls.Add(Me.btnConferma)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 609)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(885, 40)
        Me.Panel1.TabIndex = 4
        '
        'btnEsporta
        '
        Me.btnEsporta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEsporta.Location = New System.Drawing.Point(243, 9)
        Me.btnEsporta.Name = "btnEsporta"
        Me.btnEsporta.Size = New System.Drawing.Size(75, 25)
        Me.btnEsporta.TabIndex = 12
        Me.btnEsporta.Text = "Esporta"
        Me.btnEsporta.UseVisualStyleBackColor = True
        '
        'CmdStampaFiscale
        '
        Me.CmdStampaFiscale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdStampaFiscale.Location = New System.Drawing.Point(8, 9)
        Me.CmdStampaFiscale.Name = "CmdStampaFiscale"
        Me.CmdStampaFiscale.Size = New System.Drawing.Size(88, 25)
        Me.CmdStampaFiscale.TabIndex = 9
        Me.CmdStampaFiscale.Text = "FISCALIZZA"
        Me.CmdStampaFiscale.UseVisualStyleBackColor = True
        '
        'btnRicaricaPicking
        '
        Me.btnRicaricaPicking.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRicaricaPicking.Location = New System.Drawing.Point(324, 9)
        Me.btnRicaricaPicking.Name = "btnRicaricaPicking"
        Me.btnRicaricaPicking.Size = New System.Drawing.Size(128, 25)
        Me.btnRicaricaPicking.TabIndex = 8
        Me.btnRicaricaPicking.Text = "Ricarica righe Picking"
        Me.btnRicaricaPicking.UseVisualStyleBackColor = True
        Me.btnRicaricaPicking.Visible = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(622, 9)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 25)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Bolla/Scontrino"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Location = New System.Drawing.Point(798, 9)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(75, 25)
        Me.btnAnnulla.TabIndex = 6
        Me.btnAnnulla.Text = "Chiudi"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'btnConferma
        '
        Me.btnConferma.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConferma.Location = New System.Drawing.Point(717, 9)
        Me.btnConferma.Name = "btnConferma"
        Me.btnConferma.Size = New System.Drawing.Size(75, 25)
        Me.btnConferma.TabIndex = 5
        Me.btnConferma.Text = "Conferma"
        Me.btnConferma.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(246, 31)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(28, 20)
        Me.Button2.TabIndex = 37
        Me.Button2.Text = "..."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'frmDocumento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(885, 649)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmDocumento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Documento"
        Me.Panel2.ResumeLayout(False)
        Me.rdbDDTAttrezzature.ResumeLayout(False)
        Me.rdbDDTAttrezzature.PerformLayout()
        Me.tabDatiDocumento.ResumeLayout(False)
        Me.tabNote.ResumeLayout(False)
        Me.tabNote.PerformLayout()
        Me.tabGestionale.ResumeLayout(False)
        Me.tabGestionale.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DataGridArticoliOrdinati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
