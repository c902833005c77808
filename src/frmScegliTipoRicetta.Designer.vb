<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScegliTipoRicetta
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
        Me.components = New System.ComponentModel.Container
        Dim JanusColorScheme1 As Janus.Windows.Common.JanusColorScheme = New Janus.Windows.Common.JanusColorScheme
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.uiPanel0 = New Janus.Windows.UI.Dock.UIPanel
        Me.uiPanel0Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.btnConfezionamento = New Janus.Windows.EditControls.UIButton
        Me.btnSurgelazione = New Janus.Windows.EditControls.UIButton
        Me.btnCottura = New Janus.Windows.EditControls.UIButton
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel0.SuspendLayout()
        Me.uiPanel0Container.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.VisualStyleManager = Me.VisualStyleManager1
        Me.uiPanel0.Id = New System.Guid("65582572-bf8e-4904-8fe8-28c0b1949e1f")
        Me.UiPanelManager1.Panels.Add(Me.uiPanel0)
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("65582572-bf8e-4904-8fe8-28c0b1949e1f"), Janus.Windows.UI.Dock.PanelDockStyle.Bottom, New System.Drawing.Size(935, 280), True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("65582572-bf8e-4904-8fe8-28c0b1949e1f"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'VisualStyleManager1
        '
        JanusColorScheme1.HighlightTextColor = System.Drawing.SystemColors.HighlightText
        JanusColorScheme1.Name = "Scheme0"
        JanusColorScheme1.OfficeCustomColor = System.Drawing.Color.Empty
        Me.VisualStyleManager1.ColorSchemes.Add(JanusColorScheme1)
        '
        'uiPanel0
        '
        Me.uiPanel0.InnerContainer = Me.uiPanel0Container
        Me.uiPanel0.Location = New System.Drawing.Point(3, 3)
        Me.uiPanel0.Name = "uiPanel0"
        Me.uiPanel0.Size = New System.Drawing.Size(935, 280)
        Me.uiPanel0.TabIndex = 4
        Me.uiPanel0.Text = "Panel 0"
        '
        'uiPanel0Container
        '
        Me.uiPanel0Container.Controls.Add(Me.TableLayoutPanel1)
        Me.uiPanel0Container.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiPanel0Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel0Container.Name = "uiPanel0Container"
        Me.uiPanel0Container.Size = New System.Drawing.Size(933, 278)
        Me.uiPanel0Container.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnConfezionamento, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSurgelazione, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCottura, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(933, 278)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnConfezionamento
        '
        Me.btnConfezionamento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnConfezionamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfezionamento.Location = New System.Drawing.Point(627, 3)
        Me.btnConfezionamento.Name = "btnConfezionamento"
        Me.btnConfezionamento.Size = New System.Drawing.Size(303, 272)
        Me.btnConfezionamento.TabIndex = 2
        Me.btnConfezionamento.Text = "CONFEZIONAMENTO"
        Me.btnConfezionamento.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnSurgelazione
        '
        Me.btnSurgelazione.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSurgelazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSurgelazione.Location = New System.Drawing.Point(310, 3)
        Me.btnSurgelazione.Name = "btnSurgelazione"
        Me.btnSurgelazione.Size = New System.Drawing.Size(311, 272)
        Me.btnSurgelazione.TabIndex = 1
        Me.btnSurgelazione.Text = "SURGELAZIONE"
        Me.btnSurgelazione.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnCottura
        '
        Me.btnCottura.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCottura.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCottura.Location = New System.Drawing.Point(3, 3)
        Me.btnCottura.Name = "btnCottura"
        Me.btnCottura.Size = New System.Drawing.Size(301, 272)
        Me.btnCottura.TabIndex = 0
        Me.btnCottura.Text = "COTTURA"
        Me.btnCottura.VisualStyleManager = Me.VisualStyleManager1
        '
        'frmScegliTipoRicetta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(941, 286)
        Me.Controls.Add(Me.uiPanel0)
        Me.Name = "frmScegliTipoRicetta"
        Me.ShowIcon = False
        Me.Text = "Scegli il tipo di ricetta da applicare"
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel0.ResumeLayout(False)
        Me.uiPanel0Container.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiPanel0 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel0Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnConfezionamento As Janus.Windows.EditControls.UIButton
    Friend WithEvents VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
    Friend WithEvents btnSurgelazione As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCottura As Janus.Windows.EditControls.UIButton
End Class
