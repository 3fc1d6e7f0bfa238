<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_control_LoginResponse
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(disposing As Boolean)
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
        Me.mse_label_title = New DORMELIO.mseLabel()
        Me.mse_label_Server_Response = New DORMELIO.mseLabel()
        Me.mse_button_action = New DORMELIO.mseLabel()
        Me.mse_button_back = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'mse_label_title
        '
        Me.mse_label_title.BackColor = System.Drawing.Color.Transparent
        Me.mse_label_title.Font = New System.Drawing.Font("Vermin Vibes", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mse_label_title.ForeColor = System.Drawing.Color.White
        Me.mse_label_title.GlowColor = System.Drawing.Color.DarkGoldenrod
        Me.mse_label_title.Location = New System.Drawing.Point(12, 13)
        Me.mse_label_title.Name = "mse_label_title"
        Me.mse_label_title.ShadowColor = System.Drawing.Color.Black
        Me.mse_label_title.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mse_label_title.ShadowState = True
        Me.mse_label_title.Size = New System.Drawing.Size(244, 29)
        Me.mse_label_title.TabIndex = 43
        Me.mse_label_title.Text = "Server Message :"
        '
        'mse_label_Server_Response
        '
        Me.mse_label_Server_Response.BackColor = System.Drawing.Color.Transparent
        Me.mse_label_Server_Response.Font = New System.Drawing.Font("Vermin Vibes", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mse_label_Server_Response.ForeColor = System.Drawing.Color.White
        Me.mse_label_Server_Response.GlowColor = System.Drawing.Color.DeepSkyBlue
        Me.mse_label_Server_Response.Location = New System.Drawing.Point(15, 56)
        Me.mse_label_Server_Response.Name = "mse_label_Server_Response"
        Me.mse_label_Server_Response.ShadowColor = System.Drawing.Color.Black
        Me.mse_label_Server_Response.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mse_label_Server_Response.ShadowState = True
        Me.mse_label_Server_Response.Size = New System.Drawing.Size(239, 75)
        Me.mse_label_Server_Response.TabIndex = 44
        Me.mse_label_Server_Response.Text = "Custom Game"
        '
        'mse_button_action
        '
        Me.mse_button_action.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mse_button_action.Font = New System.Drawing.Font("Vermin Vibes", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mse_button_action.ForeColor = System.Drawing.Color.AliceBlue
        Me.mse_button_action.GlowColor = System.Drawing.Color.Red
        Me.mse_button_action.Location = New System.Drawing.Point(184, 135)
        Me.mse_button_action.MouseOver = True
        Me.mse_button_action.MouseOverColor = System.Drawing.Color.RoyalBlue
        Me.mse_button_action.MouseOverForeColor = System.Drawing.Color.Snow
        Me.mse_button_action.Name = "mse_button_action"
        Me.mse_button_action.ShadowColor = System.Drawing.Color.Black
        Me.mse_button_action.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mse_button_action.ShadowState = True
        Me.mse_button_action.Size = New System.Drawing.Size(70, 21)
        Me.mse_button_action.TabIndex = 45
        Me.mse_button_action.Text = "Action"
        '
        'mse_button_back
        '
        Me.mse_button_back.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mse_button_back.Font = New System.Drawing.Font("Vermin Vibes", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mse_button_back.ForeColor = System.Drawing.Color.AliceBlue
        Me.mse_button_back.Location = New System.Drawing.Point(15, 135)
        Me.mse_button_back.MouseOver = True
        Me.mse_button_back.MouseOverColor = System.Drawing.Color.RoyalBlue
        Me.mse_button_back.MouseOverForeColor = System.Drawing.Color.Snow
        Me.mse_button_back.Name = "mse_button_back"
        Me.mse_button_back.ShadowColor = System.Drawing.Color.Black
        Me.mse_button_back.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.mse_button_back.ShadowState = True
        Me.mse_button_back.Size = New System.Drawing.Size(70, 21)
        Me.mse_button_back.TabIndex = 45
        Me.mse_button_back.Text = "back"
        '
        'mse_control_LoginResponse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.Add(Me.mse_button_back)
        Me.Controls.Add(Me.mse_button_action)
        Me.Controls.Add(Me.mse_label_Server_Response)
        Me.Controls.Add(Me.mse_label_title)
        Me.DoubleBuffered = True
        Me.Name = "mse_control_LoginResponse"
        Me.Size = New System.Drawing.Size(269, 175)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents mse_label_title As DORMELIO.mseLabel
    Friend WithEvents mse_label_Server_Response As DORMELIO.mseLabel
    Friend WithEvents mse_button_action As DORMELIO.mseLabel
    Friend WithEvents mse_button_back As DORMELIO.mseLabel
End Class
