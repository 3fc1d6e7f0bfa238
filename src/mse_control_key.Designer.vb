<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_key
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.TimerAnimationChange = New System.Windows.Forms.Timer(Me.components)
        Me.btnCancel = New DORMELIO.mseLabel()
        Me.btnAction = New DORMELIO.mseLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MseLabel1 = New DORMELIO.mseLabel()
        Me.MseLabel2 = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Glow = 9
        Me.btnCancel.GlowColor = System.Drawing.Color.DarkRed
        Me.btnCancel.Location = New System.Drawing.Point(227, 28)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.ShadowColor = System.Drawing.Color.Black
        Me.btnCancel.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.btnCancel.ShadowState = True
        Me.btnCancel.Size = New System.Drawing.Size(79, 20)
        Me.btnCancel.TabIndex = 75
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAction
        '
        Me.btnAction.BackColor = System.Drawing.Color.Transparent
        Me.btnAction.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAction.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.btnAction.ForeColor = System.Drawing.Color.White
        Me.btnAction.Glow = 9
        Me.btnAction.GlowColor = System.Drawing.Color.DarkGreen
        Me.btnAction.Location = New System.Drawing.Point(227, 3)
        Me.btnAction.Name = "btnAction"
        Me.btnAction.ShadowColor = System.Drawing.Color.Black
        Me.btnAction.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.btnAction.ShadowState = True
        Me.btnAction.Size = New System.Drawing.Size(79, 25)
        Me.btnAction.TabIndex = 75
        Me.btnAction.Text = "Accept"
        Me.btnAction.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(3, 7)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(104, 36)
        Me.Panel1.TabIndex = 76
        '
        'MseLabel1
        '
        Me.MseLabel1.BackColor = System.Drawing.Color.Transparent
        Me.MseLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MseLabel1.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.MseLabel1.ForeColor = System.Drawing.Color.White
        Me.MseLabel1.Glow = 9
        Me.MseLabel1.GlowColor = System.Drawing.Color.DarkRed
        Me.MseLabel1.Location = New System.Drawing.Point(113, 5)
        Me.MseLabel1.Name = "MseLabel1"
        Me.MseLabel1.ShadowColor = System.Drawing.Color.Black
        Me.MseLabel1.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.MseLabel1.ShadowState = True
        Me.MseLabel1.Size = New System.Drawing.Size(108, 20)
        Me.MseLabel1.TabIndex = 75
        Me.MseLabel1.Text = "Code:0"
        '
        'MseLabel2
        '
        Me.MseLabel2.BackColor = System.Drawing.Color.Transparent
        Me.MseLabel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MseLabel2.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.MseLabel2.ForeColor = System.Drawing.Color.White
        Me.MseLabel2.Glow = 9
        Me.MseLabel2.GlowColor = System.Drawing.Color.DarkRed
        Me.MseLabel2.Location = New System.Drawing.Point(113, 25)
        Me.MseLabel2.Name = "MseLabel2"
        Me.MseLabel2.ShadowColor = System.Drawing.Color.Black
        Me.MseLabel2.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.MseLabel2.ShadowState = True
        Me.MseLabel2.Size = New System.Drawing.Size(108, 20)
        Me.MseLabel2.TabIndex = 75
        Me.MseLabel2.Text = "Key: None"
        '
        'mse_control_key
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MseLabel2)
        Me.Controls.Add(Me.MseLabel1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAction)
        Me.Name = "mse_control_key"
        Me.Size = New System.Drawing.Size(317, 51)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAction As DORMELIO.mseLabel
    Friend WithEvents TimerAnimationChange As System.Windows.Forms.Timer
    Friend WithEvents btnCancel As DORMELIO.mseLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MseLabel1 As DORMELIO.mseLabel
    Friend WithEvents MseLabel2 As DORMELIO.mseLabel
End Class
