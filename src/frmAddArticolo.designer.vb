<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddArticolo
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
        Dim UIComboBoxItem1 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UIComboBoxItem2 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txtVolume = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.cmbTipoConfezionamento = New Janus.Windows.EditControls.UIComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.cmbStatoExport = New Janus.Windows.EditControls.UIComboBox
        Me.cmbSottoCategoria = New Janus.Windows.EditControls.UIComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmbCodifica = New Janus.Windows.EditControls.UIComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmbTipoFiscale = New Janus.Windows.EditControls.UIComboBox
        Me.txtQtaMinima = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmbCategoria = New Janus.Windows.EditControls.UIComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Tipologia = New System.Windows.Forms.Label
        Me.txtqtaXConf = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtUnitaMisura2 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtPezziXCollo = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtIVA = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtPeso = New System.Windows.Forms.TextBox
        Me.txtUnitaMisura = New System.Windows.Forms.TextBox
        Me.txtPrezzo = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtUbicazione = New System.Windows.Forms.TextBox
        Me.txtDescrizione = New System.Windows.Forms.TextBox
        Me.txtCodiceGestionale = New System.Windows.Forms.TextBox
        Me.txtCodice = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnConferma = New System.Windows.Forms.Button
        Me.DbZalsarex = New Zalsarex.dbZalsarex
        Me.chkUsaListinoAggiuntivo = New Janus.Windows.EditControls.UICheckBox
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DbZalsarex, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Controls.Add(Me.chkUsaListinoAggiuntivo)
        Me.Panel2.Controls.Add(Me.txtVolume)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.cmbTipoConfezionamento)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.cmbStatoExport)
        Me.Panel2.Controls.Add(Me.cmbSottoCategoria)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.cmbCodifica)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.cmbTipoFiscale)
        Me.Panel2.Controls.Add(Me.txtQtaMinima)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.cmbCategoria)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Tipologia)
        Me.Panel2.Controls.Add(Me.txtqtaXConf)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.txtUnitaMisura2)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.txtPezziXCollo)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.txtIVA)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.txtNote)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.txtPeso)
        Me.Panel2.Controls.Add(Me.txtUnitaMisura)
        Me.Panel2.Controls.Add(Me.txtPrezzo)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.txtUbicazione)
        Me.Panel2.Controls.Add(Me.txtDescrizione)
        Me.Panel2.Controls.Add(Me.txtCodiceGestionale)
        Me.Panel2.Controls.Add(Me.txtCodice)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(707, 308)
        Me.Panel2.TabIndex = 3
        '
        'txtVolume
        '
        Me.txtVolume.Location = New System.Drawing.Point(520, 88)
        Me.txtVolume.Name = "txtVolume"
        Me.txtVolume.Size = New System.Drawing.Size(156, 20)
        Me.txtVolume.TabIndex = 12
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(379, 91)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(87, 13)
        Me.Label19.TabIndex = 47
        Me.Label19.Text = "Volume per conf."
        '
        'cmbTipoConfezionamento
        '
        Me.cmbTipoConfezionamento.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cmbTipoConfezionamento.DisplayMember = "Descrizione"
        Me.cmbTipoConfezionamento.Location = New System.Drawing.Point(520, 62)
        Me.cmbTipoConfezionamento.Name = "cmbTipoConfezionamento"
        Me.cmbTipoConfezionamento.Size = New System.Drawing.Size(155, 20)
        Me.cmbTipoConfezionamento.TabIndex = 11
        Me.cmbTipoConfezionamento.ValueMember = "Codice"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(378, 65)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(113, 13)
        Me.Label18.TabIndex = 44
        Me.Label18.Text = "Tipo Confezionamento"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(378, 252)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(87, 13)
        Me.Label17.TabIndex = 43
        Me.Label17.Text = "Export su Storico"
        '
        'cmbStatoExport
        '
        Me.cmbStatoExport.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cmbStatoExport.DisplayMember = "Descrizione"
        UIComboBoxItem1.FormatStyle.Alpha = 0
        UIComboBoxItem1.IsSeparator = False
        UIComboBoxItem1.Text = "Standard"
        UIComboBoxItem1.Value = CType(0, Short)
        UIComboBoxItem2.FormatStyle.Alpha = 0
        UIComboBoxItem2.IsSeparator = False
        UIComboBoxItem2.Text = "Esporta"
        UIComboBoxItem2.Value = CType(1, Short)
        Me.cmbStatoExport.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UIComboBoxItem1, UIComboBoxItem2})
        Me.cmbStatoExport.Location = New System.Drawing.Point(518, 247)
        Me.cmbStatoExport.Name = "cmbStatoExport"
        Me.cmbStatoExport.Size = New System.Drawing.Size(155, 20)
        Me.cmbStatoExport.TabIndex = 18
        Me.cmbStatoExport.ValueMember = "Codice"
        '
        'cmbSottoCategoria
        '
        Me.cmbSottoCategoria.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cmbSottoCategoria.DisplayMember = "Descrizione"
        Me.cmbSottoCategoria.Location = New System.Drawing.Point(518, 219)
        Me.cmbSottoCategoria.Name = "cmbSottoCategoria"
        Me.cmbSottoCategoria.Size = New System.Drawing.Size(155, 20)
        Me.cmbSottoCategoria.TabIndex = 17
        Me.cmbSottoCategoria.ValueMember = "Codice"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(377, 222)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 13)
        Me.Label16.TabIndex = 40
        Me.Label16.Text = "Sotto Categoria"
        '
        'cmbCodifica
        '
        Me.cmbCodifica.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cmbCodifica.DisplayMember = "Descrizione"
        Me.cmbCodifica.Location = New System.Drawing.Point(519, 138)
        Me.cmbCodifica.Name = "cmbCodifica"
        Me.cmbCodifica.Size = New System.Drawing.Size(155, 20)
        Me.cmbCodifica.TabIndex = 14
        Me.cmbCodifica.ValueMember = "Codice"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(377, 141)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(45, 13)
        Me.Label14.TabIndex = 38
        Me.Label14.Text = "Codifica"
        '
        'cmbTipoFiscale
        '
        Me.cmbTipoFiscale.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cmbTipoFiscale.DisplayMember = "Descrizione"
        Me.cmbTipoFiscale.Location = New System.Drawing.Point(519, 112)
        Me.cmbTipoFiscale.Name = "cmbTipoFiscale"
        Me.cmbTipoFiscale.Size = New System.Drawing.Size(155, 20)
        Me.cmbTipoFiscale.TabIndex = 13
        Me.cmbTipoFiscale.ValueMember = "Codice"
        '
        'txtQtaMinima
        '
        Me.txtQtaMinima.Location = New System.Drawing.Point(519, 164)
        Me.txtQtaMinima.Name = "txtQtaMinima"
        Me.txtQtaMinima.Size = New System.Drawing.Size(156, 20)
        Me.txtQtaMinima.TabIndex = 15
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(378, 167)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(62, 13)
        Me.Label15.TabIndex = 36
        Me.Label15.Text = "Q.tà minima"
        '
        'cmbCategoria
        '
        Me.cmbCategoria.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cmbCategoria.DisplayMember = "Descrizione"
        Me.cmbCategoria.Location = New System.Drawing.Point(518, 192)
        Me.cmbCategoria.Name = "cmbCategoria"
        Me.cmbCategoria.Size = New System.Drawing.Size(155, 20)
        Me.cmbCategoria.TabIndex = 16
        Me.cmbCategoria.ValueMember = "Codice"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(377, 115)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 13)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "Tipo Fiscale"
        '
        'Tipologia
        '
        Me.Tipologia.AutoSize = True
        Me.Tipologia.Location = New System.Drawing.Point(377, 195)
        Me.Tipologia.Name = "Tipologia"
        Me.Tipologia.Size = New System.Drawing.Size(52, 13)
        Me.Tipologia.TabIndex = 32
        Me.Tipologia.Text = "Categoria"
        '
        'txtqtaXConf
        '
        Me.txtqtaXConf.Location = New System.Drawing.Point(518, 38)
        Me.txtqtaXConf.Name = "txtqtaXConf"
        Me.txtqtaXConf.Size = New System.Drawing.Size(156, 20)
        Me.txtqtaXConf.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(377, 41)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 13)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "Q.tà per conf."
        '
        'txtUnitaMisura2
        '
        Me.txtUnitaMisura2.Location = New System.Drawing.Point(518, 12)
        Me.txtUnitaMisura2.Name = "txtUnitaMisura2"
        Me.txtUnitaMisura2.Size = New System.Drawing.Size(156, 20)
        Me.txtUnitaMisura2.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(377, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(131, 13)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Unità di misura dell'articolo"
        '
        'txtPezziXCollo
        '
        Me.txtPezziXCollo.Location = New System.Drawing.Point(137, 247)
        Me.txtPezziXCollo.Name = "txtPezziXCollo"
        Me.txtPezziXCollo.Size = New System.Drawing.Size(156, 20)
        Me.txtPezziXCollo.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(37, 249)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 13)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "Pezzi per Collo"
        '
        'txtIVA
        '
        Me.txtIVA.Location = New System.Drawing.Point(137, 169)
        Me.txtIVA.Name = "txtIVA"
        Me.txtIVA.Size = New System.Drawing.Size(156, 20)
        Me.txtIVA.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(38, 171)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 13)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "IVA"
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(137, 90)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(156, 20)
        Me.txtNote.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(38, 93)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Note"
        '
        'txtPeso
        '
        Me.txtPeso.Location = New System.Drawing.Point(137, 221)
        Me.txtPeso.Name = "txtPeso"
        Me.txtPeso.Size = New System.Drawing.Size(156, 20)
        Me.txtPeso.TabIndex = 7
        '
        'txtUnitaMisura
        '
        Me.txtUnitaMisura.Location = New System.Drawing.Point(137, 195)
        Me.txtUnitaMisura.Name = "txtUnitaMisura"
        Me.txtUnitaMisura.Size = New System.Drawing.Size(156, 20)
        Me.txtUnitaMisura.TabIndex = 6
        '
        'txtPrezzo
        '
        Me.txtPrezzo.Location = New System.Drawing.Point(137, 142)
        Me.txtPrezzo.Name = "txtPrezzo"
        Me.txtPrezzo.Size = New System.Drawing.Size(156, 20)
        Me.txtPrezzo.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(39, 223)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Peso"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(35, 197)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Unità di misura"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(39, 145)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Prezzo"
        '
        'txtUbicazione
        '
        Me.txtUbicazione.Location = New System.Drawing.Point(137, 116)
        Me.txtUbicazione.Name = "txtUbicazione"
        Me.txtUbicazione.Size = New System.Drawing.Size(156, 20)
        Me.txtUbicazione.TabIndex = 3
        '
        'txtDescrizione
        '
        Me.txtDescrizione.Location = New System.Drawing.Point(137, 64)
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Size = New System.Drawing.Size(156, 20)
        Me.txtDescrizione.TabIndex = 1
        '
        'txtCodiceGestionale
        '
        Me.txtCodiceGestionale.Location = New System.Drawing.Point(137, 38)
        Me.txtCodiceGestionale.Name = "txtCodiceGestionale"
        Me.txtCodiceGestionale.Size = New System.Drawing.Size(156, 20)
        Me.txtCodiceGestionale.TabIndex = 0
        '
        'txtCodice
        '
        Me.txtCodice.Enabled = False
        Me.txtCodice.Location = New System.Drawing.Point(137, 12)
        Me.txtCodice.Name = "txtCodice"
        Me.txtCodice.Size = New System.Drawing.Size(156, 20)
        Me.txtCodice.TabIndex = 21
        Me.txtCodice.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(38, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Ubicazione"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(39, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Descrizione"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(38, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Codice Gestionale"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(38, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Codice"
        Me.Label1.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Controls.Add(Me.btnConferma)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 308)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(707, 40)
        Me.Panel1.TabIndex = 2
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Location = New System.Drawing.Point(625, 8)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(75, 25)
        Me.btnAnnulla.TabIndex = 20
        Me.btnAnnulla.Text = "Chiudi"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'btnConferma
        '
        Me.btnConferma.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConferma.Location = New System.Drawing.Point(544, 8)
        Me.btnConferma.Name = "btnConferma"
        Me.btnConferma.Size = New System.Drawing.Size(75, 25)
        Me.btnConferma.TabIndex = 19
        Me.btnConferma.Text = "Conferma"
        Me.btnConferma.UseVisualStyleBackColor = True
        '
        'DbZalsarex
        '
        Me.DbZalsarex.DataSetName = "dbZalsarex"
        Me.DbZalsarex.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'chkUsaListinoAggiuntivo
        '
        Me.chkUsaListinoAggiuntivo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUsaListinoAggiuntivo.Location = New System.Drawing.Point(380, 273)
        Me.chkUsaListinoAggiuntivo.Name = "chkUsaListinoAggiuntivo"
        Me.chkUsaListinoAggiuntivo.Size = New System.Drawing.Size(293, 19)
        Me.chkUsaListinoAggiuntivo.TabIndex = 48
        Me.chkUsaListinoAggiuntivo.Text = "Applica tutto festa se quantità superiore a ..."
        '
        'frmAddArticolo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 348)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmAddArticolo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aggiungi Articolo"
        Me.TopMost = True
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.DbZalsarex, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtPeso As System.Windows.Forms.TextBox
    Friend WithEvents txtUnitaMisura As System.Windows.Forms.TextBox
    Friend WithEvents txtPrezzo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtUbicazione As System.Windows.Forms.TextBox
    Friend WithEvents txtDescrizione As System.Windows.Forms.TextBox
    Friend WithEvents txtCodiceGestionale As System.Windows.Forms.TextBox
    Friend WithEvents txtCodice As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnConferma As System.Windows.Forms.Button
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtIVA As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtqtaXConf As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtUnitaMisura2 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPezziXCollo As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoFiscale As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtQtaMinima As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbCategoria As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Tipologia As System.Windows.Forms.Label
    Friend WithEvents DbZalsarex As Zalsarex.dbZalsarex
    Friend WithEvents cmbCodifica As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbSottoCategoria As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbStatoExport As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtVolume As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoConfezionamento As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents chkUsaListinoAggiuntivo As Janus.Windows.EditControls.UICheckBox
End Class
