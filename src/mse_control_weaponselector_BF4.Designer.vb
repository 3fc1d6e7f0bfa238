<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_weaponselector_BF4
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
        Me.Primary_Macro = New DORMELIO.mseLabel()
        Me.Secondary_Macro = New DORMELIO.mseLabel()
        Me.lbl_selectedweapon_title = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'Primary_Macro
        '
        Me.Primary_Macro.BackColor = System.Drawing.Color.Transparent
        Me.Primary_Macro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Primary_Macro.Font = New System.Drawing.Font("Vermin Vibes", 14.0!)
        Me.Primary_Macro.ForeColor = System.Drawing.Color.White
        Me.Primary_Macro.GlowColor = System.Drawing.Color.DarkRed
        Me.Primary_Macro.Location = New System.Drawing.Point(6, 43)
        Me.Primary_Macro.Name = "Primary_Macro"
        Me.Primary_Macro.ShadowColor = System.Drawing.Color.Black
        Me.Primary_Macro.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.Primary_Macro.ShadowState = True
        Me.Primary_Macro.Size = New System.Drawing.Size(180, 25)
        Me.Primary_Macro.TabIndex = 192
        Me.Primary_Macro.Text = "Primary"
        '
        'Secondary_Macro
        '
        Me.Secondary_Macro.BackColor = System.Drawing.Color.Transparent
        Me.Secondary_Macro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Secondary_Macro.Font = New System.Drawing.Font("Vermin Vibes", 10.0!)
        Me.Secondary_Macro.ForeColor = System.Drawing.Color.White
        Me.Secondary_Macro.Glow = 9
        Me.Secondary_Macro.GlowColor = System.Drawing.Color.RoyalBlue
        Me.Secondary_Macro.Location = New System.Drawing.Point(6, 78)
        Me.Secondary_Macro.Name = "Secondary_Macro"
        Me.Secondary_Macro.ShadowColor = System.Drawing.Color.Black
        Me.Secondary_Macro.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.Secondary_Macro.ShadowState = True
        Me.Secondary_Macro.Size = New System.Drawing.Size(180, 25)
        Me.Secondary_Macro.TabIndex = 190
        Me.Secondary_Macro.Text = "Secondary"
        '
        'lbl_selectedweapon_title
        '
        Me.lbl_selectedweapon_title.BackColor = System.Drawing.Color.Transparent
        Me.lbl_selectedweapon_title.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_selectedweapon_title.Font = New System.Drawing.Font("Vermin Vibes", 12.0!)
        Me.lbl_selectedweapon_title.ForeColor = System.Drawing.Color.White
        Me.lbl_selectedweapon_title.Glow = 6
        Me.lbl_selectedweapon_title.GlowColor = System.Drawing.Color.Gold
        Me.lbl_selectedweapon_title.Location = New System.Drawing.Point(6, 13)
        Me.lbl_selectedweapon_title.Name = "lbl_selectedweapon_title"
        Me.lbl_selectedweapon_title.ShadowColor = System.Drawing.Color.Black
        Me.lbl_selectedweapon_title.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_selectedweapon_title.ShadowState = True
        Me.lbl_selectedweapon_title.Size = New System.Drawing.Size(180, 25)
        Me.lbl_selectedweapon_title.TabIndex = 191
        Me.lbl_selectedweapon_title.Text = "Selected Weapon"
        '
        'mse_control_weaponselector_BF4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.Primary_Macro)
        Me.Controls.Add(Me.Secondary_Macro)
        Me.Controls.Add(Me.lbl_selectedweapon_title)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_weaponselector_BF4"
        Me.Size = New System.Drawing.Size(200, 130)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Primary_Macro As DORMELIO.mseLabel
    Friend WithEvents Secondary_Macro As DORMELIO.mseLabel
    Friend WithEvents lbl_selectedweapon_title As DORMELIO.mseLabel

End Class
