<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModificaMovimento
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtIDLotto = New System.Windows.Forms.TextBox()
        Me.cmdCercaLotto = New Janus.Windows.EditControls.UIButton()
        Me.cmdNuovoLotto = New Janus.Windows.EditControls.UIButton()
        Me.txtNoteLotto = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.cmdCercaArticolo = New Janus.Windows.EditControls.UIButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtLotto = New System.Windows.Forms.TextBox()
        Me.lblLotto = New System.Windows.Forms.Label()
        Me.txtGestionale = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbStato = New System.Windows.Forms.ComboBox()
        Me.dtData = New System.Windows.Forms.DateTimePicker()
        Me.cmbArticolo = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtQuantita = New System.Windows.Forms.TextBox()
        Me.txtCodice = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnConferma = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Controls.Add(Me.txtIDLotto)
        Me.Panel2.Controls.Add(Me.cmdCercaLotto)
        Me.Panel2.Controls.Add(Me.cmdNuovoLotto)
        Me.Panel2.Controls.Add(Me.txtNoteLotto)
        Me.Panel2.Controls.Add(Me.cmdCercaArticolo)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.txtLotto)
        Me.Panel2.Controls.Add(Me.lblLotto)
        Me.Panel2.Controls.Add(Me.txtGestionale)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.cmbStato)
        Me.Panel2.Controls.Add(Me.dtData)
        Me.Panel2.Controls.Add(Me.cmbArticolo)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.txtQuantita)
        Me.Panel2.Controls.Add(Me.txtCodice)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(556, 246)
        Me.Panel2.TabIndex = 5
        '
        'txtIDLotto
        '
        Me.txtIDLotto.Location = New System.Drawing.Point(102, 109)
        Me.txtIDLotto.Name = "txtIDLotto"
        Me.txtIDLotto.Size = New System.Drawing.Size(58, 20)
        Me.txtIDLotto.TabIndex = 48
        Me.txtIDLotto.Visible = False
        '
        'cmdCercaLotto
        '
        Me.cmdCercaLotto.Location = New System.Drawing.Point(516, 107)
        Me.cmdCercaLotto.Name = "cmdCercaLotto"
        Me.cmdCercaLotto.Size = New System.Drawing.Size(33, 23)
        Me.cmdCercaLotto.TabIndex = 47
        Me.cmdCercaLotto.Text = "..."
        '
        'cmdNuovoLotto
        '
        Me.cmdNuovoLotto.Location = New System.Drawing.Point(516, 138)
        Me.cmdNuovoLotto.Name = "cmdNuovoLotto"
        Me.cmdNuovoLotto.Size = New System.Drawing.Size(33, 23)
        Me.cmdNuovoLotto.TabIndex = 46
        Me.cmdNuovoLotto.Text = "NEW"
        Me.cmdNuovoLotto.Visible = False
        '
        'txtNoteLotto
        '
        Me.txtNoteLotto.Checked = False
        Me.txtNoteLotto.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Long
        Me.txtNoteLotto.IsNullDate = True
        Me.txtNoteLotto.Location = New System.Drawing.Point(166, 136)
        Me.txtNoteLotto.Name = "txtNoteLotto"
        Me.txtNoteLotto.ShowCheckBox = True
        Me.txtNoteLotto.ShowNullButton = True
        Me.txtNoteLotto.Size = New System.Drawing.Size(289, 20)
        Me.txtNoteLotto.TabIndex = 45
        Me.txtNoteLotto.TodayButtonText = "Oggi"
        Me.txtNoteLotto.Visible = False
        '
        'cmdCercaArticolo
        '
        Me.cmdCercaArticolo.Location = New System.Drawing.Point(516, 42)
        Me.cmdCercaArticolo.Name = "cmdCercaArticolo"
        Me.cmdCercaArticolo.Size = New System.Drawing.Size(33, 23)
        Me.cmdCercaArticolo.TabIndex = 44
        Me.cmdCercaArticolo.Text = "..."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(64, 143)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 13)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "Scad Lotto"
        Me.Label7.Visible = False
        '
        'txtLotto
        '
        Me.txtLotto.Location = New System.Drawing.Point(166, 109)
        Me.txtLotto.Name = "txtLotto"
        Me.txtLotto.Size = New System.Drawing.Size(289, 20)
        Me.txtLotto.TabIndex = 3
        '
        'lblLotto
        '
        Me.lblLotto.AutoSize = True
        Me.lblLotto.Location = New System.Drawing.Point(65, 112)
        Me.lblLotto.Name = "lblLotto"
        Me.lblLotto.Size = New System.Drawing.Size(31, 13)
        Me.lblLotto.TabIndex = 41
        Me.lblLotto.Text = "Lotto"
        '
        'txtGestionale
        '
        Me.txtGestionale.Location = New System.Drawing.Point(166, 12)
        Me.txtGestionale.Name = "txtGestionale"
        Me.txtGestionale.Size = New System.Drawing.Size(110, 20)
        Me.txtGestionale.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(65, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 13)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "Gestionale"
        '
        'cmbStato
        '
        Me.cmbStato.FormattingEnabled = True
        Me.cmbStato.Location = New System.Drawing.Point(165, 202)
        Me.cmbStato.Name = "cmbStato"
        Me.cmbStato.Size = New System.Drawing.Size(201, 21)
        Me.cmbStato.TabIndex = 7
        '
        'dtData
        '
        Me.dtData.CustomFormat = "mmmm / yyyy"
        Me.dtData.Location = New System.Drawing.Point(165, 170)
        Me.dtData.Name = "dtData"
        Me.dtData.Size = New System.Drawing.Size(290, 20)
        Me.dtData.TabIndex = 6
        '
        'cmbArticolo
        '
        Me.cmbArticolo.FormattingEnabled = True
        Me.cmbArticolo.Location = New System.Drawing.Point(166, 44)
        Me.cmbArticolo.Name = "cmbArticolo"
        Me.cmbArticolo.Size = New System.Drawing.Size(341, 21)
        Me.cmbArticolo.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(64, 174)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Data"
        '
        'txtQuantita
        '
        Me.txtQuantita.Location = New System.Drawing.Point(166, 77)
        Me.txtQuantita.Name = "txtQuantita"
        Me.txtQuantita.Size = New System.Drawing.Size(110, 20)
        Me.txtQuantita.TabIndex = 2
        '
        'txtCodice
        '
        Me.txtCodice.Enabled = False
        Me.txtCodice.Location = New System.Drawing.Point(473, 8)
        Me.txtCodice.Name = "txtCodice"
        Me.txtCodice.Size = New System.Drawing.Size(71, 20)
        Me.txtCodice.TabIndex = 12
        Me.txtCodice.TabStop = False
        Me.txtCodice.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(64, 205)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Tipo"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(65, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Quantità"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(63, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Articolo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(427, 11)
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
        Me.Panel1.Location = New System.Drawing.Point(0, 246)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(556, 40)
        Me.Panel1.TabIndex = 4
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Location = New System.Drawing.Point(474, 8)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(75, 25)
        Me.btnAnnulla.TabIndex = 9
        Me.btnAnnulla.Text = "Chiudi"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'btnConferma
        '
        Me.btnConferma.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConferma.Location = New System.Drawing.Point(393, 8)
        Me.btnConferma.Name = "btnConferma"
        Me.btnConferma.Size = New System.Drawing.Size(75, 25)
        Me.btnConferma.TabIndex = 8
        Me.btnConferma.Text = "Conferma"
        Me.btnConferma.UseVisualStyleBackColor = True
        '
        'frmModificaMovimento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(556, 286)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmModificaMovimento"
        Me.Text = "Modifica movimento"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmbArticolo As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtQuantita As System.Windows.Forms.TextBox
    Friend WithEvents txtCodice As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnConferma As System.Windows.Forms.Button
    Friend WithEvents cmbStato As System.Windows.Forms.ComboBox
    Friend WithEvents dtData As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtGestionale As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLotto As System.Windows.Forms.TextBox
    Friend WithEvents lblLotto As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdCercaArticolo As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtNoteLotto As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents cmdCercaLotto As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdNuovoLotto As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtIDLotto As System.Windows.Forms.TextBox
End Class
