<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_Keyboard_Live_BF3
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Mse_control_CloseButton1 = New DORMELIO.mse_control_CloseButton()
        Me.Mse_control_Keyboard1 = New DORMELIO.mse_control_Keyboard()
        Me.SuspendLayout()
        '
        'Mse_control_CloseButton1
        '
        Me.Mse_control_CloseButton1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_CloseButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mse_control_CloseButton1.Location = New System.Drawing.Point(631, 3)
        Me.Mse_control_CloseButton1.Name = "Mse_control_CloseButton1"
        Me.Mse_control_CloseButton1.Opacity = 0.5!
        Me.Mse_control_CloseButton1.PressedButton = True
        Me.Mse_control_CloseButton1.ShadowEnabled = True
        Me.Mse_control_CloseButton1.ShadowIntensity = 3
        Me.Mse_control_CloseButton1.Size = New System.Drawing.Size(28, 28)
        Me.Mse_control_CloseButton1.TabIndex = 1
        '
        'Mse_control_Keyboard1
        '
        Me.Mse_control_Keyboard1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_Keyboard1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Mse_control_Keyboard1.LayoutKeyboard = DORMELIO.Keyboard_Layout.UK
        Me.Mse_control_Keyboard1.Location = New System.Drawing.Point(30, 33)
        Me.Mse_control_Keyboard1.Manufacturer = "Generic"
        Me.Mse_control_Keyboard1.Name = "Mse_control_Keyboard1"
        Me.Mse_control_Keyboard1.Size = New System.Drawing.Size(600, 269)
        Me.Mse_control_Keyboard1.TabIndex = 0
        '
        'mse_Keyboard_Live_BF3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ClientSize = New System.Drawing.Size(660, 330)
        Me.Controls.Add(Me.Mse_control_CloseButton1)
        Me.Controls.Add(Me.Mse_control_Keyboard1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "mse_Keyboard_Live_BF3"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Mse_control_CloseButton1 As DORMELIO.mse_control_CloseButton
    Friend WithEvents Mse_control_Keyboard1 As DORMELIO.mse_control_Keyboard
End Class
