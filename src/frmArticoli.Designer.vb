<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArticoli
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArticoli))
        Dim JanusColorScheme1 As Janus.Windows.Common.JanusColorScheme = New Janus.Windows.Common.JanusColorScheme()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnModifica = New System.Windows.Forms.Button()
        Me.btnCancella = New System.Windows.Forms.Button()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.DataGridArticoli = New Janus.Windows.GridEX.GridEX()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.chkMateriePrime = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.chkSemilavorati = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.chkProdottiFiniti = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.tsCodice = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.tsDescrizione = New System.Windows.Forms.ToolStripTextBox()
        Me.btnAggiorna = New System.Windows.Forms.ToolStripButton()
        Me.TTStampaArticoli = New System.Windows.Forms.ToolStripButton()
        Me.DbZalsarex1 = New Zalsarex.dbZalsarex()
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        CType(Me.DataGridArticoli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.DbZalsarex1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Controls.Add(Me.btnModifica)
        Me.Panel1.Controls.Add(Me.btnCancella)
        Me.Panel1.Controls.Add(Me.btnNuovo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 497)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(900, 40)
        Me.Panel1.TabIndex = 0
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Location = New System.Drawing.Point(813, 8)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(75, 25)
        Me.btnAnnulla.TabIndex = 3
        Me.btnAnnulla.Text = "Chiudi"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'btnModifica
        '
        Me.btnModifica.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnModifica.Location = New System.Drawing.Point(651, 8)
        Me.btnModifica.Name = "btnModifica"
        Me.btnModifica.Size = New System.Drawing.Size(75, 25)
        Me.btnModifica.TabIndex = 1
        Me.btnModifica.Text = "Modifica"
        Me.btnModifica.UseVisualStyleBackColor = True
        '
        'btnCancella
        '
        Me.btnCancella.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancella.Location = New System.Drawing.Point(570, 8)
        Me.btnCancella.Name = "btnCancella"
        Me.btnCancella.Size = New System.Drawing.Size(75, 25)
        Me.btnCancella.TabIndex = 0
        Me.btnCancella.Text = "Cancella"
        Me.btnCancella.UseVisualStyleBackColor = True
        '
        'btnNuovo
        '
        Me.btnNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNuovo.Location = New System.Drawing.Point(732, 8)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(75, 25)
        Me.btnNuovo.TabIndex = 2
        Me.btnNuovo.Text = "Nuovo"
        Me.btnNuovo.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ToolStripContainer1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(900, 497)
        Me.Panel2.TabIndex = 1
        '
        'ToolStripContainer1
        '
        Me.ToolStripContainer1.BottomToolStripPanelVisible = False
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.DataGridArticoli)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(900, 469)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.LeftToolStripPanelVisible = False
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.RightToolStripPanelVisible = False
        Me.ToolStripContainer1.Size = New System.Drawing.Size(900, 497)
        Me.ToolStripContainer1.TabIndex = 1
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip1)
        Me.ToolStripContainer1.TopToolStripPanel.Padding = New System.Windows.Forms.Padding(10)
        '
        'DataGridArticoli
        '
        Me.DataGridArticoli.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.DataGridArticoli.AlternatingColors = True
        Me.DataGridArticoli.DefaultFilterRowComparison = Janus.Windows.GridEX.FilterConditionOperator.Contains
        Me.DataGridArticoli.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridArticoli.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.DataGridArticoli.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.ConditionOperatorDropDown
        Me.DataGridArticoli.GridLineStyle = Janus.Windows.GridEX.GridLineStyle.Solid
        Me.DataGridArticoli.Location = New System.Drawing.Point(0, 0)
        Me.DataGridArticoli.Name = "DataGridArticoli"
        Me.DataGridArticoli.RowFormatStyle.FontSize = 10.0!
        Me.DataGridArticoli.Size = New System.Drawing.Size(900, 469)
        Me.DataGridArticoli.TabIndex = 1
        Me.DataGridArticoli.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.DataGridArticoli.VisualStyleManager = Me.VisualStyleManager1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.chkMateriePrime, Me.ToolStripSeparator3, Me.chkSemilavorati, Me.ToolStripSeparator2, Me.chkProdottiFiniti, Me.ToolStripSeparator4, Me.ToolStripLabel1, Me.tsCodice, Me.ToolStripSeparator1, Me.ToolStripLabel2, Me.tsDescrizione, Me.btnAggiorna, Me.TTStampaArticoli})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(824, 28)
        Me.ToolStrip1.TabIndex = 0
        '
        'chkMateriePrime
        '
        Me.chkMateriePrime.CheckOnClick = True
        Me.chkMateriePrime.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.chkMateriePrime.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMateriePrime.Image = CType(resources.GetObject("chkMateriePrime.Image"), System.Drawing.Image)
        Me.chkMateriePrime.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.chkMateriePrime.Name = "chkMateriePrime"
        Me.chkMateriePrime.Size = New System.Drawing.Size(125, 25)
        Me.chkMateriePrime.Text = "MATERIE PRIME"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 28)
        '
        'chkSemilavorati
        '
        Me.chkSemilavorati.CheckOnClick = True
        Me.chkSemilavorati.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.chkSemilavorati.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSemilavorati.Image = CType(resources.GetObject("chkSemilavorati.Image"), System.Drawing.Image)
        Me.chkSemilavorati.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.chkSemilavorati.Name = "chkSemilavorati"
        Me.chkSemilavorati.Size = New System.Drawing.Size(121, 25)
        Me.chkSemilavorati.Text = "SEMILAVORATI"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 28)
        '
        'chkProdottiFiniti
        '
        Me.chkProdottiFiniti.CheckOnClick = True
        Me.chkProdottiFiniti.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.chkProdottiFiniti.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkProdottiFiniti.Image = CType(resources.GetObject("chkProdottiFiniti.Image"), System.Drawing.Image)
        Me.chkProdottiFiniti.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.chkProdottiFiniti.Name = "chkProdottiFiniti"
        Me.chkProdottiFiniti.Size = New System.Drawing.Size(132, 25)
        Me.chkProdottiFiniti.Text = "PRODOTTI FINITI"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 28)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(102, 25)
        Me.ToolStripLabel1.Text = "Codice Gestionale"
        '
        'tsCodice
        '
        Me.tsCodice.Name = "tsCodice"
        Me.tsCodice.Size = New System.Drawing.Size(100, 28)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 28)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(67, 25)
        Me.ToolStripLabel2.Text = "Descrizione"
        '
        'tsDescrizione
        '
        Me.tsDescrizione.Name = "tsDescrizione"
        Me.tsDescrizione.Size = New System.Drawing.Size(100, 28)
        '
        'btnAggiorna
        '
        Me.btnAggiorna.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAggiorna.Image = My.Resources.Resources.Ricicla
        Me.btnAggiorna.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(23, 25)
        Me.btnAggiorna.Text = "ToolStripButton1"
        '
        'TTStampaArticoli
        '
        Me.TTStampaArticoli.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TTStampaArticoli.Image = My.Resources.Resources.Stampa
        Me.TTStampaArticoli.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TTStampaArticoli.Name = "TTStampaArticoli"
        Me.TTStampaArticoli.Size = New System.Drawing.Size(23, 25)
        Me.TTStampaArticoli.Text = "Stampa Articoli"
        '
        'DbZalsarex1
        '
        Me.DbZalsarex1.DataSetName = "dbZalsarex"
        Me.DbZalsarex1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'VisualStyleManager1
        '
        JanusColorScheme1.HighlightTextColor = System.Drawing.SystemColors.HighlightText
        JanusColorScheme1.Name = "Scheme0"
        JanusColorScheme1.OfficeCustomColor = System.Drawing.Color.Empty
        Me.VisualStyleManager1.ColorSchemes.Add(JanusColorScheme1)
        '
        'frmArticoli
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 537)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmArticoli"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Articoli"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        CType(Me.DataGridArticoli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.DbZalsarex1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnModifica As System.Windows.Forms.Button
    Friend WithEvents btnCancella As System.Windows.Forms.Button
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsCodice As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsDescrizione As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents TTStampaArticoli As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridArticoli As Janus.Windows.GridEX.GridEX
    Friend WithEvents DbZalsarex1 As Zalsarex.dbZalsarex
    Friend WithEvents chkMateriePrime As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkSemilavorati As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkProdottiFiniti As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAggiorna As System.Windows.Forms.ToolStripButton
    Friend WithEvents VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
End Class
