<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_Login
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
        Me.Mse_control_LoginRequest1 = New DORMELIO.mse_control_LoginRequest()
        Me.Mse_control_LoginResponse1 = New DORMELIO.mse_control_LoginResponse()
        Me.Mse_control_sound1 = New DORMELIO.mse_control_SoundButton()
        Me.Mse_control_CloseButton1 = New DORMELIO.mse_control_CloseButton()
        Me.Mse_control_MultiScreenButton1 = New DORMELIO.mse_control_MultiScreenButton()
        Me.Mse_control_MinimizeButton1 = New DORMELIO.mse_control_MinimizeButton()
        Me.SuspendLayout()
        '
        'Mse_control_LoginRequest1
        '
        Me.Mse_control_LoginRequest1.Location = New System.Drawing.Point(28, 40)
        Me.Mse_control_LoginRequest1.Name = "Mse_control_LoginRequest1"
        Me.Mse_control_LoginRequest1.Size = New System.Drawing.Size(269, 175)
        Me.Mse_control_LoginRequest1.TabIndex = 0
        '
        'Mse_control_LoginResponse1
        '
        Me.Mse_control_LoginResponse1.Location = New System.Drawing.Point(28, 40)
        Me.Mse_control_LoginResponse1.Name = "Mse_control_LoginResponse1"
        Me.Mse_control_LoginResponse1.Size = New System.Drawing.Size(269, 175)
        Me.Mse_control_LoginResponse1.TabIndex = 1
        Me.Mse_control_LoginResponse1.Visible = False
        '
        'Mse_control_sound1
        '
        Me.Mse_control_sound1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_sound1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mse_control_sound1.Location = New System.Drawing.Point(5, 5)
        Me.Mse_control_sound1.Name = "Mse_control_sound1"
        Me.Mse_control_sound1.PressedButton = True
        Me.Mse_control_sound1.Size = New System.Drawing.Size(27, 27)
        Me.Mse_control_sound1.TabIndex = 2
        '
        'Mse_control_CloseButton1
        '
        Me.Mse_control_CloseButton1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_CloseButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mse_control_CloseButton1.Location = New System.Drawing.Point(287, 3)
        Me.Mse_control_CloseButton1.Name = "Mse_control_CloseButton1"
        Me.Mse_control_CloseButton1.Size = New System.Drawing.Size(35, 35)
        Me.Mse_control_CloseButton1.TabIndex = 3
        '
        'Mse_control_MultiScreenButton1
        '
        Me.Mse_control_MultiScreenButton1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_MultiScreenButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mse_control_MultiScreenButton1.Location = New System.Drawing.Point(4, 219)
        Me.Mse_control_MultiScreenButton1.Name = "Mse_control_MultiScreenButton1"
        Me.Mse_control_MultiScreenButton1.Size = New System.Drawing.Size(27, 27)
        Me.Mse_control_MultiScreenButton1.TabIndex = 4
        '
        'Mse_control_MinimizeButton1
        '
        Me.Mse_control_MinimizeButton1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_MinimizeButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mse_control_MinimizeButton1.Location = New System.Drawing.Point(294, 219)
        Me.Mse_control_MinimizeButton1.Name = "Mse_control_MinimizeButton1"
        Me.Mse_control_MinimizeButton1.Size = New System.Drawing.Size(27, 27)
        Me.Mse_control_MinimizeButton1.TabIndex = 5
        '
        'mse_Login
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ClientSize = New System.Drawing.Size(325, 250)
        Me.Controls.Add(Me.Mse_control_LoginRequest1)
        Me.Controls.Add(Me.Mse_control_LoginResponse1)
        Me.Controls.Add(Me.Mse_control_sound1)
        Me.Controls.Add(Me.Mse_control_CloseButton1)
        Me.Controls.Add(Me.Mse_control_MultiScreenButton1)
        Me.Controls.Add(Me.Mse_control_MinimizeButton1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "mse_Login"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "mse_Login"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Mse_control_LoginRequest1 As DORMELIO.mse_control_LoginRequest
    Friend WithEvents Mse_control_LoginResponse1 As DORMELIO.mse_control_LoginResponse
    Friend WithEvents Mse_control_sound1 As DORMELIO.mse_control_SoundButton
    Friend WithEvents Mse_control_CloseButton1 As DORMELIO.mse_control_CloseButton
    Friend WithEvents Mse_control_MultiScreenButton1 As DORMELIO.mse_control_MultiScreenButton
    Friend WithEvents Mse_control_MinimizeButton1 As DORMELIO.mse_control_MinimizeButton
End Class
