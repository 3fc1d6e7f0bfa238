Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_main_menuConfigureGame_BF4
    Inherits System.Windows.Forms.UserControl

    'Control reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TimerAnimationLight = New System.Windows.Forms.Timer(Me.components)
        Me.picHighLightMenu = New System.Windows.Forms.PictureBox()
        Me.lbl_GoLive = New DORMELIO.mseLabel()
        Me.mnuOptions = New DORMELIO.mseLabel()
        Me.mnuKeySubMacro = New DORMELIO.mseLabel()
        Me.mnuLoadout = New DORMELIO.mseLabel()
        Me.button_exit = New DORMELIO.mseLabel()
        Me.mnuKeyBinding = New DORMELIO.mseLabel()
        Me.mnuConfigure = New DORMELIO.mseLabel()
        CType(Me.picHighLightMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TimerAnimationLight
        '
        '
        'picHighLightMenu
        '
        Me.picHighLightMenu.BackColor = System.Drawing.Color.Transparent
        Me.picHighLightMenu.Location = New System.Drawing.Point(169, 36)
        Me.picHighLightMenu.Name = "picHighLightMenu"
        Me.picHighLightMenu.Size = New System.Drawing.Size(140, 5)
        Me.picHighLightMenu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picHighLightMenu.TabIndex = 52
        Me.picHighLightMenu.TabStop = False
        '
        'lbl_GoLive
        '
        Me.lbl_GoLive.BackColor = System.Drawing.Color.Transparent
        Me.lbl_GoLive.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_GoLive.Font = New System.Drawing.Font("Vermin Vibes", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_GoLive.ForeColor = System.Drawing.Color.White
        Me.lbl_GoLive.Glow = 9
        Me.lbl_GoLive.GlowColor = System.Drawing.Color.DarkRed
        Me.lbl_GoLive.Location = New System.Drawing.Point(70, 6)
        Me.lbl_GoLive.Name = "lbl_GoLive"
        Me.lbl_GoLive.ShadowColor = System.Drawing.Color.Black
        Me.lbl_GoLive.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_GoLive.ShadowState = True
        Me.lbl_GoLive.Size = New System.Drawing.Size(93, 27)
        Me.lbl_GoLive.TabIndex = 113
        Me.lbl_GoLive.Text = "Go Live!"
        Me.lbl_GoLive.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuOptions
        '
        Me.mnuOptions.BackColor = System.Drawing.Color.Transparent
        Me.mnuOptions.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuOptions.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.mnuOptions.ForeColor = System.Drawing.Color.White
        Me.mnuOptions.Glow = 9
        Me.mnuOptions.GlowColor = System.Drawing.Color.RoyalBlue
        Me.mnuOptions.Location = New System.Drawing.Point(647, 7)
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.ShadowColor = System.Drawing.Color.Black
        Me.mnuOptions.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuOptions.ShadowState = True
        Me.mnuOptions.Size = New System.Drawing.Size(107, 30)
        Me.mnuOptions.TabIndex = 58
        Me.mnuOptions.Text = "Options"
        '
        'mnuKeySubMacro
        '
        Me.mnuKeySubMacro.BackColor = System.Drawing.Color.Transparent
        Me.mnuKeySubMacro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuKeySubMacro.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.mnuKeySubMacro.ForeColor = System.Drawing.Color.White
        Me.mnuKeySubMacro.Glow = 9
        Me.mnuKeySubMacro.GlowColor = System.Drawing.Color.RoyalBlue
        Me.mnuKeySubMacro.Location = New System.Drawing.Point(339, 6)
        Me.mnuKeySubMacro.Name = "mnuKeySubMacro"
        Me.mnuKeySubMacro.ShadowColor = System.Drawing.Color.Black
        Me.mnuKeySubMacro.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuKeySubMacro.ShadowState = True
        Me.mnuKeySubMacro.Size = New System.Drawing.Size(124, 30)
        Me.mnuKeySubMacro.TabIndex = 58
        Me.mnuKeySubMacro.Text = "Sub Macros"
        '
        'mnuLoadout
        '
        Me.mnuLoadout.BackColor = System.Drawing.Color.Transparent
        Me.mnuLoadout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuLoadout.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.mnuLoadout.ForeColor = System.Drawing.Color.White
        Me.mnuLoadout.Glow = 9
        Me.mnuLoadout.GlowColor = System.Drawing.Color.Red
        Me.mnuLoadout.Location = New System.Drawing.Point(169, 6)
        Me.mnuLoadout.Name = "mnuLoadout"
        Me.mnuLoadout.ShadowColor = System.Drawing.Color.Black
        Me.mnuLoadout.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuLoadout.ShadowState = True
        Me.mnuLoadout.Size = New System.Drawing.Size(140, 30)
        Me.mnuLoadout.TabIndex = 53
        Me.mnuLoadout.Text = "Loadout"
        '
        'button_exit
        '
        Me.button_exit.BackColor = System.Drawing.Color.Transparent
        Me.button_exit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.button_exit.Font = New System.Drawing.Font("Vermin Vibes", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button_exit.ForeColor = System.Drawing.Color.White
        Me.button_exit.Glow = 9
        Me.button_exit.GlowColor = System.Drawing.Color.LightSteelBlue
        Me.button_exit.Location = New System.Drawing.Point(909, 6)
        Me.button_exit.Name = "button_exit"
        Me.button_exit.ShadowColor = System.Drawing.Color.Black
        Me.button_exit.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.button_exit.ShadowState = True
        Me.button_exit.Size = New System.Drawing.Size(47, 27)
        Me.button_exit.TabIndex = 123
        Me.button_exit.Text = "Exit"
        '
        'mnuKeyBinding
        '
        Me.mnuKeyBinding.BackColor = System.Drawing.Color.Transparent
        Me.mnuKeyBinding.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuKeyBinding.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.mnuKeyBinding.ForeColor = System.Drawing.Color.White
        Me.mnuKeyBinding.Glow = 9
        Me.mnuKeyBinding.GlowColor = System.Drawing.Color.RoyalBlue
        Me.mnuKeyBinding.Location = New System.Drawing.Point(493, 7)
        Me.mnuKeyBinding.Name = "mnuKeyBinding"
        Me.mnuKeyBinding.ShadowColor = System.Drawing.Color.Black
        Me.mnuKeyBinding.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuKeyBinding.ShadowState = True
        Me.mnuKeyBinding.Size = New System.Drawing.Size(124, 30)
        Me.mnuKeyBinding.TabIndex = 58
        Me.mnuKeyBinding.Text = "Key Bindings"
        '
        'mnuConfigure
        '
        Me.mnuConfigure.BackColor = System.Drawing.Color.Transparent
        Me.mnuConfigure.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnuConfigure.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.mnuConfigure.ForeColor = System.Drawing.Color.White
        Me.mnuConfigure.Glow = 9
        Me.mnuConfigure.GlowColor = System.Drawing.Color.RoyalBlue
        Me.mnuConfigure.Location = New System.Drawing.Point(784, 7)
        Me.mnuConfigure.Name = "mnuConfigure"
        Me.mnuConfigure.ShadowColor = System.Drawing.Color.Black
        Me.mnuConfigure.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mnuConfigure.ShadowState = True
        Me.mnuConfigure.Size = New System.Drawing.Size(107, 30)
        Me.mnuConfigure.TabIndex = 58
        Me.mnuConfigure.Text = "Configure"
        Me.mnuConfigure.Visible = False
        '
        'mse_main_menuConfigureGame_BF4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.button_exit)
        Me.Controls.Add(Me.lbl_GoLive)
        Me.Controls.Add(Me.picHighLightMenu)
        Me.Controls.Add(Me.mnuConfigure)
        Me.Controls.Add(Me.mnuOptions)
        Me.Controls.Add(Me.mnuKeyBinding)
        Me.Controls.Add(Me.mnuKeySubMacro)
        Me.Controls.Add(Me.mnuLoadout)
        Me.DoubleBuffered = True
        Me.Name = "mse_main_menuConfigureGame_BF4"
        Me.Size = New System.Drawing.Size(968, 45)
        CType(Me.picHighLightMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents mnuLoadout As DORMELIO.mseLabel
    Friend WithEvents picHighLightMenu As System.Windows.Forms.PictureBox
    Friend WithEvents TimerAnimationLight As System.Windows.Forms.Timer
    Friend WithEvents mnuKeySubMacro As mseLabel
    Friend WithEvents mnuOptions As mseLabel
    Friend WithEvents lbl_GoLive As mseLabel
    Friend WithEvents button_exit As mseLabel
    Friend WithEvents mnuKeyBinding As mseLabel
    Friend WithEvents mnuConfigure As mseLabel
End Class
