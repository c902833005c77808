<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientiLock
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
        Dim grdLock_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim grdClienti_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.pnlPrincipale = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uiPanel0 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel0Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.uiPanel1 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel1Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.pnlButton = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel2Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.grdLock = New Janus.Windows.GridEX.GridEX()
        Me.grdClienti = New Janus.Windows.GridEX.GridEX()
        Me.cmdElimina = New Janus.Windows.EditControls.UIButton()
        Me.btnAggiungi = New Janus.Windows.EditControls.UIButton()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlPrincipale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPrincipale.SuspendLayout()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel0.SuspendLayout()
        Me.uiPanel0Container.SuspendLayout()
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel1.SuspendLayout()
        Me.uiPanel1Container.SuspendLayout()
        CType(Me.pnlButton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlButton.SuspendLayout()
        Me.uiPanel2Container.SuspendLayout()
        CType(Me.grdLock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdClienti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.pnlButton.Id = New System.Guid("35286d82-a0b7-4ecc-af1f-82064740b935")
        Me.UiPanelManager1.Panels.Add(Me.pnlButton)
        Me.pnlPrincipale.Id = New System.Guid("fca16f4e-2f54-407d-8d85-e58220c5c520")
        Me.pnlPrincipale.StaticGroup = True
        Me.uiPanel0.Id = New System.Guid("b233b3e3-9e24-420d-b08d-b872308b967d")
        Me.pnlPrincipale.Panels.Add(Me.uiPanel0)
        Me.uiPanel1.Id = New System.Guid("c93b5ea6-1448-45b1-bf4a-31faa8341d36")
        Me.pnlPrincipale.Panels.Add(Me.uiPanel1)
        Me.UiPanelManager1.Panels.Add(Me.pnlPrincipale)
        '
        'Design Time Panel Info:
        '
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("fca16f4e-2f54-407d-8d85-e58220c5c520"), Janus.Windows.UI.Dock.PanelGroupStyle.Tabbed, Janus.Windows.UI.Dock.PanelDockStyle.Fill, True, New System.Drawing.Size(712, 297), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("b233b3e3-9e24-420d-b08d-b872308b967d"), New System.Guid("fca16f4e-2f54-407d-8d85-e58220c5c520"), 337, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("c93b5ea6-1448-45b1-bf4a-31faa8341d36"), New System.Guid("fca16f4e-2f54-407d-8d85-e58220c5c520"), 371, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("35286d82-a0b7-4ecc-af1f-82064740b935"), Janus.Windows.UI.Dock.PanelDockStyle.Bottom, New System.Drawing.Size(712, 74), True)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'pnlPrincipale
        '
        Me.pnlPrincipale.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.pnlPrincipale.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.Tabbed
        Me.pnlPrincipale.Location = New System.Drawing.Point(3, 3)
        Me.pnlPrincipale.Name = "pnlPrincipale"
        Me.pnlPrincipale.Size = New System.Drawing.Size(712, 297)
        Me.pnlPrincipale.TabIndex = 4
        Me.pnlPrincipale.Text = "Panel 0"
        '
        'uiPanel0
        '
        Me.uiPanel0.InnerContainer = Me.uiPanel0Container
        Me.uiPanel0.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel0.Name = "uiPanel0"
        Me.uiPanel0.Size = New System.Drawing.Size(337, 297)
        Me.uiPanel0.TabIndex = 4
        Me.uiPanel0.Text = "Clienti LOCK"
        '
        'uiPanel0Container
        '
        Me.uiPanel0Container.Controls.Add(Me.grdLock)
        Me.uiPanel0Container.Location = New System.Drawing.Point(1, 23)
        Me.uiPanel0Container.Name = "uiPanel0Container"
        Me.uiPanel0Container.Size = New System.Drawing.Size(335, 273)
        Me.uiPanel0Container.TabIndex = 0
        '
        'uiPanel1
        '
        Me.uiPanel1.InnerContainer = Me.uiPanel1Container
        Me.uiPanel1.Location = New System.Drawing.Point(341, 0)
        Me.uiPanel1.Name = "uiPanel1"
        Me.uiPanel1.Size = New System.Drawing.Size(371, 297)
        Me.uiPanel1.TabIndex = 4
        Me.uiPanel1.Text = "Elenco Clienti"
        '
        'uiPanel1Container
        '
        Me.uiPanel1Container.Controls.Add(Me.grdClienti)
        Me.uiPanel1Container.Location = New System.Drawing.Point(1, 23)
        Me.uiPanel1Container.Name = "uiPanel1Container"
        Me.uiPanel1Container.Size = New System.Drawing.Size(369, 273)
        Me.uiPanel1Container.TabIndex = 0
        '
        'pnlButton
        '
        Me.pnlButton.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.pnlButton.InnerContainer = Me.uiPanel2Container
        Me.pnlButton.Location = New System.Drawing.Point(3, 300)
        Me.pnlButton.Name = "pnlButton"
        Me.pnlButton.Size = New System.Drawing.Size(712, 74)
        Me.pnlButton.TabIndex = 4
        '
        'uiPanel2Container
        '
        Me.uiPanel2Container.Controls.Add(Me.btnAggiungi)
        Me.uiPanel2Container.Controls.Add(Me.cmdElimina)
        Me.uiPanel2Container.Location = New System.Drawing.Point(1, 5)
        Me.uiPanel2Container.Name = "uiPanel2Container"
        Me.uiPanel2Container.Size = New System.Drawing.Size(710, 68)
        Me.uiPanel2Container.TabIndex = 0
        '
        'grdLock
        '
        Me.grdLock.AllowCardSizing = False
        grdLock_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><AllowAddNew>False</AllowAddNew><DataMember /><Allow" & _
    "Delete>False</AllowDelete><AllowEdit>False</AllowEdit><GroupCondition /></RootTa" & _
    "ble></GridEXLayoutData>"
        Me.grdLock.DesignTimeLayout = grdLock_DesignTimeLayout
        Me.grdLock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdLock.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.grdLock.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.ConditionalOperator
        Me.grdLock.GroupByBoxVisible = False
        Me.grdLock.Location = New System.Drawing.Point(0, 0)
        Me.grdLock.Name = "grdLock"
        Me.grdLock.RecordNavigator = True
        Me.grdLock.Size = New System.Drawing.Size(335, 273)
        Me.grdLock.TabIndex = 0
        '
        'grdClienti
        '
        grdClienti_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><AllowAddNew>False</AllowAddNew><DataMember /><Allow" & _
    "Delete>False</AllowDelete><AllowEdit>False</AllowEdit><GroupCondition /></RootTa" & _
    "ble></GridEXLayoutData>"
        Me.grdClienti.DesignTimeLayout = grdClienti_DesignTimeLayout
        Me.grdClienti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdClienti.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.grdClienti.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.ConditionalOperator
        Me.grdClienti.GroupByBoxVisible = False
        Me.grdClienti.Location = New System.Drawing.Point(0, 0)
        Me.grdClienti.Name = "grdClienti"
        Me.grdClienti.RecordNavigator = True
        Me.grdClienti.Size = New System.Drawing.Size(369, 273)
        Me.grdClienti.TabIndex = 1
        '
        'cmdElimina
        '
        Me.cmdElimina.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdElimina.Location = New System.Drawing.Point(19, 21)
        Me.cmdElimina.Name = "cmdElimina"
        Me.cmdElimina.Size = New System.Drawing.Size(79, 25)
        Me.cmdElimina.TabIndex = 0
        Me.cmdElimina.Text = "Rimuovi"
        '
        'btnAggiungi
        '
        Me.btnAggiungi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAggiungi.Location = New System.Drawing.Point(609, 21)
        Me.btnAggiungi.Name = "btnAggiungi"
        Me.btnAggiungi.Size = New System.Drawing.Size(79, 25)
        Me.btnAggiungi.TabIndex = 1
        Me.btnAggiungi.Text = "Aggiungi"
        '
        'frmClientiLock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(718, 377)
        Me.Controls.Add(Me.pnlPrincipale)
        Me.Controls.Add(Me.pnlButton)
        Me.Name = "frmClientiLock"
        Me.Text = "frmClientiLock"
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlPrincipale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPrincipale.ResumeLayout(False)
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel0.ResumeLayout(False)
        Me.uiPanel0Container.ResumeLayout(False)
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel1.ResumeLayout(False)
        Me.uiPanel1Container.ResumeLayout(False)
        CType(Me.pnlButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlButton.ResumeLayout(False)
        Me.uiPanel2Container.ResumeLayout(False)
        CType(Me.grdLock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdClienti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents pnlPrincipale As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents pnlButton As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel2Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents btnAggiungi As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdElimina As Janus.Windows.EditControls.UIButton
    Friend WithEvents uiPanel0 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel0Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents grdLock As Janus.Windows.GridEX.GridEX
    Friend WithEvents uiPanel1 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel1Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents grdClienti As Janus.Windows.GridEX.GridEX
End Class
