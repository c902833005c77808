<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScegliArticolo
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
    'Non eseguirne le modifiche nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim JanusColorScheme1 As Janus.Windows.Common.JanusColorScheme = New Janus.Windows.Common.JanusColorScheme()
        Me.grdArticolo = New Janus.Windows.GridEX.GridEX()
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.btnOK = New System.Windows.Forms.Button()
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.optTipo1 = New Janus.Windows.EditControls.UICheckBox()
        Me.optTipo2 = New Janus.Windows.EditControls.UICheckBox()
        Me.optTipo3 = New Janus.Windows.EditControls.UICheckBox()
        CType(Me.grdArticolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdArticolo
        '
        Me.grdArticolo.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdArticolo.AlternatingColors = True
        Me.grdArticolo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdArticolo.DefaultFilterRowComparison = Janus.Windows.GridEX.FilterConditionOperator.Contains
        Me.grdArticolo.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.grdArticolo.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.ConditionOperatorDropDown
        Me.grdArticolo.GridLineStyle = Janus.Windows.GridEX.GridLineStyle.Solid
        Me.grdArticolo.Location = New System.Drawing.Point(12, 103)
        Me.grdArticolo.Name = "grdArticolo"
        Me.grdArticolo.RowFormatStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdArticolo.Size = New System.Drawing.Size(756, 352)
        Me.grdArticolo.TabIndex = 0
        Me.grdArticolo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.grdArticolo.VisualStyleManager = Me.VisualStyleManager1
        '
        'VisualStyleManager1
        '
        JanusColorScheme1.HighlightTextColor = System.Drawing.SystemColors.HighlightText
        JanusColorScheme1.Name = "Scheme0"
        JanusColorScheme1.OfficeCustomColor = System.Drawing.Color.Empty
        Me.VisualStyleManager1.ColorSchemes.Add(JanusColorScheme1)
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(693, 462)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox1.Controls.Add(Me.TableLayoutPanel1)
        Me.UiGroupBox1.Controls.Add(Me.Button1)
        Me.UiGroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UiGroupBox1.Location = New System.Drawing.Point(11, 5)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(756, 92)
        Me.UiGroupBox1.TabIndex = 13
        Me.UiGroupBox1.Text = "Filtro per Tipologia"
        Me.UiGroupBox1.VisualStyleManager = Me.VisualStyleManager1
        '
        'Button1
        '
        Me.Button1.BackgroundImage = My.Resources.Resources.Ricicla
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.Location = New System.Drawing.Point(6, 29)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(53, 53)
        Me.Button1.TabIndex = 14
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.optTipo3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.optTipo2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.optTipo1, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(65, 25)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(685, 61)
        Me.TableLayoutPanel1.TabIndex = 15
        '
        'optTipo1
        '
        Me.optTipo1.Appearance = System.Windows.Forms.Appearance.Button
        Me.optTipo1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.optTipo1.Location = New System.Drawing.Point(3, 3)
        Me.optTipo1.Name = "optTipo1"
        Me.optTipo1.Size = New System.Drawing.Size(220, 55)
        Me.optTipo1.TabIndex = 1
        Me.optTipo1.Text = "Materia Prima"
        Me.optTipo1.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        Me.optTipo1.VisualStyleManager = Me.VisualStyleManager1
        '
        'optTipo2
        '
        Me.optTipo2.Appearance = System.Windows.Forms.Appearance.Button
        Me.optTipo2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.optTipo2.Location = New System.Drawing.Point(229, 3)
        Me.optTipo2.Name = "optTipo2"
        Me.optTipo2.Size = New System.Drawing.Size(226, 55)
        Me.optTipo2.TabIndex = 2
        Me.optTipo2.Text = "Semilavorati"
        Me.optTipo2.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        Me.optTipo2.VisualStyleManager = Me.VisualStyleManager1
        '
        'optTipo3
        '
        Me.optTipo3.Appearance = System.Windows.Forms.Appearance.Button
        Me.optTipo3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.optTipo3.Location = New System.Drawing.Point(461, 3)
        Me.optTipo3.Name = "optTipo3"
        Me.optTipo3.Size = New System.Drawing.Size(221, 55)
        Me.optTipo3.TabIndex = 4
        Me.optTipo3.Text = "P. Finito"
        Me.optTipo3.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        Me.optTipo3.VisualStyleManager = Me.VisualStyleManager1
        '
        'frmScegliArticolo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(780, 492)
        Me.Controls.Add(Me.UiGroupBox1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grdArticolo)
        Me.Name = "frmScegliArticolo"
        Me.Text = "Scegli Articolo"
        CType(Me.grdArticolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdArticolo As Janus.Windows.GridEX.GridEX
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents optTipo3 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents optTipo2 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents optTipo1 As Janus.Windows.EditControls.UICheckBox
End Class
