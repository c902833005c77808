<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListino
    Inherits System.Windows.Forms.Form

    'Form sovrascrive il metodo Dispose per pulire l'elenco dei componenti.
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtIDListinoRif = New System.Windows.Forms.TextBox()
        Me.cmbCercaListinoRif = New Janus.Windows.EditControls.UIButton()
        Me.txtListinoRif = New System.Windows.Forms.TextBox()
        Me.chkListinoStandard = New System.Windows.Forms.RadioButton()
        Me.chkListinoRif = New System.Windows.Forms.RadioButton()
        Me.chkAttivaFascia2 = New System.Windows.Forms.CheckBox()
        Me.boxPrezzo1 = New System.Windows.Forms.GroupBox()
        Me.txtMagg1 = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.txtPerc1 = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.txtPrezzo1 = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblPrezzoArticolo = New System.Windows.Forms.Label()
        Me.boxPrezzo2 = New System.Windows.Forms.GroupBox()
        Me.txtQuantita = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtMagg2 = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.txtPerc2 = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.txtPrezzo2 = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdCercaArticolo = New Janus.Windows.EditControls.UIButton()
        Me.btnCancella = New System.Windows.Forms.Button()
        Me.btnConfermaModifica = New System.Windows.Forms.Button()
        Me.btnAggiungi = New System.Windows.Forms.Button()
        Me.txtCodiceGenerale = New System.Windows.Forms.TextBox()
        Me.txtDescrizione = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.grdListino = New Janus.Windows.GridEX.GridEX()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtCodiceNomeListino = New System.Windows.Forms.TextBox()
        Me.txtNomeListino = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtValoreIDListinoScelto = New System.Windows.Forms.TextBox()
        Me.txtValorePrezzo = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.optPrezzo = New Janus.Windows.EditControls.UIRadioButton()
        Me.chkAttivaLaSecondaFascia = New System.Windows.Forms.CheckBox()
        Me.chkImpostaPrezzo2 = New System.Windows.Forms.CheckBox()
        Me.chkImpostaPrezzo1 = New System.Windows.Forms.CheckBox()
        Me.cmdScegliValoreListino = New Janus.Windows.EditControls.UIButton()
        Me.txtValoreListinoScelto = New System.Windows.Forms.TextBox()
        Me.optListino = New System.Windows.Forms.RadioButton()
        Me.btnApplica = New System.Windows.Forms.Button()
        Me.txtValoreDeduzione = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.txtValorePercentuale = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.optValore = New Janus.Windows.EditControls.UIRadioButton()
        Me.optPercentuale = New Janus.Windows.EditControls.UIRadioButton()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.boxPrezzo1.SuspendLayout()
        Me.boxPrezzo2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.grdListino, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(913, 471)
        Me.Panel2.TabIndex = 3
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Silver
        Me.GroupBox3.Controls.Add(Me.txtIDListinoRif)
        Me.GroupBox3.Controls.Add(Me.cmbCercaListinoRif)
        Me.GroupBox3.Controls.Add(Me.txtListinoRif)
        Me.GroupBox3.Controls.Add(Me.chkListinoStandard)
        Me.GroupBox3.Controls.Add(Me.chkListinoRif)
        Me.GroupBox3.Controls.Add(Me.chkAttivaFascia2)
        Me.GroupBox3.Controls.Add(Me.boxPrezzo1)
        Me.GroupBox3.Controls.Add(Me.lblPrezzoArticolo)
        Me.GroupBox3.Controls.Add(Me.boxPrezzo2)
        Me.GroupBox3.Controls.Add(Me.cmdCercaArticolo)
        Me.GroupBox3.Controls.Add(Me.btnCancella)
        Me.GroupBox3.Controls.Add(Me.btnConfermaModifica)
        Me.GroupBox3.Controls.Add(Me.btnAggiungi)
        Me.GroupBox3.Controls.Add(Me.txtCodiceGenerale)
        Me.GroupBox3.Controls.Add(Me.txtDescrizione)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 88)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(289, 376)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Dati"
        '
        'txtIDListinoRif
        '
        Me.txtIDListinoRif.Location = New System.Drawing.Point(42, 91)
        Me.txtIDListinoRif.Name = "txtIDListinoRif"
        Me.txtIDListinoRif.Size = New System.Drawing.Size(28, 20)
        Me.txtIDListinoRif.TabIndex = 54
        Me.txtIDListinoRif.TabStop = False
        Me.txtIDListinoRif.Visible = False
        '
        'cmbCercaListinoRif
        '
        Me.cmbCercaListinoRif.Location = New System.Drawing.Point(247, 88)
        Me.cmbCercaListinoRif.Name = "cmbCercaListinoRif"
        Me.cmbCercaListinoRif.Size = New System.Drawing.Size(28, 23)
        Me.cmbCercaListinoRif.TabIndex = 53
        Me.cmbCercaListinoRif.Text = "..."
        '
        'txtListinoRif
        '
        Me.txtListinoRif.Location = New System.Drawing.Point(99, 91)
        Me.txtListinoRif.Name = "txtListinoRif"
        Me.txtListinoRif.Size = New System.Drawing.Size(142, 20)
        Me.txtListinoRif.TabIndex = 52
        '
        'chkListinoStandard
        '
        Me.chkListinoStandard.AutoSize = True
        Me.chkListinoStandard.Location = New System.Drawing.Point(9, 109)
        Me.chkListinoStandard.Name = "chkListinoStandard"
        Me.chkListinoStandard.Size = New System.Drawing.Size(130, 17)
        Me.chkListinoStandard.TabIndex = 51
        Me.chkListinoStandard.TabStop = True
        Me.chkListinoStandard.Text = "Usa le seguenti regole"
        Me.chkListinoStandard.UseVisualStyleBackColor = True
        '
        'chkListinoRif
        '
        Me.chkListinoRif.AutoSize = True
        Me.chkListinoRif.Location = New System.Drawing.Point(9, 92)
        Me.chkListinoRif.Name = "chkListinoRif"
        Me.chkListinoRif.Size = New System.Drawing.Size(80, 17)
        Me.chkListinoRif.TabIndex = 50
        Me.chkListinoRif.TabStop = True
        Me.chkListinoRif.Text = "Usa il listino"
        Me.chkListinoRif.UseVisualStyleBackColor = True
        '
        'chkAttivaFascia2
        '
        Me.chkAttivaFascia2.AutoSize = True
        Me.chkAttivaFascia2.Location = New System.Drawing.Point(11, 212)
        Me.chkAttivaFascia2.Name = "chkAttivaFascia2"
        Me.chkAttivaFascia2.Size = New System.Drawing.Size(128, 17)
        Me.chkAttivaFascia2.TabIndex = 49
        Me.chkAttivaFascia2.Text = "Attiva seconda fascia"
        Me.chkAttivaFascia2.UseVisualStyleBackColor = True
        '
        'boxPrezzo1
        '
        Me.boxPrezzo1.Controls.Add(Me.txtMagg1)
        Me.boxPrezzo1.Controls.Add(Me.txtPerc1)
        Me.boxPrezzo1.Controls.Add(Me.txtPrezzo1)
        Me.boxPrezzo1.Controls.Add(Me.Label5)
        Me.boxPrezzo1.Controls.Add(Me.Label9)
        Me.boxPrezzo1.Controls.Add(Me.Label10)
        Me.boxPrezzo1.Location = New System.Drawing.Point(9, 126)
        Me.boxPrezzo1.Name = "boxPrezzo1"
        Me.boxPrezzo1.Size = New System.Drawing.Size(274, 79)
        Me.boxPrezzo1.TabIndex = 48
        Me.boxPrezzo1.TabStop = False
        Me.boxPrezzo1.Text = "Prezzo di listino"
        '
        'txtMagg1
        '
        Me.txtMagg1.Location = New System.Drawing.Point(218, 45)
        Me.txtMagg1.Name = "txtMagg1"
        Me.txtMagg1.Size = New System.Drawing.Size(50, 20)
        Me.txtMagg1.TabIndex = 53
        Me.txtMagg1.Text = "0,00"
        Me.txtMagg1.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtPerc1
        '
        Me.txtPerc1.Location = New System.Drawing.Point(86, 45)
        Me.txtPerc1.Name = "txtPerc1"
        Me.txtPerc1.Size = New System.Drawing.Size(50, 20)
        Me.txtPerc1.TabIndex = 52
        Me.txtPerc1.Text = "0,00"
        Me.txtPerc1.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtPrezzo1
        '
        Me.txtPrezzo1.DecimalDigits = 4
        Me.txtPrezzo1.Location = New System.Drawing.Point(77, 19)
        Me.txtPrezzo1.Name = "txtPrezzo1"
        Me.txtPrezzo1.Size = New System.Drawing.Size(122, 20)
        Me.txtPrezzo1.TabIndex = 51
        Me.txtPrezzo1.Text = "0,0000"
        Me.txtPrezzo1.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(147, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 50
        Me.Label5.Text = "e/o a valore"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(2, 49)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 13)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "Variazione in %"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(2, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 13)
        Me.Label10.TabIndex = 46
        Me.Label10.Text = "Prezzo"
        '
        'lblPrezzoArticolo
        '
        Me.lblPrezzoArticolo.AutoSize = True
        Me.lblPrezzoArticolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrezzoArticolo.Location = New System.Drawing.Point(12, 70)
        Me.lblPrezzoArticolo.Name = "lblPrezzoArticolo"
        Me.lblPrezzoArticolo.Size = New System.Drawing.Size(0, 16)
        Me.lblPrezzoArticolo.TabIndex = 47
        '
        'boxPrezzo2
        '
        Me.boxPrezzo2.Controls.Add(Me.txtQuantita)
        Me.boxPrezzo2.Controls.Add(Me.Label11)
        Me.boxPrezzo2.Controls.Add(Me.txtMagg2)
        Me.boxPrezzo2.Controls.Add(Me.txtPerc2)
        Me.boxPrezzo2.Controls.Add(Me.txtPrezzo2)
        Me.boxPrezzo2.Controls.Add(Me.Label8)
        Me.boxPrezzo2.Controls.Add(Me.Label7)
        Me.boxPrezzo2.Controls.Add(Me.Label6)
        Me.boxPrezzo2.Location = New System.Drawing.Point(9, 233)
        Me.boxPrezzo2.Name = "boxPrezzo2"
        Me.boxPrezzo2.Size = New System.Drawing.Size(274, 110)
        Me.boxPrezzo2.TabIndex = 46
        Me.boxPrezzo2.TabStop = False
        Me.boxPrezzo2.Text = "Prezzo raggiunta confezione"
        '
        'txtQuantita
        '
        Me.txtQuantita.Location = New System.Drawing.Point(218, 72)
        Me.txtQuantita.Name = "txtQuantita"
        Me.txtQuantita.Size = New System.Drawing.Size(50, 20)
        Me.txtQuantita.TabIndex = 55
        Me.txtQuantita.Text = "0,00"
        Me.txtQuantita.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(2, 76)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(218, 13)
        Me.Label11.TabIndex = 54
        Me.Label11.Text = "(opzionale) Qta di attivazione seconda fascia"
        '
        'txtMagg2
        '
        Me.txtMagg2.Location = New System.Drawing.Point(218, 45)
        Me.txtMagg2.Name = "txtMagg2"
        Me.txtMagg2.Size = New System.Drawing.Size(50, 20)
        Me.txtMagg2.TabIndex = 53
        Me.txtMagg2.Text = "0,00"
        Me.txtMagg2.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtPerc2
        '
        Me.txtPerc2.Location = New System.Drawing.Point(86, 45)
        Me.txtPerc2.Name = "txtPerc2"
        Me.txtPerc2.Size = New System.Drawing.Size(50, 20)
        Me.txtPerc2.TabIndex = 52
        Me.txtPerc2.Text = "0,00"
        Me.txtPerc2.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtPrezzo2
        '
        Me.txtPrezzo2.DecimalDigits = 4
        Me.txtPrezzo2.Location = New System.Drawing.Point(77, 19)
        Me.txtPrezzo2.Name = "txtPrezzo2"
        Me.txtPrezzo2.Size = New System.Drawing.Size(122, 20)
        Me.txtPrezzo2.TabIndex = 51
        Me.txtPrezzo2.Text = "0,0000"
        Me.txtPrezzo2.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(147, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 13)
        Me.Label8.TabIndex = 50
        Me.Label8.Text = "e/o a valore"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(2, 49)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Variazione in %"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(2, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 46
        Me.Label6.Text = "Prezzo"
        '
        'cmdCercaArticolo
        '
        Me.cmdCercaArticolo.Location = New System.Drawing.Point(247, 17)
        Me.cmdCercaArticolo.Name = "cmdCercaArticolo"
        Me.cmdCercaArticolo.Size = New System.Drawing.Size(28, 23)
        Me.cmdCercaArticolo.TabIndex = 43
        Me.cmdCercaArticolo.Text = "..."
        '
        'btnCancella
        '
        Me.btnCancella.Location = New System.Drawing.Point(151, 349)
        Me.btnCancella.Name = "btnCancella"
        Me.btnCancella.Size = New System.Drawing.Size(59, 21)
        Me.btnCancella.TabIndex = 12
        Me.btnCancella.Text = "Cancella"
        Me.btnCancella.UseVisualStyleBackColor = True
        Me.btnCancella.Visible = False
        '
        'btnConfermaModifica
        '
        Me.btnConfermaModifica.Location = New System.Drawing.Point(81, 349)
        Me.btnConfermaModifica.Name = "btnConfermaModifica"
        Me.btnConfermaModifica.Size = New System.Drawing.Size(64, 21)
        Me.btnConfermaModifica.TabIndex = 11
        Me.btnConfermaModifica.Text = "Conferma"
        Me.btnConfermaModifica.UseVisualStyleBackColor = True
        Me.btnConfermaModifica.Visible = False
        '
        'btnAggiungi
        '
        Me.btnAggiungi.Location = New System.Drawing.Point(216, 349)
        Me.btnAggiungi.Name = "btnAggiungi"
        Me.btnAggiungi.Size = New System.Drawing.Size(59, 21)
        Me.btnAggiungi.TabIndex = 10
        Me.btnAggiungi.Text = "Aggiungi"
        Me.btnAggiungi.UseVisualStyleBackColor = True
        Me.btnAggiungi.Visible = False
        '
        'txtCodiceGenerale
        '
        Me.txtCodiceGenerale.Location = New System.Drawing.Point(99, 19)
        Me.txtCodiceGenerale.Name = "txtCodiceGenerale"
        Me.txtCodiceGenerale.Size = New System.Drawing.Size(142, 20)
        Me.txtCodiceGenerale.TabIndex = 7
        '
        'txtDescrizione
        '
        Me.txtDescrizione.Location = New System.Drawing.Point(99, 42)
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Size = New System.Drawing.Size(176, 20)
        Me.txtDescrizione.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Descrizione"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Codice Articolo"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.Color.Silver
        Me.GroupBox2.Controls.Add(Me.grdListino)
        Me.GroupBox2.Location = New System.Drawing.Point(307, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(595, 453)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Elementi nel listino"
        '
        'grdListino
        '
        Me.grdListino.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdListino.AlternatingColors = True
        Me.grdListino.DefaultFilterRowComparison = Janus.Windows.GridEX.FilterConditionOperator.Contains
        Me.grdListino.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdListino.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.grdListino.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.ConditionOperatorDropDown
        Me.grdListino.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdListino.Location = New System.Drawing.Point(3, 16)
        Me.grdListino.Name = "grdListino"
        Me.grdListino.Size = New System.Drawing.Size(589, 434)
        Me.grdListino.TabIndex = 13
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Silver
        Me.GroupBox1.Controls.Add(Me.txtCodiceNomeListino)
        Me.GroupBox1.Controls.Add(Me.txtNomeListino)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(289, 70)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Listino"
        '
        'txtCodiceNomeListino
        '
        Me.txtCodiceNomeListino.Location = New System.Drawing.Point(120, 19)
        Me.txtCodiceNomeListino.Name = "txtCodiceNomeListino"
        Me.txtCodiceNomeListino.ReadOnly = True
        Me.txtCodiceNomeListino.Size = New System.Drawing.Size(142, 20)
        Me.txtCodiceNomeListino.TabIndex = 3
        '
        'txtNomeListino
        '
        Me.txtNomeListino.Location = New System.Drawing.Point(120, 44)
        Me.txtNomeListino.Name = "txtNomeListino"
        Me.txtNomeListino.ReadOnly = True
        Me.txtNomeListino.Size = New System.Drawing.Size(142, 20)
        Me.txtNomeListino.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(29, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Nome Listino"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(29, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Codice"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 471)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(913, 137)
        Me.Panel1.TabIndex = 2
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtValoreIDListinoScelto)
        Me.GroupBox5.Controls.Add(Me.txtValorePrezzo)
        Me.GroupBox5.Controls.Add(Me.optPrezzo)
        Me.GroupBox5.Controls.Add(Me.chkAttivaLaSecondaFascia)
        Me.GroupBox5.Controls.Add(Me.chkImpostaPrezzo2)
        Me.GroupBox5.Controls.Add(Me.chkImpostaPrezzo1)
        Me.GroupBox5.Controls.Add(Me.cmdScegliValoreListino)
        Me.GroupBox5.Controls.Add(Me.txtValoreListinoScelto)
        Me.GroupBox5.Controls.Add(Me.optListino)
        Me.GroupBox5.Controls.Add(Me.btnApplica)
        Me.GroupBox5.Controls.Add(Me.txtValoreDeduzione)
        Me.GroupBox5.Controls.Add(Me.txtValorePercentuale)
        Me.GroupBox5.Controls.Add(Me.optValore)
        Me.GroupBox5.Controls.Add(Me.optPercentuale)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(811, 119)
        Me.GroupBox5.TabIndex = 13
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Modifica i prezzi per gli articoli visualizzati"
        '
        'txtValoreIDListinoScelto
        '
        Me.txtValoreIDListinoScelto.Location = New System.Drawing.Point(511, 19)
        Me.txtValoreIDListinoScelto.Name = "txtValoreIDListinoScelto"
        Me.txtValoreIDListinoScelto.Size = New System.Drawing.Size(28, 20)
        Me.txtValoreIDListinoScelto.TabIndex = 55
        Me.txtValoreIDListinoScelto.TabStop = False
        Me.txtValoreIDListinoScelto.Visible = False
        '
        'txtValorePrezzo
        '
        Me.txtValorePrezzo.Location = New System.Drawing.Point(643, 41)
        Me.txtValorePrezzo.Name = "txtValorePrezzo"
        Me.txtValorePrezzo.Size = New System.Drawing.Size(65, 20)
        Me.txtValorePrezzo.TabIndex = 61
        Me.txtValorePrezzo.Text = "0,00"
        Me.txtValorePrezzo.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'optPrezzo
        '
        Me.optPrezzo.Location = New System.Drawing.Point(477, 39)
        Me.optPrezzo.Name = "optPrezzo"
        Me.optPrezzo.Size = New System.Drawing.Size(216, 24)
        Me.optPrezzo.TabIndex = 60
        Me.optPrezzo.Text = "Prezzo di:"
        '
        'chkAttivaLaSecondaFascia
        '
        Me.chkAttivaLaSecondaFascia.AutoSize = True
        Me.chkAttivaLaSecondaFascia.Location = New System.Drawing.Point(15, 67)
        Me.chkAttivaLaSecondaFascia.Name = "chkAttivaLaSecondaFascia"
        Me.chkAttivaLaSecondaFascia.Size = New System.Drawing.Size(139, 17)
        Me.chkAttivaLaSecondaFascia.TabIndex = 59
        Me.chkAttivaLaSecondaFascia.Text = "Attiva la seconda fascia"
        Me.chkAttivaLaSecondaFascia.UseVisualStyleBackColor = True
        '
        'chkImpostaPrezzo2
        '
        Me.chkImpostaPrezzo2.AutoSize = True
        Me.chkImpostaPrezzo2.Location = New System.Drawing.Point(15, 44)
        Me.chkImpostaPrezzo2.Name = "chkImpostaPrezzo2"
        Me.chkImpostaPrezzo2.Size = New System.Drawing.Size(458, 17)
        Me.chkImpostaPrezzo2.TabIndex = 58
        Me.chkImpostaPrezzo2.Text = "Applica le regole impostate al prezzo di ""raggiunta confezione"" se la seconda fasc" & _
    "ia è attiva"
        Me.chkImpostaPrezzo2.UseVisualStyleBackColor = True
        '
        'chkImpostaPrezzo1
        '
        Me.chkImpostaPrezzo1.AutoSize = True
        Me.chkImpostaPrezzo1.Location = New System.Drawing.Point(15, 21)
        Me.chkImpostaPrezzo1.Name = "chkImpostaPrezzo1"
        Me.chkImpostaPrezzo1.Size = New System.Drawing.Size(271, 17)
        Me.chkImpostaPrezzo1.TabIndex = 57
        Me.chkImpostaPrezzo1.Text = "Applica le regole selezionate al prezzo base di listino"
        Me.chkImpostaPrezzo1.UseVisualStyleBackColor = True
        '
        'cmdScegliValoreListino
        '
        Me.cmdScegliValoreListino.Location = New System.Drawing.Point(714, 15)
        Me.cmdScegliValoreListino.Name = "cmdScegliValoreListino"
        Me.cmdScegliValoreListino.Size = New System.Drawing.Size(28, 23)
        Me.cmdScegliValoreListino.TabIndex = 56
        Me.cmdScegliValoreListino.Text = "..."
        '
        'txtValoreListinoScelto
        '
        Me.txtValoreListinoScelto.Location = New System.Drawing.Point(566, 18)
        Me.txtValoreListinoScelto.Name = "txtValoreListinoScelto"
        Me.txtValoreListinoScelto.Size = New System.Drawing.Size(142, 20)
        Me.txtValoreListinoScelto.TabIndex = 55
        '
        'optListino
        '
        Me.optListino.AutoSize = True
        Me.optListino.Location = New System.Drawing.Point(476, 19)
        Me.optListino.Name = "optListino"
        Me.optListino.Size = New System.Drawing.Size(80, 17)
        Me.optListino.TabIndex = 54
        Me.optListino.TabStop = True
        Me.optListino.Text = "Usa il listino"
        Me.optListino.UseVisualStyleBackColor = True
        '
        'btnApplica
        '
        Me.btnApplica.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApplica.Location = New System.Drawing.Point(730, 84)
        Me.btnApplica.Name = "btnApplica"
        Me.btnApplica.Size = New System.Drawing.Size(75, 25)
        Me.btnApplica.TabIndex = 13
        Me.btnApplica.Text = "Applica"
        Me.btnApplica.UseVisualStyleBackColor = True
        '
        'txtValoreDeduzione
        '
        Me.txtValoreDeduzione.Location = New System.Drawing.Point(643, 89)
        Me.txtValoreDeduzione.Name = "txtValoreDeduzione"
        Me.txtValoreDeduzione.Size = New System.Drawing.Size(65, 20)
        Me.txtValoreDeduzione.TabIndex = 3
        Me.txtValoreDeduzione.Text = "0,00"
        Me.txtValoreDeduzione.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtValorePercentuale
        '
        Me.txtValorePercentuale.Location = New System.Drawing.Point(643, 63)
        Me.txtValorePercentuale.Name = "txtValorePercentuale"
        Me.txtValorePercentuale.Size = New System.Drawing.Size(65, 20)
        Me.txtValorePercentuale.TabIndex = 2
        Me.txtValorePercentuale.Text = "0,00"
        Me.txtValorePercentuale.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'optValore
        '
        Me.optValore.Location = New System.Drawing.Point(476, 87)
        Me.optValore.Name = "optValore"
        Me.optValore.Size = New System.Drawing.Size(216, 24)
        Me.optValore.TabIndex = 1
        Me.optValore.Text = "Deduzione a valore di:"
        '
        'optPercentuale
        '
        Me.optPercentuale.Location = New System.Drawing.Point(477, 61)
        Me.optPercentuale.Name = "optPercentuale"
        Me.optPercentuale.Size = New System.Drawing.Size(216, 24)
        Me.optPercentuale.TabIndex = 0
        Me.optPercentuale.Text = "Sconto in percentuale di:"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Location = New System.Drawing.Point(827, 86)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(75, 25)
        Me.btnAnnulla.TabIndex = 12
        Me.btnAnnulla.Text = "Chiudi"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'frmListino
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(913, 608)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmListino"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aggiungi Listino"
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.boxPrezzo1.ResumeLayout(False)
        Me.boxPrezzo1.PerformLayout()
        Me.boxPrezzo2.ResumeLayout(False)
        Me.boxPrezzo2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.grdListino, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCodiceNomeListino As System.Windows.Forms.TextBox
    Friend WithEvents txtNomeListino As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnConfermaModifica As System.Windows.Forms.Button
    Friend WithEvents btnAggiungi As System.Windows.Forms.Button
    Friend WithEvents txtCodiceGenerale As System.Windows.Forms.TextBox
    Friend WithEvents txtDescrizione As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnCancella As System.Windows.Forms.Button
    Friend WithEvents cmdCercaArticolo As Janus.Windows.EditControls.UIButton
    Friend WithEvents boxPrezzo2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents grdListino As Janus.Windows.GridEX.GridEX
    Friend WithEvents lblPrezzoArticolo As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents txtValoreDeduzione As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txtValorePercentuale As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents optValore As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optPercentuale As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents boxPrezzo1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMagg1 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txtPerc1 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txtPrezzo1 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtMagg2 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txtPerc2 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txtPrezzo2 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkAttivaFascia2 As System.Windows.Forms.CheckBox
    Friend WithEvents txtQuantita As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbCercaListinoRif As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtListinoRif As System.Windows.Forms.TextBox
    Friend WithEvents chkListinoStandard As System.Windows.Forms.RadioButton
    Friend WithEvents chkListinoRif As System.Windows.Forms.RadioButton
    Friend WithEvents txtIDListinoRif As System.Windows.Forms.TextBox
    Friend WithEvents chkAttivaLaSecondaFascia As System.Windows.Forms.CheckBox
    Friend WithEvents chkImpostaPrezzo2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkImpostaPrezzo1 As System.Windows.Forms.CheckBox
    Friend WithEvents cmdScegliValoreListino As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtValoreListinoScelto As System.Windows.Forms.TextBox
    Friend WithEvents optListino As System.Windows.Forms.RadioButton
    Friend WithEvents txtValorePrezzo As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents optPrezzo As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents txtValoreIDListinoScelto As System.Windows.Forms.TextBox
End Class
