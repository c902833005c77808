<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStampaAutomatica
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
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.TimerStampa = New System.Windows.Forms.Timer(Me.components)
        Me.lblSec = New System.Windows.Forms.Label
        Me.lblEffettuate = New System.Windows.Forms.Label
        Me.lblControlli = New System.Windows.Forms.Label
        Me.chkFiscale = New Janus.Windows.EditControls.UICheckBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(38, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(278, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "E' in corso la stampa automatica"
        '
        'Button2
        '
        Me.Button2.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.DarkGray
        Me.Button2.Location = New System.Drawing.Point(301, 81)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(57, 25)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "Fine"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'TimerStampa
        '
        Me.TimerStampa.Interval = 5000
        '
        'lblSec
        '
        Me.lblSec.AutoSize = True
        Me.lblSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSec.Location = New System.Drawing.Point(38, 51)
        Me.lblSec.Name = "lblSec"
        Me.lblSec.Size = New System.Drawing.Size(151, 24)
        Me.lblSec.TabIndex = 10
        Me.lblSec.Text = "ogni (0) secondi."
        '
        'lblEffettuate
        '
        Me.lblEffettuate.AutoSize = True
        Me.lblEffettuate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEffettuate.Location = New System.Drawing.Point(2, 109)
        Me.lblEffettuate.Name = "lblEffettuate"
        Me.lblEffettuate.Size = New System.Drawing.Size(109, 15)
        Me.lblEffettuate.TabIndex = 11
        Me.lblEffettuate.Text = "Stampe effettuate: "
        '
        'lblControlli
        '
        Me.lblControlli.AutoSize = True
        Me.lblControlli.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblControlli.Location = New System.Drawing.Point(261, 109)
        Me.lblControlli.Name = "lblControlli"
        Me.lblControlli.Size = New System.Drawing.Size(80, 15)
        Me.lblControlli.TabIndex = 12
        Me.lblControlli.Text = "Controlli fatti: "
        '
        'chkFiscale
        '
        Me.chkFiscale.Location = New System.Drawing.Point(42, 84)
        Me.chkFiscale.Name = "chkFiscale"
        Me.chkFiscale.Size = New System.Drawing.Size(217, 18)
        Me.chkFiscale.TabIndex = 28
        Me.chkFiscale.Text = "Scontrino Fiscale"
        '
        'frmStampaAutomatica
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(370, 124)
        Me.Controls.Add(Me.chkFiscale)
        Me.Controls.Add(Me.lblControlli)
        Me.Controls.Add(Me.lblEffettuate)
        Me.Controls.Add(Me.lblSec)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmStampaAutomatica"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stampa Automatica"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TimerStampa As System.Windows.Forms.Timer
    Friend WithEvents lblSec As System.Windows.Forms.Label
    Friend WithEvents lblEffettuate As System.Windows.Forms.Label
    Friend WithEvents lblControlli As System.Windows.Forms.Label
    Friend WithEvents chkFiscale As Janus.Windows.EditControls.UICheckBox
End Class
