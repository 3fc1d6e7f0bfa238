<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_main_menuDevices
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
        Me.TimerAnimationLight = New System.Windows.Forms.Timer(Me.components)
        Me.mnuKeyboards = New DORMELIO.mseLabel()
        Me.mnuMice = New DORMELIO.mseLabel()
        Me.picHighLightMenu = New System.Windows.Forms.PictureBox()
        Me.mnuPad = New DORMELIO.mseLabel()
        Me.mnuController = New DORMELIO.mseLabel()
        CType(Me.picHighLightMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuKeyboards
        '
        Me.mnuKeyboards.BackColor = System.Drawing.Color.Transparent
        Me.mnuKeyboards.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuKeyboards.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.mnuKeyboards.ForeColor = System.Drawing.Color.White
        Me.mnuKeyboards.Glow = 9
        Me.mnuKeyboards.GlowColor = System.Drawing.Color.Red
        Me.mnuKeyboards.Location = New System.Drawing.Point(54, 6)
        Me.mnuKeyboards.Name = "mnuKeyboards"
        Me.mnuKeyboards.ShadowColor = System.Drawing.Color.Black
        Me.mnuKeyboards.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuKeyboards.ShadowState = True
        Me.mnuKeyboards.Size = New System.Drawing.Size(121, 30)
        Me.mnuKeyboards.TabIndex = 53
        Me.mnuKeyboards.Text = "Keyboards"
        '
        'mnuMice
        '
        Me.mnuMice.BackColor = System.Drawing.Color.Transparent
        Me.mnuMice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuMice.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.mnuMice.ForeColor = System.Drawing.Color.White
        Me.mnuMice.Glow = 9
        Me.mnuMice.GlowColor = System.Drawing.Color.RoyalBlue
        Me.mnuMice.Location = New System.Drawing.Point(327, 6)
        Me.mnuMice.Name = "mnuMice"
        Me.mnuMice.ShadowColor = System.Drawing.Color.Black
        Me.mnuMice.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuMice.ShadowState = True
        Me.mnuMice.Size = New System.Drawing.Size(67, 30)
        Me.mnuMice.TabIndex = 57
        Me.mnuMice.Text = "Mice"
        '
        'picHighLightMenu
        '
        Me.picHighLightMenu.BackColor = System.Drawing.Color.Transparent
        Me.picHighLightMenu.Location = New System.Drawing.Point(54, 36)
        Me.picHighLightMenu.Name = "picHighLightMenu"
        Me.picHighLightMenu.Size = New System.Drawing.Size(121, 5)
        Me.picHighLightMenu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picHighLightMenu.TabIndex = 52
        Me.picHighLightMenu.TabStop = False
        '
        'mnuPad
        '
        Me.mnuPad.BackColor = System.Drawing.Color.Transparent
        Me.mnuPad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuPad.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.mnuPad.ForeColor = System.Drawing.Color.White
        Me.mnuPad.Glow = 9
        Me.mnuPad.GlowColor = System.Drawing.Color.RoyalBlue
        Me.mnuPad.Location = New System.Drawing.Point(546, 7)
        Me.mnuPad.Name = "mnuPad"
        Me.mnuPad.ShadowColor = System.Drawing.Color.Black
        Me.mnuPad.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuPad.ShadowState = True
        Me.mnuPad.Size = New System.Drawing.Size(58, 30)
        Me.mnuPad.TabIndex = 57
        Me.mnuPad.Text = "Pad"
        '
        'mnuController
        '
        Me.mnuController.BackColor = System.Drawing.Color.Transparent
        Me.mnuController.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuController.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.mnuController.ForeColor = System.Drawing.Color.White
        Me.mnuController.Glow = 9
        Me.mnuController.GlowColor = System.Drawing.Color.RoyalBlue
        Me.mnuController.Location = New System.Drawing.Point(756, 7)
        Me.mnuController.Name = "mnuController"
        Me.mnuController.ShadowColor = System.Drawing.Color.Black
        Me.mnuController.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuController.ShadowState = True
        Me.mnuController.Size = New System.Drawing.Size(124, 30)
        Me.mnuController.TabIndex = 57
        Me.mnuController.Text = "Controller"
        '
        'mse_main_menuDevices
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.mnuKeyboards)
        Me.Controls.Add(Me.mnuController)
        Me.Controls.Add(Me.mnuPad)
        Me.Controls.Add(Me.mnuMice)
        Me.Controls.Add(Me.picHighLightMenu)
        Me.DoubleBuffered = True
        Me.Name = "mse_main_menuDevices"
        Me.Size = New System.Drawing.Size(968, 45)
        CType(Me.picHighLightMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents mnuKeyboards As mseLabel
    Friend WithEvents mnuMice As mseLabel
    Friend WithEvents picHighLightMenu As System.Windows.Forms.PictureBox
    Friend WithEvents TimerAnimationLight As System.Windows.Forms.Timer
    Friend WithEvents mnuPad As mseLabel
    Friend WithEvents mnuController As mseLabel
End Class
