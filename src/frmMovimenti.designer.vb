<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimenti
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
    'Non modificarla con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtaDallaData = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.btnEsporta = New System.Windows.Forms.Button
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnModifica = New System.Windows.Forms.Button
        Me.btnCancella = New System.Windows.Forms.Button
        Me.btnNuovo = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.grdMovimenti = New Janus.Windows.GridEX.GridEX
        Me.FilterMovimenti = New Janus.Windows.FilterEditor.FilterEditor
        Me.EsporterMovimenti = New Janus.Windows.GridEX.Export.GridEXExporter(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.btnAggiorna = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.grdMovimenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Controls.Add(Me.btnAggiorna)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.dtaDallaData)
        Me.Panel1.Controls.Add(Me.btnEsporta)
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Controls.Add(Me.btnModifica)
        Me.Panel1.Controls.Add(Me.btnCancella)
        Me.Panel1.Controls.Add(Me.btnNuovo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 437)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(733, 40)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(134, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Dalla data:"
        '
        'dtaDallaData
        '
        Me.dtaDallaData.Location = New System.Drawing.Point(198, 10)
        Me.dtaDallaData.Name = "dtaDallaData"
        Me.dtaDallaData.ShowCheckBox = True
        Me.dtaDallaData.Size = New System.Drawing.Size(147, 20)
        Me.dtaDallaData.TabIndex = 5
        '
        'btnEsporta
        '
        Me.btnEsporta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEsporta.Location = New System.Drawing.Point(12, 8)
        Me.btnEsporta.Name = "btnEsporta"
        Me.btnEsporta.Size = New System.Drawing.Size(75, 25)
        Me.btnEsporta.TabIndex = 4
        Me.btnEsporta.Text = "Esporta"
        Me.btnEsporta.UseVisualStyleBackColor = True
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Location = New System.Drawing.Point(646, 8)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(75, 25)
        Me.btnAnnulla.TabIndex = 3
        Me.btnAnnulla.Text = "Chiudi"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'btnModifica
        '
        Me.btnModifica.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnModifica.Location = New System.Drawing.Point(484, 8)
        Me.btnModifica.Name = "btnModifica"
        Me.btnModifica.Size = New System.Drawing.Size(75, 25)
        Me.btnModifica.TabIndex = 1
        Me.btnModifica.Text = "Modifica"
        Me.btnModifica.UseVisualStyleBackColor = True
        '
        'btnCancella
        '
        Me.btnCancella.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancella.Location = New System.Drawing.Point(403, 8)
        Me.btnCancella.Name = "btnCancella"
        Me.btnCancella.Size = New System.Drawing.Size(75, 25)
        Me.btnCancella.TabIndex = 0
        Me.btnCancella.Text = "Cancella"
        Me.btnCancella.UseVisualStyleBackColor = True
        '
        'btnNuovo
        '
        Me.btnNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNuovo.Location = New System.Drawing.Point(565, 8)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(75, 25)
        Me.btnNuovo.TabIndex = 2
        Me.btnNuovo.Text = "Nuovo"
        Me.btnNuovo.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.grdMovimenti)
        Me.Panel2.Controls.Add(Me.FilterMovimenti)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(733, 437)
        Me.Panel2.TabIndex = 1
        '
        'grdMovimenti
        '
        Me.grdMovimenti.AllowCardSizing = False
        Me.grdMovimenti.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdMovimenti.AlternatingColors = True
        Me.grdMovimenti.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdMovimenti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMovimenti.DynamicFiltering = True
        Me.grdMovimenti.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.grdMovimenti.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.ConditionOperatorDropDown
        Me.grdMovimenti.Location = New System.Drawing.Point(0, 29)
        Me.grdMovimenti.Name = "grdMovimenti"
        Me.grdMovimenti.Size = New System.Drawing.Size(733, 408)
        Me.grdMovimenti.TabIndex = 1
        Me.grdMovimenti.TotalRow = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdMovimenti.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed
        '
        'FilterMovimenti
        '
        Me.FilterMovimenti.AutoApply = True
        Me.FilterMovimenti.AutomaticHeightResize = True
        Me.FilterMovimenti.BackColor = System.Drawing.Color.Transparent
        Me.FilterMovimenti.Dock = System.Windows.Forms.DockStyle.Top
        Me.FilterMovimenti.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.UseTabPageColor
        Me.FilterMovimenti.Location = New System.Drawing.Point(0, 0)
        Me.FilterMovimenti.MinSize = New System.Drawing.Size(0, 0)
        Me.FilterMovimenti.Name = "FilterMovimenti"
        Me.FilterMovimenti.ScrollMode = Janus.Windows.UI.Dock.ScrollMode.Automatic
        Me.FilterMovimenti.ScrollStep = 15
        Me.FilterMovimenti.Size = New System.Drawing.Size(733, 29)
        Me.FilterMovimenti.SourceControl = Me.grdMovimenti
        '
        'EsporterMovimenti
        '
        Me.EsporterMovimenti.GridEX = Me.grdMovimenti
        Me.EsporterMovimenti.IncludeFormatStyle = False
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "File excell (*.xls)|*.xls"
        Me.SaveFileDialog1.Title = "Esportazione movimenti"
        '
        'btnAggiorna
        '
        Me.btnAggiorna.BackgroundImage = My.Resources.Resources.Ricicla
        Me.btnAggiorna.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAggiorna.Location = New System.Drawing.Point(94, 6)
        Me.btnAggiorna.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(29, 30)
        Me.btnAggiorna.TabIndex = 91
        Me.btnAggiorna.UseVisualStyleBackColor = True
        '
        'frmMovimenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(733, 477)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmMovimenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Movimenti"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.grdMovimenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnModifica As System.Windows.Forms.Button
    Friend WithEvents btnCancella As System.Windows.Forms.Button
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents grdMovimenti As Janus.Windows.GridEX.GridEX
    Friend WithEvents FilterMovimenti As Janus.Windows.FilterEditor.FilterEditor
    Friend WithEvents btnEsporta As System.Windows.Forms.Button
    Friend WithEvents EsporterMovimenti As Janus.Windows.GridEX.Export.GridEXExporter
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtaDallaData As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
End Class
