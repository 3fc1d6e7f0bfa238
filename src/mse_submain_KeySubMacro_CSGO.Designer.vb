<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_submain_KeySubMacro_CSGO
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Mse_control_Keybinding_submacros1 = New DORMELIO.mse_control_Keybinding_submacros_CSGO()
        Me.Mse_control_Keybinding_ski1 = New DORMELIO.mse_control_Keybinding_ski_CSGO()
        Me.Mse_control_Keybinding_extra1 = New DORMELIO.mse_control_Keybinding_extra_CSGO()
        Me.Mse_control_Keybinding_extra21 = New DORMELIO.mse_control_Keybinding_extra2_CSGO()
        Me.button_save = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'the four panels, two columns of two
        '
        Me.Mse_control_Keybinding_submacros1.Location = New System.Drawing.Point(47, 6)
        Me.Mse_control_Keybinding_submacros1.Name = "Mse_control_Keybinding_submacros1"
        Me.Mse_control_Keybinding_ski1.Location = New System.Drawing.Point(47, 283)
        Me.Mse_control_Keybinding_ski1.Name = "Mse_control_Keybinding_ski1"
        Me.Mse_control_Keybinding_extra1.Location = New System.Drawing.Point(478, 6)
        Me.Mse_control_Keybinding_extra1.Name = "Mse_control_Keybinding_extra1"
        Me.Mse_control_Keybinding_extra21.Location = New System.Drawing.Point(478, 283)
        Me.Mse_control_Keybinding_extra21.Name = "Mse_control_Keybinding_extra21"
        For Each _panel As System.Windows.Forms.Control In {Me.Mse_control_Keybinding_submacros1, Me.Mse_control_Keybinding_ski1, Me.Mse_control_Keybinding_extra1, Me.Mse_control_Keybinding_extra21}
            _panel.BackColor = System.Drawing.Color.Transparent
            _panel.Size = New System.Drawing.Size(425, 250)
        Next
        '
        'button_save
        '
        Me.button_save.BackColor = System.Drawing.Color.Transparent
        Me.button_save.Cursor = System.Windows.Forms.Cursors.Hand
        Me.button_save.Font = New System.Drawing.Font("Vermin Vibes", 18.0!)
        Me.button_save.ForeColor = System.Drawing.Color.White
        Me.button_save.Glow = 12
        Me.button_save.GlowColor = System.Drawing.Color.DarkRed
        Me.button_save.Location = New System.Drawing.Point(436, 248)
        Me.button_save.Name = "button_save"
        Me.button_save.ShadowColor = System.Drawing.Color.Black
        Me.button_save.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.button_save.ShadowState = True
        Me.button_save.Size = New System.Drawing.Size(78, 39)
        Me.button_save.Text = "SAVE"
        '
        'mse_submain_KeySubMacro_CSGO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Mse_control_Keybinding_submacros1)
        Me.Controls.Add(Me.Mse_control_Keybinding_ski1)
        Me.Controls.Add(Me.Mse_control_Keybinding_extra1)
        Me.Controls.Add(Me.Mse_control_Keybinding_extra21)
        Me.Controls.Add(Me.button_save)
        Me.DoubleBuffered = True
        Me.Name = "mse_submain_KeySubMacro_CSGO"
        Me.Size = New System.Drawing.Size(950, 540)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Mse_control_Keybinding_submacros1 As DORMELIO.mse_control_Keybinding_submacros_CSGO
    Friend WithEvents Mse_control_Keybinding_ski1 As DORMELIO.mse_control_Keybinding_ski_CSGO
    Friend WithEvents Mse_control_Keybinding_extra1 As DORMELIO.mse_control_Keybinding_extra_CSGO
    Friend WithEvents Mse_control_Keybinding_extra21 As DORMELIO.mse_control_Keybinding_extra2_CSGO
    Friend WithEvents button_save As DORMELIO.mseLabel
End Class
