<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_main_subscription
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
        Me.Mse_control_Logo1 = New DORMELIO.mse_control_Logo()
        Me.SuspendLayout()
        '
        'Mse_control_Logo1
        '
        Me.Mse_control_Logo1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_Logo1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mse_control_Logo1.Location = New System.Drawing.Point(285, 102)
        Me.Mse_control_Logo1.LogoImage = Mse_LocalDB.mse_Logo.MSE
        Me.Mse_control_Logo1.Name = "Mse_control_Logo1"
        Me.Mse_control_Logo1.Opacity = 1!
        Me.Mse_control_Logo1.Size = New System.Drawing.Size(231, 73)
        Me.Mse_control_Logo1.TabIndex = 0
        '
        'mse_main_devices
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.Mse_control_Logo1)
        Me.DoubleBuffered = True
        Me.Name = "mse_main_devices"
        Me.Size = New System.Drawing.Size(950, 540)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Mse_control_Logo1 As mse_control_Logo
End Class
