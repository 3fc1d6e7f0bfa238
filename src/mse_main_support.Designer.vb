<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_main_support
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl_website = New DORMELIO.mseLabel()
        Me.lbl_youtube = New DORMELIO.mseLabel()
        Me.lbl_email = New DORMELIO.mseLabel()
        Me.link_youtube = New DORMELIO.mseLabel()
        Me.link_website = New DORMELIO.mseLabel()
        Me.link_email = New DORMELIO.mseLabel()
        Me.lbl_support = New DORMELIO.mseLabel()
        Me.lbl_manuals = New DORMELIO.mseLabel()
        Me.link_support = New DORMELIO.mseLabel()
        Me.link_manuals = New DORMELIO.mseLabel()
        Me.lbl_general = New DORMELIO.mseLabel()
        Me.link_general = New DORMELIO.mseLabel()
        Me.Mse_control_Logo1 = New DORMELIO.mse_control_Logo()
        Me.SuspendLayout()
        '
        'lbl_website
        '
        Me.lbl_website.BackColor = System.Drawing.Color.Transparent
        Me.lbl_website.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_website.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_website.ForeColor = System.Drawing.Color.White
        Me.lbl_website.GlowColor = System.Drawing.Color.Olive
        Me.lbl_website.Location = New System.Drawing.Point(56, 374)
        Me.lbl_website.Name = "lbl_website"
        Me.lbl_website.ShadowColor = System.Drawing.Color.Black
        Me.lbl_website.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_website.ShadowState = True
        Me.lbl_website.Size = New System.Drawing.Size(145, 30)
        Me.lbl_website.TabIndex = 92
        Me.lbl_website.Text = "Web Site"
        Me.lbl_website.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_youtube
        '
        Me.lbl_youtube.BackColor = System.Drawing.Color.Transparent
        Me.lbl_youtube.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_youtube.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_youtube.ForeColor = System.Drawing.Color.White
        Me.lbl_youtube.GlowColor = System.Drawing.Color.Olive
        Me.lbl_youtube.Location = New System.Drawing.Point(56, 431)
        Me.lbl_youtube.Name = "lbl_youtube"
        Me.lbl_youtube.ShadowColor = System.Drawing.Color.Black
        Me.lbl_youtube.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_youtube.ShadowState = True
        Me.lbl_youtube.Size = New System.Drawing.Size(145, 30)
        Me.lbl_youtube.TabIndex = 92
        Me.lbl_youtube.Text = "Youtube"
        Me.lbl_youtube.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_email
        '
        Me.lbl_email.BackColor = System.Drawing.Color.Transparent
        Me.lbl_email.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_email.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_email.ForeColor = System.Drawing.Color.White
        Me.lbl_email.GlowColor = System.Drawing.Color.Olive
        Me.lbl_email.Location = New System.Drawing.Point(56, 317)
        Me.lbl_email.Name = "lbl_email"
        Me.lbl_email.ShadowColor = System.Drawing.Color.Black
        Me.lbl_email.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_email.ShadowState = True
        Me.lbl_email.Size = New System.Drawing.Size(145, 30)
        Me.lbl_email.TabIndex = 92
        Me.lbl_email.Text = "Support Email"
        Me.lbl_email.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'link_youtube
        '
        Me.link_youtube.BackColor = System.Drawing.Color.Transparent
        Me.link_youtube.Cursor = System.Windows.Forms.Cursors.Hand
        Me.link_youtube.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.link_youtube.ForeColor = System.Drawing.Color.White
        Me.link_youtube.Glow = 9
        Me.link_youtube.GlowColor = System.Drawing.Color.RoyalBlue
        Me.link_youtube.Location = New System.Drawing.Point(216, 431)
        Me.link_youtube.Name = "link_youtube"
        Me.link_youtube.ShadowColor = System.Drawing.Color.Black
        Me.link_youtube.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.link_youtube.ShadowState = True
        Me.link_youtube.Size = New System.Drawing.Size(294, 30)
        Me.link_youtube.TabIndex = 91
        Me.link_youtube.Text = "Visit"
        '
        'link_website
        '
        Me.link_website.BackColor = System.Drawing.Color.Transparent
        Me.link_website.Cursor = System.Windows.Forms.Cursors.Hand
        Me.link_website.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.link_website.ForeColor = System.Drawing.Color.White
        Me.link_website.Glow = 9
        Me.link_website.GlowColor = System.Drawing.Color.RoyalBlue
        Me.link_website.Location = New System.Drawing.Point(216, 374)
        Me.link_website.Name = "link_website"
        Me.link_website.ShadowColor = System.Drawing.Color.Black
        Me.link_website.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.link_website.ShadowState = True
        Me.link_website.Size = New System.Drawing.Size(294, 30)
        Me.link_website.TabIndex = 91
        Me.link_website.Text = "http://www.teamsite.example"
        '
        'link_email
        '
        Me.link_email.BackColor = System.Drawing.Color.Transparent
        Me.link_email.Cursor = System.Windows.Forms.Cursors.Hand
        Me.link_email.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.link_email.ForeColor = System.Drawing.Color.White
        Me.link_email.Glow = 9
        Me.link_email.GlowColor = System.Drawing.Color.RoyalBlue
        Me.link_email.Location = New System.Drawing.Point(216, 317)
        Me.link_email.Name = "link_email"
        Me.link_email.ShadowColor = System.Drawing.Color.Black
        Me.link_email.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.link_email.ShadowState = True
        Me.link_email.Size = New System.Drawing.Size(294, 30)
        Me.link_email.TabIndex = 91
        Me.link_email.Text = "web@teamsite.example"
        '
        'lbl_support
        '
        Me.lbl_support.BackColor = System.Drawing.Color.Transparent
        Me.lbl_support.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_support.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_support.ForeColor = System.Drawing.Color.White
        Me.lbl_support.GlowColor = System.Drawing.Color.Olive
        Me.lbl_support.Location = New System.Drawing.Point(56, 203)
        Me.lbl_support.Name = "lbl_support"
        Me.lbl_support.ShadowColor = System.Drawing.Color.Black
        Me.lbl_support.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_support.ShadowState = True
        Me.lbl_support.Size = New System.Drawing.Size(145, 30)
        Me.lbl_support.TabIndex = 92
        Me.lbl_support.Text = "Support Forum"
        Me.lbl_support.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_manuals
        '
        Me.lbl_manuals.BackColor = System.Drawing.Color.Transparent
        Me.lbl_manuals.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_manuals.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_manuals.ForeColor = System.Drawing.Color.White
        Me.lbl_manuals.GlowColor = System.Drawing.Color.Olive
        Me.lbl_manuals.Location = New System.Drawing.Point(56, 260)
        Me.lbl_manuals.Name = "lbl_manuals"
        Me.lbl_manuals.ShadowColor = System.Drawing.Color.Black
        Me.lbl_manuals.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_manuals.ShadowState = True
        Me.lbl_manuals.Size = New System.Drawing.Size(145, 30)
        Me.lbl_manuals.TabIndex = 92
        Me.lbl_manuals.Text = "Manuals Forum"
        Me.lbl_manuals.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'link_support
        '
        Me.link_support.BackColor = System.Drawing.Color.Transparent
        Me.link_support.Cursor = System.Windows.Forms.Cursors.Hand
        Me.link_support.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.link_support.ForeColor = System.Drawing.Color.White
        Me.link_support.Glow = 9
        Me.link_support.GlowColor = System.Drawing.Color.RoyalBlue
        Me.link_support.Location = New System.Drawing.Point(216, 203)
        Me.link_support.Name = "link_support"
        Me.link_support.ShadowColor = System.Drawing.Color.Black
        Me.link_support.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.link_support.ShadowState = True
        Me.link_support.Size = New System.Drawing.Size(294, 30)
        Me.link_support.TabIndex = 91
        Me.link_support.Text = "Visit"
        '
        'link_manuals
        '
        Me.link_manuals.BackColor = System.Drawing.Color.Transparent
        Me.link_manuals.Cursor = System.Windows.Forms.Cursors.Hand
        Me.link_manuals.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.link_manuals.ForeColor = System.Drawing.Color.White
        Me.link_manuals.Glow = 9
        Me.link_manuals.GlowColor = System.Drawing.Color.RoyalBlue
        Me.link_manuals.Location = New System.Drawing.Point(216, 260)
        Me.link_manuals.Name = "link_manuals"
        Me.link_manuals.ShadowColor = System.Drawing.Color.Black
        Me.link_manuals.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.link_manuals.ShadowState = True
        Me.link_manuals.Size = New System.Drawing.Size(294, 30)
        Me.link_manuals.TabIndex = 91
        Me.link_manuals.Text = "Visit"
        '
        'lbl_general
        '
        Me.lbl_general.BackColor = System.Drawing.Color.Transparent
        Me.lbl_general.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_general.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lbl_general.ForeColor = System.Drawing.Color.White
        Me.lbl_general.GlowColor = System.Drawing.Color.Olive
        Me.lbl_general.Location = New System.Drawing.Point(56, 146)
        Me.lbl_general.Name = "lbl_general"
        Me.lbl_general.ShadowColor = System.Drawing.Color.Black
        Me.lbl_general.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_general.ShadowState = True
        Me.lbl_general.Size = New System.Drawing.Size(145, 30)
        Me.lbl_general.TabIndex = 92
        Me.lbl_general.Text = "General Forum"
        Me.lbl_general.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'link_general
        '
        Me.link_general.BackColor = System.Drawing.Color.Transparent
        Me.link_general.Cursor = System.Windows.Forms.Cursors.Hand
        Me.link_general.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.link_general.ForeColor = System.Drawing.Color.White
        Me.link_general.Glow = 9
        Me.link_general.GlowColor = System.Drawing.Color.RoyalBlue
        Me.link_general.Location = New System.Drawing.Point(216, 146)
        Me.link_general.Name = "link_general"
        Me.link_general.ShadowColor = System.Drawing.Color.Black
        Me.link_general.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.link_general.ShadowState = True
        Me.link_general.Size = New System.Drawing.Size(294, 30)
        Me.link_general.TabIndex = 91
        Me.link_general.Text = "Visit"
        '
        'Mse_control_Logo1
        '
        Me.Mse_control_Logo1.BackColor = System.Drawing.Color.Transparent
        Me.Mse_control_Logo1.clientUserSubscription = 1
        Me.Mse_control_Logo1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mse_control_Logo1.Location = New System.Drawing.Point(32, 33)
        Me.Mse_control_Logo1.LogoImage = Mse_LocalDB.mse_Logo.MSE
        Me.Mse_control_Logo1.Name = "Mse_control_Logo1"
        Me.Mse_control_Logo1.Opacity = 1.0!
        Me.Mse_control_Logo1.Size = New System.Drawing.Size(231, 73)
        Me.Mse_control_Logo1.TabIndex = 0
        '
        'mse_main_support
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.lbl_website)
        Me.Controls.Add(Me.lbl_youtube)
        Me.Controls.Add(Me.lbl_email)
        Me.Controls.Add(Me.link_youtube)
        Me.Controls.Add(Me.link_website)
        Me.Controls.Add(Me.link_email)
        Me.Controls.Add(Me.lbl_support)
        Me.Controls.Add(Me.lbl_manuals)
        Me.Controls.Add(Me.link_support)
        Me.Controls.Add(Me.link_manuals)
        Me.Controls.Add(Me.lbl_general)
        Me.Controls.Add(Me.link_general)
        Me.Controls.Add(Me.Mse_control_Logo1)
        Me.DoubleBuffered = True
        Me.Name = "mse_main_support"
        Me.Size = New System.Drawing.Size(950, 540)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Mse_control_Logo1 As DORMELIO.mse_control_Logo
    Friend WithEvents lbl_general As DORMELIO.mseLabel
    Friend WithEvents link_general As DORMELIO.mseLabel
    Friend WithEvents link_support As DORMELIO.mseLabel
    Friend WithEvents lbl_support As DORMELIO.mseLabel
    Friend WithEvents link_manuals As DORMELIO.mseLabel
    Friend WithEvents lbl_manuals As DORMELIO.mseLabel
    Friend WithEvents link_email As DORMELIO.mseLabel
    Friend WithEvents lbl_email As DORMELIO.mseLabel
    Friend WithEvents link_website As DORMELIO.mseLabel
    Friend WithEvents lbl_website As DORMELIO.mseLabel
    Friend WithEvents link_youtube As DORMELIO.mseLabel
    Friend WithEvents lbl_youtube As DORMELIO.mseLabel
End Class
