<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_LoginRequest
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
        Me.lblTimeElapsed = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.mse_username = New DORMELIO.mseLabel()
        Me.mse_password = New DORMELIO.mseLabel()
        Me.mse_rememberME = New DORMELIO.mseLabel()
        Me.mse_login_button = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'lblTimeElapsed
        '
        Me.lblTimeElapsed.BackColor = System.Drawing.Color.Transparent
        Me.lblTimeElapsed.Font = New System.Drawing.Font("Verdana", 6.0!)
        Me.lblTimeElapsed.ForeColor = System.Drawing.Color.White
        Me.lblTimeElapsed.Location = New System.Drawing.Point(113, 148)
        Me.lblTimeElapsed.Name = "lblTimeElapsed"
        Me.lblTimeElapsed.Size = New System.Drawing.Size(60, 10)
        Me.lblTimeElapsed.TabIndex = 24
        Me.lblTimeElapsed.Text = "0 ms"
        Me.lblTimeElapsed.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblTimeElapsed.Visible = False
        '
        'txtUserName
        '
        Me.txtUserName.BackColor = System.Drawing.Color.Black
        Me.txtUserName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUserName.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtUserName.Location = New System.Drawing.Point(30, 39)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(212, 20)
        Me.txtUserName.TabIndex = 1
        Me.txtUserName.Tag = ""
        Me.txtUserName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPassword
        '
        Me.txtPassword.BackColor = System.Drawing.Color.Black
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPassword.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.ForeColor = System.Drawing.Color.White
        Me.txtPassword.Location = New System.Drawing.Point(30, 95)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(212, 20)
        Me.txtPassword.TabIndex = 3
        Me.txtPassword.Tag = ""
        Me.txtPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'mse_username
        '
        Me.mse_username.CheckedColor = System.Drawing.Color.DodgerBlue
        Me.mse_username.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mse_username.ForeColor = System.Drawing.Color.Snow
        Me.mse_username.GlowColor = System.Drawing.Color.RoyalBlue
        Me.mse_username.Location = New System.Drawing.Point(27, 14)
        Me.mse_username.Name = "mse_username"
        Me.mse_username.ShadowColor = System.Drawing.Color.Black
        Me.mse_username.ShadowState = True
        Me.mse_username.Size = New System.Drawing.Size(138, 24)
        Me.mse_username.TabIndex = 0
        Me.mse_username.Text = "Email/Username"
        Me.mse_username.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mse_password
        '
        Me.mse_password.CheckedColor = System.Drawing.Color.LightSkyBlue
        Me.mse_password.CheckedType = DORMELIO.mseLabel.eCheckedType.Check
        Me.mse_password.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mse_password.ForeColor = System.Drawing.Color.Snow
        Me.mse_password.GlowColor = System.Drawing.Color.RoyalBlue
        Me.mse_password.Location = New System.Drawing.Point(27, 70)
        Me.mse_password.Name = "mse_password"
        Me.mse_password.ShadowColor = System.Drawing.Color.Black
        Me.mse_password.ShadowState = True
        Me.mse_password.Size = New System.Drawing.Size(84, 24)
        Me.mse_password.TabIndex = 2
        Me.mse_password.Text = "Password"
        Me.mse_password.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mse_rememberME
        '
        Me.mse_rememberME.CheckedColor = System.Drawing.Color.Snow
        Me.mse_rememberME.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mse_rememberME.Font = New System.Drawing.Font("Vermin Vibes", 9.0!)
        Me.mse_rememberME.ForeColor = System.Drawing.Color.AliceBlue
        Me.mse_rememberME.Glow = 12
        Me.mse_rememberME.GlowState = False
        Me.mse_rememberME.Location = New System.Drawing.Point(28, 124)
        Me.mse_rememberME.MouseOverColor = System.Drawing.Color.RoyalBlue
        Me.mse_rememberME.MouseOverForeColor = System.Drawing.Color.Snow
        Me.mse_rememberME.Name = "mse_rememberME"
        Me.mse_rememberME.ShadowColor = System.Drawing.Color.Black
        Me.mse_rememberME.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mse_rememberME.ShadowState = True
        Me.mse_rememberME.Size = New System.Drawing.Size(72, 28)
        Me.mse_rememberME.TabIndex = 4
        Me.mse_rememberME.Text = "remember me"
        Me.mse_rememberME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mse_login_button
        '
        Me.mse_login_button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mse_login_button.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mse_login_button.ForeColor = System.Drawing.Color.AliceBlue
        Me.mse_login_button.Location = New System.Drawing.Point(172, 142)
        Me.mse_login_button.MouseOver = True
        Me.mse_login_button.MouseOverColor = System.Drawing.Color.RoyalBlue
        Me.mse_login_button.MouseOverForeColor = System.Drawing.Color.Snow
        Me.mse_login_button.Name = "mse_login_button"
        Me.mse_login_button.ShadowColor = System.Drawing.Color.Black
        Me.mse_login_button.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.mse_login_button.ShadowState = True
        Me.mse_login_button.Size = New System.Drawing.Size(70, 21)
        Me.mse_login_button.TabIndex = 5
        Me.mse_login_button.Text = "Login"
        '
        'mse_control_LoginRequest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.mse_username)
        Me.Controls.Add(Me.mse_password)
        Me.Controls.Add(Me.mse_rememberME)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.mse_login_button)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.lblTimeElapsed)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_LoginRequest"
        Me.Size = New System.Drawing.Size(269, 175)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents mse_username As mseLabel
    Friend WithEvents mse_password As mseLabel
    Friend WithEvents mse_rememberME As mseLabel
    Friend WithEvents mse_login_button As mseLabel
    Friend WithEvents lblTimeElapsed As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
End Class
