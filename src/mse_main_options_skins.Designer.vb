<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_main_options_skins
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
        Me.CornerTL = New System.Windows.Forms.PictureBox()
        Me.MetalTop = New System.Windows.Forms.PictureBox()
        Me.highlight = New System.Windows.Forms.PictureBox()
        Me.lightColor_value = New DORMELIO.mse_numeric_colorpicker()
        Me.topArrow = New DORMELIO.mse_control_arrow()
        Me.skinGold = New DORMELIO.mse_skin_select()
        Me.skinWood = New DORMELIO.mse_skin_select()
        Me.skinVip = New DORMELIO.mse_skin_select()
        Me.skinMetal = New DORMELIO.mse_skin_select()
        Me.skinCustom = New DORMELIO.mse_skin_select()
        Me.skinSilver = New DORMELIO.mse_skin_select()
        Me.lblCorners = New DORMELIO.mseLabel()
        Me.lblArrows = New DORMELIO.mseLabel()
        Me.lblLedColor = New DORMELIO.mseLabel()
        Me.lblMetals = New DORMELIO.mseLabel()
        Me.lblcolor = New DORMELIO.mseLabel()
        Me.lblrandomizecolor = New DORMELIO.mseLabel()
        Me.lblSelectyour = New DORMELIO.mseLabel()
        Me.lblrandomizeskin = New DORMELIO.mseLabel()
        Me.randomizecolor_value = New DORMELIO.mseLabel()
        Me.skinCustomSelector = New DORMELIO.mse_skincustom_selector()
        Me.randomizeskin_value = New DORMELIO.mseLabel()
        Me.button_save = New DORMELIO.mseLabel()
        Me.lblCustom = New DORMELIO.mseLabel()
        Me.lblLed = New DORMELIO.mseLabel()
        Me.lblPreview = New DORMELIO.mseLabel()
        Me.lblSkin = New DORMELIO.mseLabel()
        CType(Me.CornerTL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MetalTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.highlight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CornerTL
        '
        Me.CornerTL.Location = New System.Drawing.Point(560, 455)
        Me.CornerTL.Name = "CornerTL"
        Me.CornerTL.Size = New System.Drawing.Size(38, 37)
        Me.CornerTL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.CornerTL.TabIndex = 107
        Me.CornerTL.TabStop = False
        '
        'MetalTop
        '
        Me.MetalTop.Location = New System.Drawing.Point(186, 455)
        Me.MetalTop.Name = "MetalTop"
        Me.MetalTop.Size = New System.Drawing.Size(141, 37)
        Me.MetalTop.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.MetalTop.TabIndex = 112
        Me.MetalTop.TabStop = False
        '
        'highlight
        '
        Me.highlight.Location = New System.Drawing.Point(682, 468)
        Me.highlight.Name = "highlight"
        Me.highlight.Size = New System.Drawing.Size(134, 10)
        Me.highlight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.highlight.TabIndex = 110
        Me.highlight.TabStop = False
        '
        'lightColor_value
        '
        Me.lightColor_value.BackColor = System.Drawing.Color.Transparent
        Me.lightColor_value.Location = New System.Drawing.Point(155, 359)
        Me.lightColor_value.maxSize = 180
        Me.lightColor_value.minSize = -180
        Me.lightColor_value.Name = "lightColor_value"
        Me.lightColor_value.numericValue = 0
        Me.lightColor_value.Size = New System.Drawing.Size(145, 40)
        Me.lightColor_value.TabIndex = 115
        '
        'topArrow
        '
        Me.topArrow.ArrowSound = True
        Me.topArrow.BackColor = System.Drawing.Color.Transparent
        Me.topArrow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.topArrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.topArrow.Location = New System.Drawing.Point(400, 449)
        Me.topArrow.Name = "topArrow"
        Me.topArrow.Opacity = 1.0!
        Me.topArrow.Orientation = Mse_LocalDB.mse_Orientation.Top
        Me.topArrow.Size = New System.Drawing.Size(48, 48)
        Me.topArrow.TabIndex = 114
        '
        'skinGold
        '
        Me.skinGold.BackColor = System.Drawing.Color.Transparent
        Me.skinGold.Cursor = System.Windows.Forms.Cursors.Hand
        Me.skinGold.isSelected = False
        Me.skinGold.Location = New System.Drawing.Point(565, 17)
        Me.skinGold.mseSubscription = 3
        Me.skinGold.Name = "skinGold"
        Me.skinGold.Size = New System.Drawing.Size(96, 57)
        Me.skinGold.skinLightColor = 0
        Me.skinGold.TabIndex = 100
        '
        'skinWood
        '
        Me.skinWood.BackColor = System.Drawing.Color.Transparent
        Me.skinWood.Cursor = System.Windows.Forms.Cursors.Hand
        Me.skinWood.isSelected = False
        Me.skinWood.Location = New System.Drawing.Point(165, 17)
        Me.skinWood.mseSubscription = 0
        Me.skinWood.Name = "skinWood"
        Me.skinWood.Size = New System.Drawing.Size(96, 57)
        Me.skinWood.skinLightColor = 0
        Me.skinWood.TabIndex = 100
        '
        'skinVip
        '
        Me.skinVip.BackColor = System.Drawing.Color.Transparent
        Me.skinVip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.skinVip.isSelected = False
        Me.skinVip.Location = New System.Drawing.Point(829, 17)
        Me.skinVip.mseSubscription = 4
        Me.skinVip.Name = "skinVip"
        Me.skinVip.Size = New System.Drawing.Size(96, 57)
        Me.skinVip.skinLightColor = 0
        Me.skinVip.TabIndex = 100
        '
        'skinMetal
        '
        Me.skinMetal.BackColor = System.Drawing.Color.Transparent
        Me.skinMetal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.skinMetal.isSelected = False
        Me.skinMetal.Location = New System.Drawing.Point(297, 17)
        Me.skinMetal.mseSubscription = 1
        Me.skinMetal.Name = "skinMetal"
        Me.skinMetal.Size = New System.Drawing.Size(96, 57)
        Me.skinMetal.skinLightColor = 0
        Me.skinMetal.TabIndex = 100
        '
        'skinCustom
        '
        Me.skinCustom.BackColor = System.Drawing.Color.Transparent
        Me.skinCustom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.skinCustom.isSelected = False
        Me.skinCustom.Location = New System.Drawing.Point(697, 17)
        Me.skinCustom.mseSubscription = 5
        Me.skinCustom.Name = "skinCustom"
        Me.skinCustom.Size = New System.Drawing.Size(96, 57)
        Me.skinCustom.skinLightColor = 0
        Me.skinCustom.TabIndex = 100
        '
        'skinSilver
        '
        Me.skinSilver.BackColor = System.Drawing.Color.Transparent
        Me.skinSilver.Cursor = System.Windows.Forms.Cursors.Hand
        Me.skinSilver.isSelected = False
        Me.skinSilver.Location = New System.Drawing.Point(429, 17)
        Me.skinSilver.mseSubscription = 2
        Me.skinSilver.Name = "skinSilver"
        Me.skinSilver.Size = New System.Drawing.Size(96, 57)
        Me.skinSilver.skinLightColor = 0
        Me.skinSilver.TabIndex = 100
        '
        'lblCorners
        '
        Me.lblCorners.BackColor = System.Drawing.Color.Transparent
        Me.lblCorners.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCorners.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lblCorners.ForeColor = System.Drawing.Color.White
        Me.lblCorners.Glow = 9
        Me.lblCorners.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblCorners.Location = New System.Drawing.Point(532, 500)
        Me.lblCorners.Name = "lblCorners"
        Me.lblCorners.ShadowColor = System.Drawing.Color.Black
        Me.lblCorners.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblCorners.ShadowState = True
        Me.lblCorners.Size = New System.Drawing.Size(95, 30)
        Me.lblCorners.TabIndex = 99
        Me.lblCorners.Text = "Corners"
        '
        'lblArrows
        '
        Me.lblArrows.BackColor = System.Drawing.Color.Transparent
        Me.lblArrows.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblArrows.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lblArrows.ForeColor = System.Drawing.Color.White
        Me.lblArrows.Glow = 9
        Me.lblArrows.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblArrows.Location = New System.Drawing.Point(380, 500)
        Me.lblArrows.Name = "lblArrows"
        Me.lblArrows.ShadowColor = System.Drawing.Color.Black
        Me.lblArrows.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblArrows.ShadowState = True
        Me.lblArrows.Size = New System.Drawing.Size(88, 30)
        Me.lblArrows.TabIndex = 99
        Me.lblArrows.Text = "Arrows"
        '
        'lblLedColor
        '
        Me.lblLedColor.BackColor = System.Drawing.Color.Transparent
        Me.lblLedColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLedColor.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lblLedColor.ForeColor = System.Drawing.Color.White
        Me.lblLedColor.Glow = 9
        Me.lblLedColor.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblLedColor.Location = New System.Drawing.Point(682, 507)
        Me.lblLedColor.Name = "lblLedColor"
        Me.lblLedColor.ShadowColor = System.Drawing.Color.Black
        Me.lblLedColor.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblLedColor.ShadowState = True
        Me.lblLedColor.Size = New System.Drawing.Size(134, 16)
        Me.lblLedColor.TabIndex = 99
        Me.lblLedColor.Text = "Led Color"
        '
        'lblMetals
        '
        Me.lblMetals.BackColor = System.Drawing.Color.Transparent
        Me.lblMetals.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMetals.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lblMetals.ForeColor = System.Drawing.Color.White
        Me.lblMetals.Glow = 9
        Me.lblMetals.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblMetals.Location = New System.Drawing.Point(189, 500)
        Me.lblMetals.Name = "lblMetals"
        Me.lblMetals.ShadowColor = System.Drawing.Color.Black
        Me.lblMetals.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblMetals.ShadowState = True
        Me.lblMetals.Size = New System.Drawing.Size(134, 30)
        Me.lblMetals.TabIndex = 99
        Me.lblMetals.Text = "Metals"
        '
        'lblcolor
        '
        Me.lblcolor.BackColor = System.Drawing.Color.Transparent
        Me.lblcolor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblcolor.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lblcolor.ForeColor = System.Drawing.Color.White
        Me.lblcolor.Glow = 9
        Me.lblcolor.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblcolor.Location = New System.Drawing.Point(27, 364)
        Me.lblcolor.Name = "lblcolor"
        Me.lblcolor.ShadowColor = System.Drawing.Color.Black
        Me.lblcolor.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblcolor.ShadowState = True
        Me.lblcolor.Size = New System.Drawing.Size(60, 30)
        Me.lblcolor.TabIndex = 99
        Me.lblcolor.Text = "Color"
        Me.lblcolor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblrandomizecolor
        '
        Me.lblrandomizecolor.BackColor = System.Drawing.Color.Transparent
        Me.lblrandomizecolor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblrandomizecolor.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lblrandomizecolor.ForeColor = System.Drawing.Color.White
        Me.lblrandomizecolor.Glow = 9
        Me.lblrandomizecolor.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblrandomizecolor.Location = New System.Drawing.Point(27, 394)
        Me.lblrandomizecolor.Name = "lblrandomizecolor"
        Me.lblrandomizecolor.ShadowColor = System.Drawing.Color.Black
        Me.lblrandomizecolor.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblrandomizecolor.ShadowState = True
        Me.lblrandomizecolor.Size = New System.Drawing.Size(122, 30)
        Me.lblrandomizecolor.TabIndex = 99
        Me.lblrandomizecolor.Text = "Randomize Color"
        Me.lblrandomizecolor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSelectyour
        '
        Me.lblSelectyour.BackColor = System.Drawing.Color.Transparent
        Me.lblSelectyour.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSelectyour.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lblSelectyour.ForeColor = System.Drawing.Color.White
        Me.lblSelectyour.Glow = 9
        Me.lblSelectyour.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblSelectyour.Location = New System.Drawing.Point(27, 47)
        Me.lblSelectyour.Name = "lblSelectyour"
        Me.lblSelectyour.ShadowColor = System.Drawing.Color.Black
        Me.lblSelectyour.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblSelectyour.ShadowState = True
        Me.lblSelectyour.Size = New System.Drawing.Size(108, 27)
        Me.lblSelectyour.TabIndex = 99
        Me.lblSelectyour.Text = "Select your"
        Me.lblSelectyour.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblrandomizeskin
        '
        Me.lblrandomizeskin.BackColor = System.Drawing.Color.Transparent
        Me.lblrandomizeskin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblrandomizeskin.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.lblrandomizeskin.ForeColor = System.Drawing.Color.White
        Me.lblrandomizeskin.Glow = 9
        Me.lblrandomizeskin.GlowColor = System.Drawing.Color.RoyalBlue
        Me.lblrandomizeskin.Location = New System.Drawing.Point(27, 183)
        Me.lblrandomizeskin.Name = "lblrandomizeskin"
        Me.lblrandomizeskin.ShadowColor = System.Drawing.Color.Black
        Me.lblrandomizeskin.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblrandomizeskin.ShadowState = True
        Me.lblrandomizeskin.Size = New System.Drawing.Size(108, 30)
        Me.lblrandomizeskin.TabIndex = 99
        Me.lblrandomizeskin.Text = "Randomize Skin"
        Me.lblrandomizeskin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'randomizecolor_value
        '
        Me.randomizecolor_value.BackColor = System.Drawing.Color.Transparent
        Me.randomizecolor_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.randomizecolor_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.randomizecolor_value.ForeColor = System.Drawing.Color.White
        Me.randomizecolor_value.Glow = 9
        Me.randomizecolor_value.GlowColor = System.Drawing.Color.DarkRed
        Me.randomizecolor_value.Location = New System.Drawing.Point(155, 394)
        Me.randomizecolor_value.Name = "randomizecolor_value"
        Me.randomizecolor_value.ShadowColor = System.Drawing.Color.Black
        Me.randomizecolor_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.randomizecolor_value.ShadowState = True
        Me.randomizecolor_value.Size = New System.Drawing.Size(105, 30)
        Me.randomizecolor_value.TabIndex = 97
        Me.randomizecolor_value.Text = "false"
        '
        'skinCustomSelector
        '
        Me.skinCustomSelector.BackColor = System.Drawing.Color.Transparent
        Me.skinCustomSelector.isEnabled = True
        Me.skinCustomSelector.Location = New System.Drawing.Point(270, 115)
        Me.skinCustomSelector.Name = "skinCustomSelector"
        Me.skinCustomSelector.Size = New System.Drawing.Size(666, 217)
        Me.skinCustomSelector.skinLightColor = 0
        Me.skinCustomSelector.skinXValue = 0
        Me.skinCustomSelector.skinYValue = 1
        Me.skinCustomSelector.TabIndex = 98
        '
        'randomizeskin_value
        '
        Me.randomizeskin_value.BackColor = System.Drawing.Color.Transparent
        Me.randomizeskin_value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.randomizeskin_value.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.randomizeskin_value.ForeColor = System.Drawing.Color.White
        Me.randomizeskin_value.Glow = 9
        Me.randomizeskin_value.GlowColor = System.Drawing.Color.DarkRed
        Me.randomizeskin_value.Location = New System.Drawing.Point(155, 183)
        Me.randomizeskin_value.Name = "randomizeskin_value"
        Me.randomizeskin_value.ShadowColor = System.Drawing.Color.Black
        Me.randomizeskin_value.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.randomizeskin_value.ShadowState = True
        Me.randomizeskin_value.Size = New System.Drawing.Size(105, 30)
        Me.randomizeskin_value.TabIndex = 97
        Me.randomizeskin_value.Text = "false"
        '
        'button_save
        '
        Me.button_save.BackColor = System.Drawing.Color.Transparent
        Me.button_save.Cursor = System.Windows.Forms.Cursors.Hand
        Me.button_save.Font = New System.Drawing.Font("Vermin Vibes", 20.0!)
        Me.button_save.ForeColor = System.Drawing.Color.White
        Me.button_save.Glow = 12
        Me.button_save.GlowColor = System.Drawing.Color.DarkRed
        Me.button_save.Location = New System.Drawing.Point(854, 481)
        Me.button_save.Name = "button_save"
        Me.button_save.ShadowColor = System.Drawing.Color.Black
        Me.button_save.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.button_save.ShadowState = True
        Me.button_save.Size = New System.Drawing.Size(93, 44)
        Me.button_save.TabIndex = 91
        Me.button_save.Text = "apply"
        Me.button_save.Visible = False
        '
        'lblCustom
        '
        Me.lblCustom.BackColor = System.Drawing.Color.Transparent
        Me.lblCustom.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustom.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblCustom.ForeColor = System.Drawing.Color.White
        Me.lblCustom.GlowColor = System.Drawing.Color.Olive
        Me.lblCustom.Location = New System.Drawing.Point(26, 144)
        Me.lblCustom.Name = "lblCustom"
        Me.lblCustom.ShadowColor = System.Drawing.Color.Black
        Me.lblCustom.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblCustom.ShadowState = True
        Me.lblCustom.Size = New System.Drawing.Size(87, 30)
        Me.lblCustom.TabIndex = 90
        Me.lblCustom.Text = "Custom"
        Me.lblCustom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLed
        '
        Me.lblLed.BackColor = System.Drawing.Color.Transparent
        Me.lblLed.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLed.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblLed.ForeColor = System.Drawing.Color.White
        Me.lblLed.GlowColor = System.Drawing.Color.Olive
        Me.lblLed.Location = New System.Drawing.Point(26, 326)
        Me.lblLed.Name = "lblLed"
        Me.lblLed.ShadowColor = System.Drawing.Color.Black
        Me.lblLed.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblLed.ShadowState = True
        Me.lblLed.Size = New System.Drawing.Size(74, 30)
        Me.lblLed.TabIndex = 90
        Me.lblLed.Text = "Led"
        Me.lblLed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPreview
        '
        Me.lblPreview.BackColor = System.Drawing.Color.Transparent
        Me.lblPreview.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPreview.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblPreview.ForeColor = System.Drawing.Color.White
        Me.lblPreview.GlowColor = System.Drawing.Color.Olive
        Me.lblPreview.Location = New System.Drawing.Point(26, 449)
        Me.lblPreview.Name = "lblPreview"
        Me.lblPreview.ShadowColor = System.Drawing.Color.Black
        Me.lblPreview.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblPreview.ShadowState = True
        Me.lblPreview.Size = New System.Drawing.Size(87, 30)
        Me.lblPreview.TabIndex = 90
        Me.lblPreview.Text = "Preview"
        Me.lblPreview.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSkin
        '
        Me.lblSkin.BackColor = System.Drawing.Color.Transparent
        Me.lblSkin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSkin.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.lblSkin.ForeColor = System.Drawing.Color.White
        Me.lblSkin.GlowColor = System.Drawing.Color.Olive
        Me.lblSkin.Location = New System.Drawing.Point(26, 17)
        Me.lblSkin.Name = "lblSkin"
        Me.lblSkin.ShadowColor = System.Drawing.Color.Black
        Me.lblSkin.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lblSkin.ShadowState = True
        Me.lblSkin.Size = New System.Drawing.Size(102, 30)
        Me.lblSkin.TabIndex = 90
        Me.lblSkin.Text = "Skin"
        Me.lblSkin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mse_main_options_skins
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.lightColor_value)
        Me.Controls.Add(Me.topArrow)
        Me.Controls.Add(Me.CornerTL)
        Me.Controls.Add(Me.highlight)
        Me.Controls.Add(Me.MetalTop)
        Me.Controls.Add(Me.skinGold)
        Me.Controls.Add(Me.skinWood)
        Me.Controls.Add(Me.skinVip)
        Me.Controls.Add(Me.skinMetal)
        Me.Controls.Add(Me.skinCustom)
        Me.Controls.Add(Me.skinSilver)
        Me.Controls.Add(Me.lblCorners)
        Me.Controls.Add(Me.lblArrows)
        Me.Controls.Add(Me.lblLedColor)
        Me.Controls.Add(Me.lblMetals)
        Me.Controls.Add(Me.lblcolor)
        Me.Controls.Add(Me.lblrandomizecolor)
        Me.Controls.Add(Me.lblSelectyour)
        Me.Controls.Add(Me.lblrandomizeskin)
        Me.Controls.Add(Me.randomizecolor_value)
        Me.Controls.Add(Me.skinCustomSelector)
        Me.Controls.Add(Me.randomizeskin_value)
        Me.Controls.Add(Me.button_save)
        Me.Controls.Add(Me.lblCustom)
        Me.Controls.Add(Me.lblLed)
        Me.Controls.Add(Me.lblPreview)
        Me.Controls.Add(Me.lblSkin)
        Me.DoubleBuffered = True
        Me.Name = "mse_main_options_skins"
        Me.Size = New System.Drawing.Size(950, 540)
        CType(Me.CornerTL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MetalTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.highlight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents button_save As mseLabel
    Friend WithEvents lblSkin As mseLabel
    Friend WithEvents lblCustom As mseLabel
    Friend WithEvents skinCustomSelector As mse_skincustom_selector
    Friend WithEvents lblrandomizeskin As mseLabel
    Friend WithEvents lblPreview As mseLabel
    Friend WithEvents skinSilver As mse_skin_select
    Friend WithEvents skinMetal As mse_skin_select
    Friend WithEvents skinWood As mse_skin_select
    Friend WithEvents skinCustom As mse_skin_select
    Friend WithEvents skinVip As mse_skin_select
    Friend WithEvents skinGold As mse_skin_select
    Friend WithEvents CornerTL As System.Windows.Forms.PictureBox
    Friend WithEvents MetalTop As System.Windows.Forms.PictureBox
    Friend WithEvents lblLed As mseLabel
    Friend WithEvents highlight As System.Windows.Forms.PictureBox
    Friend WithEvents lblMetals As mseLabel
    Friend WithEvents lblArrows As mseLabel
    Friend WithEvents lblCorners As mseLabel
    Friend WithEvents lblLedColor As mseLabel
    Friend WithEvents lblcolor As mseLabel
    Friend WithEvents randomizeskin_value As mseLabel
    Friend WithEvents randomizecolor_value As mseLabel
    Friend WithEvents lblrandomizecolor As mseLabel
    Friend WithEvents topArrow As mse_control_arrow
    Friend WithEvents lblSelectyour As mseLabel
    Friend WithEvents lightColor_value As mse_numeric_colorpicker
End Class
