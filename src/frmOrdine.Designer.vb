<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrdine
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.UiTab1 = New Janus.Windows.UI.Tab.UITab()
        Me.tabNote = New Janus.Windows.UI.Tab.UITabPage()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.tabNoteDaStampare = New Janus.Windows.UI.Tab.UITabPage()
        Me.txtNoteStampa = New System.Windows.Forms.TextBox()
        Me.tabVolume = New Janus.Windows.UI.Tab.UITabPage()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtVolumeTotale = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtVolumeNonS = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtVolumeSurg = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.dtaDataConsegna = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtRirfOrdineCliente = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.dtaDataOrdineCliente = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnSceltaCliente = New System.Windows.Forms.Button()
        Me.cmbCodiceCliente = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtData = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnModifica = New System.Windows.Forms.Button()
        Me.DataGridArticoliOrdinati = New System.Windows.Forms.DataGridView()
        Me.btnTogli = New System.Windows.Forms.Button()
        Me.txtCodiceOrdine = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmdCercaArticolo = New Janus.Windows.EditControls.UIButton()
        Me.Button1 = New System.Windows.Forms.Button()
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
        Me.txtQuantitaConsegnata = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtQuantita = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnPropostaOrdine = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnStampa = New System.Windows.Forms.Button()
        Me.btnConferma = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTab1.SuspendLayout()
        Me.tabNote.SuspendLayout()
        Me.tabNoteDaStampare.SuspendLayout()
        Me.tabVolume.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DataGridArticoliOrdinati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Controls.Add(Me.GroupBox4)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(830, 606)
        Me.Panel2.TabIndex = 3
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.BackColor = System.Drawing.Color.Silver
        Me.GroupBox4.Controls.Add(Me.UiTab1)
        Me.GroupBox4.Controls.Add(Me.dtaDataConsegna)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.txtRirfOrdineCliente)
        Me.GroupBox4.Controls.Add(Me.dtaDataOrdineCliente)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.btnSceltaCliente)
        Me.GroupBox4.Controls.Add(Me.cmbCodiceCliente)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.txtData)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Location = New System.Drawing.Point(24, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(794, 153)
        Me.GroupBox4.TabIndex = 18
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Dati Ordine"
        '
        'UiTab1
        '
        Me.UiTab1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiTab1.FirstTabOffset = 3
        Me.UiTab1.Location = New System.Drawing.Point(368, 10)
        Me.UiTab1.Name = "UiTab1"
        Me.UiTab1.Size = New System.Drawing.Size(420, 135)
        Me.UiTab1.TabIndex = 33
        Me.UiTab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.tabNote, Me.tabNoteDaStampare, Me.tabVolume})
        Me.UiTab1.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Left
        Me.UiTab1.TextOrientation = Janus.Windows.UI.Tab.TextOrientation.Rotate270
        '
        'tabNote
        '
        Me.tabNote.Controls.Add(Me.txtNote)
        Me.tabNote.Location = New System.Drawing.Point(92, 1)
        Me.tabNote.Name = "tabNote"
        Me.tabNote.Size = New System.Drawing.Size(325, 131)
        Me.tabNote.TabStop = True
        Me.tabNote.Text = "Note"
        '
        'txtNote
        '
        Me.txtNote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNote.Location = New System.Drawing.Point(0, 0)
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(325, 131)
        Me.txtNote.TabIndex = 21
        '
        'tabNoteDaStampare
        '
        Me.tabNoteDaStampare.Controls.Add(Me.txtNoteStampa)
        Me.tabNoteDaStampare.Location = New System.Drawing.Point(92, 1)
        Me.tabNoteDaStampare.Name = "tabNoteDaStampare"
        Me.tabNoteDaStampare.Size = New System.Drawing.Size(325, 131)
        Me.tabNoteDaStampare.TabStop = True
        Me.tabNoteDaStampare.Text = "Note da stampare"
        '
        'txtNoteStampa
        '
        Me.txtNoteStampa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNoteStampa.Location = New System.Drawing.Point(0, 0)
        Me.txtNoteStampa.Multiline = True
        Me.txtNoteStampa.Name = "txtNoteStampa"
        Me.txtNoteStampa.Size = New System.Drawing.Size(325, 131)
        Me.txtNoteStampa.TabIndex = 23
        '
        'tabVolume
        '
        Me.tabVolume.Controls.Add(Me.Label17)
        Me.tabVolume.Controls.Add(Me.txtVolumeTotale)
        Me.tabVolume.Controls.Add(Me.Label13)
        Me.tabVolume.Controls.Add(Me.txtVolumeNonS)
        Me.tabVolume.Controls.Add(Me.Label11)
        Me.tabVolume.Controls.Add(Me.txtVolumeSurg)
        Me.tabVolume.Location = New System.Drawing.Point(92, 1)
        Me.tabVolume.Name = "tabVolume"
        Me.tabVolume.Size = New System.Drawing.Size(325, 131)
        Me.tabVolume.TabStop = True
        Me.tabVolume.Text = "Volume"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(15, 91)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(75, 13)
        Me.Label17.TabIndex = 36
        Me.Label17.Text = "Volume Totale"
        '
        'txtVolumeTotale
        '
        Me.txtVolumeTotale.Location = New System.Drawing.Point(130, 87)
        Me.txtVolumeTotale.Name = "txtVolumeTotale"
        Me.txtVolumeTotale.Size = New System.Drawing.Size(162, 20)
        Me.txtVolumeTotale.TabIndex = 35
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(15, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(113, 13)
        Me.Label13.TabIndex = 34
        Me.Label13.Text = "Volume Non Surgelato"
        '
        'txtVolumeNonS
        '
        Me.txtVolumeNonS.Location = New System.Drawing.Point(130, 21)
        Me.txtVolumeNonS.Name = "txtVolumeNonS"
        Me.txtVolumeNonS.Size = New System.Drawing.Size(162, 20)
        Me.txtVolumeNonS.TabIndex = 33
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(15, 58)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 13)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "Volume Surgelato"
        '
        'txtVolumeSurg
        '
        Me.txtVolumeSurg.Location = New System.Drawing.Point(130, 54)
        Me.txtVolumeSurg.Name = "txtVolumeSurg"
        Me.txtVolumeSurg.Size = New System.Drawing.Size(162, 20)
        Me.txtVolumeSurg.TabIndex = 31
        '
        'dtaDataConsegna
        '
        Me.dtaDataConsegna.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Long
        Me.dtaDataConsegna.Location = New System.Drawing.Point(128, 128)
        Me.dtaDataConsegna.Name = "dtaDataConsegna"
        Me.dtaDataConsegna.ShowCheckBox = True
        Me.dtaDataConsegna.Size = New System.Drawing.Size(234, 20)
        Me.dtaDataConsegna.TabIndex = 32
        Me.dtaDataConsegna.TodayButtonText = "Oggi"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(13, 132)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 13)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Data consegna"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 79)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(129, 13)
        Me.Label15.TabIndex = 30
        Me.Label15.Text = "Riferimento Ordine Cliente"
        '
        'txtRirfOrdineCliente
        '
        Me.txtRirfOrdineCliente.Location = New System.Drawing.Point(148, 75)
        Me.txtRirfOrdineCliente.Name = "txtRirfOrdineCliente"
        Me.txtRirfOrdineCliente.Size = New System.Drawing.Size(214, 20)
        Me.txtRirfOrdineCliente.TabIndex = 29
        '
        'dtaDataOrdineCliente
        '
        Me.dtaDataOrdineCliente.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Long
        Me.dtaDataOrdineCliente.Location = New System.Drawing.Point(128, 102)
        Me.dtaDataOrdineCliente.Name = "dtaDataOrdineCliente"
        Me.dtaDataOrdineCliente.ShowCheckBox = True
        Me.dtaDataOrdineCliente.Size = New System.Drawing.Size(234, 20)
        Me.dtaDataOrdineCliente.TabIndex = 28
        Me.dtaDataOrdineCliente.TodayButtonText = "Oggi"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(13, 106)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(97, 13)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Data ordine Cliente"
        '
        'btnSceltaCliente
        '
        Me.btnSceltaCliente.Location = New System.Drawing.Point(334, 20)
        Me.btnSceltaCliente.Name = "btnSceltaCliente"
        Me.btnSceltaCliente.Size = New System.Drawing.Size(28, 20)
        Me.btnSceltaCliente.TabIndex = 25
        Me.btnSceltaCliente.Text = "..."
        Me.btnSceltaCliente.UseVisualStyleBackColor = True
        '
        'cmbCodiceCliente
        '
        Me.cmbCodiceCliente.FormattingEnabled = True
        Me.cmbCodiceCliente.ItemHeight = 13
        Me.cmbCodiceCliente.Location = New System.Drawing.Point(91, 19)
        Me.cmbCodiceCliente.Name = "cmbCodiceCliente"
        Me.cmbCodiceCliente.Size = New System.Drawing.Size(234, 21)
        Me.cmbCodiceCliente.TabIndex = 15
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Cliente"
        '
        'txtData
        '
        Me.txtData.Location = New System.Drawing.Point(91, 49)
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(234, 20)
        Me.txtData.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 49)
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
        Me.GroupBox2.Controls.Add(Me.txtCodiceOrdine)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Location = New System.Drawing.Point(24, 171)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(794, 206)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Articoli da ordinare"
        '
        'btnModifica
        '
        Me.btnModifica.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnModifica.Location = New System.Drawing.Point(646, 183)
        Me.btnModifica.Name = "btnModifica"
        Me.btnModifica.Size = New System.Drawing.Size(63, 23)
        Me.btnModifica.TabIndex = 18
        Me.btnModifica.Text = "Modifica"
        Me.btnModifica.UseVisualStyleBackColor = True
        '
        'DataGridArticoliOrdinati
        '
        Me.DataGridArticoliOrdinati.AllowUserToAddRows = False
        Me.DataGridArticoliOrdinati.AllowUserToDeleteRows = False
        Me.DataGridArticoliOrdinati.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.DataGridArticoliOrdinati.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridArticoliOrdinati.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridArticoliOrdinati.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridArticoliOrdinati.BackgroundColor = System.Drawing.Color.Gray
        Me.DataGridArticoliOrdinati.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridArticoliOrdinati.Location = New System.Drawing.Point(14, 28)
        Me.DataGridArticoliOrdinati.MultiSelect = False
        Me.DataGridArticoliOrdinati.Name = "DataGridArticoliOrdinati"
        Me.DataGridArticoliOrdinati.ReadOnly = True
        Me.DataGridArticoliOrdinati.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridArticoliOrdinati.Size = New System.Drawing.Size(764, 149)
        Me.DataGridArticoliOrdinati.TabIndex = 17
        '
        'btnTogli
        '
        Me.btnTogli.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTogli.Location = New System.Drawing.Point(715, 183)
        Me.btnTogli.Name = "btnTogli"
        Me.btnTogli.Size = New System.Drawing.Size(63, 23)
        Me.btnTogli.TabIndex = 15
        Me.btnTogli.Text = "Rimuovi"
        Me.btnTogli.UseVisualStyleBackColor = True
        '
        'txtCodiceOrdine
        '
        Me.txtCodiceOrdine.BackColor = System.Drawing.Color.White
        Me.txtCodiceOrdine.Enabled = False
        Me.txtCodiceOrdine.Location = New System.Drawing.Point(164, 0)
        Me.txtCodiceOrdine.Name = "txtCodiceOrdine"
        Me.txtCodiceOrdine.Size = New System.Drawing.Size(104, 20)
        Me.txtCodiceOrdine.TabIndex = 5
        Me.txtCodiceOrdine.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(113, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Codice"
        Me.Label12.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackColor = System.Drawing.Color.Silver
        Me.GroupBox3.Controls.Add(Me.cmdCercaArticolo)
        Me.GroupBox3.Controls.Add(Me.Button1)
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
        Me.GroupBox3.Controls.Add(Me.txtQuantitaConsegnata)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.txtQuantita)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Location = New System.Drawing.Point(24, 383)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(794, 197)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Articolo"
        '
        'cmdCercaArticolo
        '
        Me.cmdCercaArticolo.Location = New System.Drawing.Point(336, 25)
        Me.cmdCercaArticolo.Name = "cmdCercaArticolo"
        Me.cmdCercaArticolo.Size = New System.Drawing.Size(33, 23)
        Me.cmdCercaArticolo.TabIndex = 44
        Me.cmdCercaArticolo.Text = "..."
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(341, 95)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(28, 20)
        Me.Button1.TabIndex = 23
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtDescrizione
        '
        Me.txtDescrizione.BackColor = System.Drawing.Color.White
        Me.txtDescrizione.Location = New System.Drawing.Point(150, 63)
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
        Me.txtCodiceGenerale.Location = New System.Drawing.Point(150, 28)
        Me.txtCodiceGenerale.Name = "txtCodiceGenerale"
        Me.txtCodiceGenerale.Size = New System.Drawing.Size(185, 20)
        Me.txtCodiceGenerale.TabIndex = 0
        '
        'btnConfermaModifica
        '
        Me.btnConfermaModifica.Location = New System.Drawing.Point(604, 168)
        Me.btnConfermaModifica.Name = "btnConfermaModifica"
        Me.btnConfermaModifica.Size = New System.Drawing.Size(63, 23)
        Me.btnConfermaModifica.TabIndex = 4
        Me.btnConfermaModifica.Text = "Conferma"
        Me.btnConfermaModifica.UseVisualStyleBackColor = True
        Me.btnConfermaModifica.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(40, 63)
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
        Me.btnAggiungi.TabIndex = 5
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
        Me.txtPeso.TabIndex = 16
        '
        'txtUnitaMisura
        '
        Me.txtUnitaMisura.AcceptsTab = True
        Me.txtUnitaMisura.BackColor = System.Drawing.Color.White
        Me.txtUnitaMisura.Location = New System.Drawing.Point(517, 98)
        Me.txtUnitaMisura.Name = "txtUnitaMisura"
        Me.txtUnitaMisura.ReadOnly = True
        Me.txtUnitaMisura.Size = New System.Drawing.Size(219, 20)
        Me.txtUnitaMisura.TabIndex = 15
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
        Me.txtCodice.TabIndex = 13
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
        Me.Label7.Location = New System.Drawing.Point(41, 133)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Prezzo"
        '
        'txtPrezzo
        '
        Me.txtPrezzo.Location = New System.Drawing.Point(150, 130)
        Me.txtPrezzo.Name = "txtPrezzo"
        Me.txtPrezzo.Size = New System.Drawing.Size(219, 20)
        Me.txtPrezzo.TabIndex = 3
        '
        'txtQuantitaConsegnata
        '
        Me.txtQuantitaConsegnata.BackColor = System.Drawing.Color.White
        Me.txtQuantitaConsegnata.Location = New System.Drawing.Point(517, 28)
        Me.txtQuantitaConsegnata.Name = "txtQuantitaConsegnata"
        Me.txtQuantitaConsegnata.Size = New System.Drawing.Size(219, 20)
        Me.txtQuantitaConsegnata.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(396, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(107, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Quantità Consegnata"
        '
        'txtQuantita
        '
        Me.txtQuantita.BackColor = System.Drawing.Color.White
        Me.txtQuantita.Location = New System.Drawing.Point(150, 95)
        Me.txtQuantita.Name = "txtQuantita"
        Me.txtQuantita.Size = New System.Drawing.Size(185, 20)
        Me.txtQuantita.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(40, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Quantità"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Controls.Add(Me.btnPropostaOrdine)
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Controls.Add(Me.btnStampa)
        Me.Panel1.Controls.Add(Me.btnConferma)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 606)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(830, 40)
        Me.Panel1.TabIndex = 2
        '
        'btnPropostaOrdine
        '
        Me.btnPropostaOrdine.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPropostaOrdine.Location = New System.Drawing.Point(486, 9)
        Me.btnPropostaOrdine.Name = "btnPropostaOrdine"
        Me.btnPropostaOrdine.Size = New System.Drawing.Size(82, 25)
        Me.btnPropostaOrdine.TabIndex = 9
        Me.btnPropostaOrdine.Text = "Prop. Ordine"
        Me.btnPropostaOrdine.UseVisualStyleBackColor = True
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Location = New System.Drawing.Point(743, 9)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(75, 25)
        Me.btnAnnulla.TabIndex = 8
        Me.btnAnnulla.Text = "Chiudi"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'btnStampa
        '
        Me.btnStampa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStampa.Location = New System.Drawing.Point(574, 9)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(82, 25)
        Me.btnStampa.TabIndex = 6
        Me.btnStampa.Text = "Lista Prelievo"
        Me.btnStampa.UseVisualStyleBackColor = True
        '
        'btnConferma
        '
        Me.btnConferma.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConferma.Location = New System.Drawing.Point(662, 9)
        Me.btnConferma.Name = "btnConferma"
        Me.btnConferma.Size = New System.Drawing.Size(75, 25)
        Me.btnConferma.TabIndex = 7
        Me.btnConferma.Text = "Conferma"
        Me.btnConferma.UseVisualStyleBackColor = True
        '
        'frmOrdine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(830, 646)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmOrdine"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ordine"
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTab1.ResumeLayout(False)
        Me.tabNote.ResumeLayout(False)
        Me.tabNote.PerformLayout()
        Me.tabNoteDaStampare.ResumeLayout(False)
        Me.tabNoteDaStampare.PerformLayout()
        Me.tabVolume.ResumeLayout(False)
        Me.tabVolume.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DataGridArticoliOrdinati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents DataGridArticoliOrdinati As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPrezzo As System.Windows.Forms.TextBox
    Friend WithEvents txtQuantitaConsegnata As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnTogli As System.Windows.Forms.Button
    Friend WithEvents btnAggiungi As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnConferma As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPeso As System.Windows.Forms.TextBox
    Friend WithEvents txtUnitaMisura As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCodice As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtQuantita As System.Windows.Forms.TextBox
    Friend WithEvents btnStampa As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtData As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCodiceOrdine As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbCodiceCliente As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnModifica As System.Windows.Forms.Button
    Friend WithEvents btnConfermaModifica As System.Windows.Forms.Button
    Friend WithEvents txtCodiceGenerale As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDescrizione As System.Windows.Forms.TextBox
    Friend WithEvents btnPropostaOrdine As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnSceltaCliente As System.Windows.Forms.Button
    Friend WithEvents cmdCercaArticolo As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dtaDataOrdineCliente As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents txtRirfOrdineCliente As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents dtaDataConsegna As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents UiTab1 As Janus.Windows.UI.Tab.UITab
    Friend WithEvents tabNote As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents tabNoteDaStampare As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents txtNoteStampa As System.Windows.Forms.TextBox
    Friend WithEvents tabVolume As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtVolumeNonS As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtVolumeSurg As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtVolumeTotale As Janus.Windows.GridEX.EditControls.EditBox
End Class
