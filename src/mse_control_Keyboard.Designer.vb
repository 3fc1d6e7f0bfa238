<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_Keyboard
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
        Me.TimerAnimationShowKeys = New System.Windows.Forms.Timer(Me.components)
        Me.TimerPulseKey = New System.Windows.Forms.Timer(Me.components)
        Me.lblKey_Hover = New DORMELIO.mseLabel()
        Me.lbl_key_type = New DORMELIO.mseLabel()
        Me.lbl_Debug = New DORMELIO.mseLabel()
        Me.lbl_action = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'TimerAnimationShowKeys
        '
        Me.TimerAnimationShowKeys.Interval = 30
        '
        'TimerPulseKey
        '
        Me.TimerPulseKey.Interval = 250
        '
        'lblKey_Hover
        '
        Me.lblKey_Hover.BackColor = System.Drawing.Color.Transparent
        Me.lblKey_Hover.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lblKey_Hover.ForeColor = System.Drawing.Color.White
        Me.lblKey_Hover.Glow = 9
        Me.lblKey_Hover.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblKey_Hover.Location = New System.Drawing.Point(3, 240)
        Me.lblKey_Hover.Name = "lblKey_Hover"
        Me.lblKey_Hover.ShadowColor = System.Drawing.Color.Black
        Me.lblKey_Hover.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblKey_Hover.ShadowState = True
        Me.lblKey_Hover.Size = New System.Drawing.Size(150, 26)
        Me.lblKey_Hover.TabIndex = 0
        '
        'lbl_key_type
        '
        Me.lbl_key_type.BackColor = System.Drawing.Color.Transparent
        Me.lbl_key_type.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lbl_key_type.ForeColor = System.Drawing.Color.White
        Me.lbl_key_type.Glow = 9
        Me.lbl_key_type.GlowColor = System.Drawing.Color.DarkKhaki
        Me.lbl_key_type.Location = New System.Drawing.Point(159, 240)
        Me.lbl_key_type.Name = "lbl_key_type"
        Me.lbl_key_type.ShadowColor = System.Drawing.Color.Black
        Me.lbl_key_type.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_key_type.ShadowState = True
        Me.lbl_key_type.Size = New System.Drawing.Size(150, 26)
        Me.lbl_key_type.TabIndex = 1
        '
        'lbl_Debug
        '
        Me.lbl_Debug.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Debug.CheckedColor = System.Drawing.Color.DodgerBlue
        Me.lbl_Debug.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_Debug.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_Debug.ForeColor = System.Drawing.Color.White
        Me.lbl_Debug.Glow = 9
        Me.lbl_Debug.GlowColor = System.Drawing.Color.DarkRed
        Me.lbl_Debug.Location = New System.Drawing.Point(420, 243)
        Me.lbl_Debug.Name = "lbl_Debug"
        Me.lbl_Debug.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Debug.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_Debug.ShadowState = True
        Me.lbl_Debug.Size = New System.Drawing.Size(80, 22)
        Me.lbl_Debug.TabIndex = 2
        Me.lbl_Debug.Text = "Debug"
        '
        'lbl_action
        '
        Me.lbl_action.BackColor = System.Drawing.Color.Transparent
        Me.lbl_action.CheckedColor = System.Drawing.Color.DodgerBlue
        Me.lbl_action.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_action.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lbl_action.ForeColor = System.Drawing.Color.White
        Me.lbl_action.Glow = 9
        Me.lbl_action.GlowColor = System.Drawing.Color.DarkRed
        Me.lbl_action.Location = New System.Drawing.Point(506, 243)
        Me.lbl_action.Name = "lbl_action"
        Me.lbl_action.ShadowColor = System.Drawing.Color.Black
        Me.lbl_action.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_action.ShadowState = True
        Me.lbl_action.Size = New System.Drawing.Size(80, 22)
        Me.lbl_action.TabIndex = 3
        Me.lbl_action.Text = "Action"
        '
        'mse_control_Keyboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.lblKey_Hover)
        Me.Controls.Add(Me.lbl_key_type)
        Me.Controls.Add(Me.lbl_Debug)
        Me.Controls.Add(Me.lbl_action)
        Me.Name = "mse_control_Keyboard"
        Me.Size = New System.Drawing.Size(600, 269)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TimerAnimationShowKeys As System.Windows.Forms.Timer
    Friend WithEvents TimerPulseKey As System.Windows.Forms.Timer
    Friend WithEvents lblKey_Hover As DORMELIO.mseLabel
    Friend WithEvents lbl_key_type As DORMELIO.mseLabel
    Friend WithEvents lbl_Debug As DORMELIO.mseLabel
    Friend WithEvents lbl_action As DORMELIO.mseLabel
End Class
