<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTipoEsportazione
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pgConferma = New Janus.Windows.UI.Tab.UITabPage()
        Me.lblStampa = New System.Windows.Forms.Label()
        Me.lblTipo = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.pgEsportazione = New Janus.Windows.UI.Tab.UITabPage()
        Me.optSalvaeStampa = New Janus.Windows.EditControls.UIRadioButton()
        Me.optSalva = New Janus.Windows.EditControls.UIRadioButton()
        Me.pgTipo = New Janus.Windows.UI.Tab.UITabPage()
        Me.optFattura = New Janus.Windows.EditControls.UIRadioButton()
        Me.optDDT = New Janus.Windows.EditControls.UIRadioButton()
        Me.pnlTab = New Janus.Windows.UI.Tab.UITab()
        Me.pgConferma.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pgEsportazione.SuspendLayout()
        Me.pgTipo.SuspendLayout()
        CType(Me.pnlTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTab.SuspendLayout()
        Me.SuspendLayout()
        '
        'pgConferma
        '
        Me.pgConferma.Controls.Add(Me.lblStampa)
        Me.pgConferma.Controls.Add(Me.lblTipo)
        Me.pgConferma.Controls.Add(Me.TableLayoutPanel1)
        Me.pgConferma.Location = New System.Drawing.Point(1, 21)
        Me.pgConferma.Name = "pgConferma"
        Me.pgConferma.Size = New System.Drawing.Size(429, 243)
        Me.pgConferma.TabStop = True
        Me.pgConferma.Text = "CONFERMA"
        '
        'lblStampa
        '
        Me.lblStampa.AutoSize = True
        Me.lblStampa.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStampa.Location = New System.Drawing.Point(24, 71)
        Me.lblStampa.Name = "lblStampa"
        Me.lblStampa.Size = New System.Drawing.Size(381, 24)
        Me.lblStampa.TabIndex = 3
        Me.lblStampa.Text = "ESPORTAZIONE: < NON SELEZIONATO >"
        '
        'lblTipo
        '
        Me.lblTipo.AutoSize = True
        Me.lblTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipo.Location = New System.Drawing.Point(24, 31)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(332, 24)
        Me.lblTipo.TabIndex = 2
        Me.lblTipo.Text = "TIPOLOGIA: < NON SELEZIONATO >"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(48, 110)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(336, 120)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'OK_Button
        '
        Me.OK_Button.BackColor = System.Drawing.Color.Chartreuse
        Me.OK_Button.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OK_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(162, 114)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.BackColor = System.Drawing.Color.Tomato
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cancel_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancel_Button.Location = New System.Drawing.Point(171, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(162, 114)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Annulla"
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'pgEsportazione
        '
        Me.pgEsportazione.Controls.Add(Me.optSalvaeStampa)
        Me.pgEsportazione.Controls.Add(Me.optSalva)
        Me.pgEsportazione.Location = New System.Drawing.Point(1, 21)
        Me.pgEsportazione.Name = "pgEsportazione"
        Me.pgEsportazione.PanelFormatStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pgEsportazione.Size = New System.Drawing.Size(429, 243)
        Me.pgEsportazione.TabStop = True
        Me.pgEsportazione.Text = "STAMPA"
        '
        'optSalvaeStampa
        '
        Me.optSalvaeStampa.Appearance = System.Windows.Forms.Appearance.Button
        Me.optSalvaeStampa.BackColor = System.Drawing.SystemColors.Control
        Me.optSalvaeStampa.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSalvaeStampa.Location = New System.Drawing.Point(237, 8)
        Me.optSalvaeStampa.Name = "optSalvaeStampa"
        Me.optSalvaeStampa.Size = New System.Drawing.Size(181, 226)
        Me.optSalvaeStampa.TabIndex = 3
        Me.optSalvaeStampa.Text = "SALVA E STAMPA"
        Me.optSalvaeStampa.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'optSalva
        '
        Me.optSalva.Appearance = System.Windows.Forms.Appearance.Button
        Me.optSalva.BackColor = System.Drawing.SystemColors.Control
        Me.optSalva.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSalva.Location = New System.Drawing.Point(11, 8)
        Me.optSalva.Name = "optSalva"
        Me.optSalva.Size = New System.Drawing.Size(181, 226)
        Me.optSalva.TabIndex = 2
        Me.optSalva.Text = "SALVA"
        Me.optSalva.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'pgTipo
        '
        Me.pgTipo.Controls.Add(Me.optFattura)
        Me.pgTipo.Controls.Add(Me.optDDT)
        Me.pgTipo.Location = New System.Drawing.Point(1, 21)
        Me.pgTipo.Name = "pgTipo"
        Me.pgTipo.PanelFormatStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pgTipo.Size = New System.Drawing.Size(429, 243)
        Me.pgTipo.TabStop = True
        Me.pgTipo.Text = "FATTURA / DDT"
        '
        'optFattura
        '
        Me.optFattura.Appearance = System.Windows.Forms.Appearance.Button
        Me.optFattura.BackColor = System.Drawing.SystemColors.Control
        Me.optFattura.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFattura.Location = New System.Drawing.Point(238, 12)
        Me.optFattura.Name = "optFattura"
        Me.optFattura.Size = New System.Drawing.Size(181, 226)
        Me.optFattura.TabIndex = 1
        Me.optFattura.Text = "FATTURA"
        Me.optFattura.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'optDDT
        '
        Me.optDDT.Appearance = System.Windows.Forms.Appearance.Button
        Me.optDDT.BackColor = System.Drawing.SystemColors.Control
        Me.optDDT.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDDT.Location = New System.Drawing.Point(12, 12)
        Me.optDDT.Name = "optDDT"
        Me.optDDT.Size = New System.Drawing.Size(181, 226)
        Me.optDDT.TabIndex = 0
        Me.optDDT.Text = "DDT"
        Me.optDDT.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'pnlTab
        '
        Me.pnlTab.BackColor = System.Drawing.SystemColors.Control
        Me.pnlTab.FirstTabOffset = 3
        Me.pnlTab.Location = New System.Drawing.Point(-1, 1)
        Me.pnlTab.Name = "pnlTab"
        Me.pnlTab.Size = New System.Drawing.Size(433, 267)
        Me.pnlTab.TabIndex = 1
        Me.pnlTab.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.pgTipo, Me.pgEsportazione, Me.pgConferma})
        '
        'frmTipoEsportazione
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(435, 315)
        Me.Controls.Add(Me.pnlTab)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTipoEsportazione"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TIPO ESPORTAZIONE"
        Me.pgConferma.ResumeLayout(False)
        Me.pgConferma.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pgEsportazione.ResumeLayout(False)
        Me.pgTipo.ResumeLayout(False)
        CType(Me.pnlTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTab.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pgConferma As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents pgEsportazione As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents optSalvaeStampa As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optSalva As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents pgTipo As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents optFattura As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optDDT As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents pnlTab As Janus.Windows.UI.Tab.UITab
    Friend WithEvents lblStampa As System.Windows.Forms.Label
    Friend WithEvents lblTipo As System.Windows.Forms.Label
End Class
