<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mse_anchorTuning_Options_CSGO
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mse_anchorTuning_Options_CSGO))
        Me.TimerAnimationMain = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_Accept = New DORMELIO.mseLabel()
        Me.lbl_Cancel = New DORMELIO.mseLabel()
        Me.SuspendLayout()
        '
        'lbl_Accept
        '
        Me.lbl_Accept.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Accept.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_Accept.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Accept.ForeColor = System.Drawing.Color.White
        Me.lbl_Accept.Glow = 9
        Me.lbl_Accept.GlowColor = System.Drawing.Color.DarkGreen
        Me.lbl_Accept.Location = New System.Drawing.Point(151, 261)
        Me.lbl_Accept.Name = "lbl_Accept"
        Me.lbl_Accept.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Accept.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_Accept.ShadowState = True
        Me.lbl_Accept.Size = New System.Drawing.Size(69, 25)
        Me.lbl_Accept.TabIndex = 55
        Me.lbl_Accept.Text = "Accept"
        Me.lbl_Accept.Visible = False
        '
        'lbl_Cancel
        '
        Me.lbl_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Cancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_Cancel.Font = New System.Drawing.Font("Vermin Vibes", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Cancel.ForeColor = System.Drawing.Color.White
        Me.lbl_Cancel.Glow = 9
        Me.lbl_Cancel.GlowColor = System.Drawing.Color.Red
        Me.lbl_Cancel.Location = New System.Drawing.Point(226, 261)
        Me.lbl_Cancel.Name = "lbl_Cancel"
        Me.lbl_Cancel.ShadowColor = System.Drawing.Color.Black
        Me.lbl_Cancel.ShadowOffset = New System.Drawing.Point(6, 6)
        Me.lbl_Cancel.ShadowState = True
        Me.lbl_Cancel.Size = New System.Drawing.Size(74, 25)
        Me.lbl_Cancel.TabIndex = 56
        Me.lbl_Cancel.Text = "Cancel"
        '
        'mse_anchorTuning_Options_CSGO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Desktop
        Me.ClientSize = New System.Drawing.Size(450, 300)
        Me.Controls.Add(Me.lbl_Accept)
        Me.Controls.Add(Me.lbl_Cancel)
        Me.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "mse_anchorTuning_Options"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_Accept As DORMELIO.mseLabel
    Friend WithEvents lbl_Cancel As DORMELIO.mseLabel
    Friend WithEvents TimerAnimationMain As Timer
End Class
