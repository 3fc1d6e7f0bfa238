<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class mse_main_Configure_BF1
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.TimerAnimationSelectedClass = New System.Windows.Forms.Timer(Me.components)
		Me.TimerAnimationSelectedLoadout = New System.Windows.Forms.Timer(Me.components)
		Me.Mse_container_loadouts1 = New DORMELIO.mse_container_loadouts_BF1()
		Me.Mse_control_selectedclass1 = New DORMELIO.mse_control_selectedclass_BF1()
		Me.Mse_control_selectedloadout1 = New DORMELIO.mse_control_selectedloadout_BF1()
		Me.Mse_control_classes1 = New DORMELIO.mse_control_classes_BF1()
		Me.Mse_control_Keyboard1 = New DORMELIO.mse_control_Keyboard()
		Me.SuspendLayout()
		'
		'Mse_container_loadouts1
		'
		Me.Mse_container_loadouts1.BackColor = System.Drawing.Color.Transparent
		Me.Mse_container_loadouts1.Location = New System.Drawing.Point(282, 3)
		Me.Mse_container_loadouts1.Name = "Mse_container_loadouts1"
		Me.Mse_container_loadouts1.Size = New System.Drawing.Size(655, 240)
		Me.Mse_container_loadouts1.TabIndex = 125
		'
		'Mse_control_selectedclass1
		'
		Me.Mse_control_selectedclass1.BackColor = System.Drawing.Color.Transparent
		Me.Mse_control_selectedclass1.Location = New System.Drawing.Point(10, 233)
		Me.Mse_control_selectedclass1.Name = "Mse_control_selectedclass1"
		Me.Mse_control_selectedclass1.selectedclass = Nothing
		Me.Mse_control_selectedclass1.selectedProfile = Nothing
		Me.Mse_control_selectedclass1.Size = New System.Drawing.Size(285, 170)
		Me.Mse_control_selectedclass1.TabIndex = 124
		'
		'Mse_control_selectedloadout1
		'
		Me.Mse_control_selectedloadout1.BackColor = System.Drawing.Color.Transparent
		Me.Mse_control_selectedloadout1.Location = New System.Drawing.Point(10, 406)
		Me.Mse_control_selectedloadout1.Name = "Mse_control_selectedloadout1"
		Me.Mse_control_selectedloadout1.Size = New System.Drawing.Size(285, 130)
		Me.Mse_control_selectedloadout1.TabIndex = 123
		'
		'Mse_control_classes1
		'
		Me.Mse_control_classes1.BackColor = System.Drawing.Color.Transparent
		Me.Mse_control_classes1.Location = New System.Drawing.Point(60, 0)
		Me.Mse_control_classes1.mse_classes = Nothing
		Me.Mse_control_classes1.Name = "Mse_control_classes1"
		Me.Mse_control_classes1.Size = New System.Drawing.Size(185, 230)
		Me.Mse_control_classes1.TabIndex = 120
		'
		'Mse_control_Keyboard1
		'
		Me.Mse_control_Keyboard1.BackColor = System.Drawing.Color.Transparent
		Me.Mse_control_Keyboard1.gameid = 0
		Me.Mse_control_Keyboard1.HighLightedKey = Nothing
		Me.Mse_control_Keyboard1.LayoutKeyboard = DORMELIO.Keyboard_Layout.UK
		Me.Mse_control_Keyboard1.Location = New System.Drawing.Point(316, 249)
		Me.Mse_control_Keyboard1.Manufacturer = "Generic"
		Me.Mse_control_Keyboard1.mseKeyboards = Nothing
		Me.Mse_control_Keyboard1.Name = "Mse_control_Keyboard1"
		Me.Mse_control_Keyboard1.Size = New System.Drawing.Size(600, 269)
		Me.Mse_control_Keyboard1.skinLightColor = 0
		Me.Mse_control_Keyboard1.TabIndex = 1
		'
		'mse_main_Configure_BF1
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
		Me.Controls.Add(Me.Mse_container_loadouts1)
		Me.Controls.Add(Me.Mse_control_selectedclass1)
		Me.Controls.Add(Me.Mse_control_selectedloadout1)
		Me.Controls.Add(Me.Mse_control_classes1)
		Me.Controls.Add(Me.Mse_control_Keyboard1)
		Me.DoubleBuffered = True
		Me.Name = "mse_main_Configure_BF1"
		Me.Size = New System.Drawing.Size(950, 540)
		Me.ResumeLayout(False)

	End Sub

    Friend WithEvents Mse_control_Keyboard1 As mse_control_Keyboard
    Friend WithEvents Mse_control_classes1 As mse_control_classes_BF1
	Friend WithEvents Mse_control_selectedloadout1 As mse_control_selectedloadout_BF1
	Friend WithEvents Mse_control_selectedclass1 As mse_control_selectedclass_BF1
    Friend WithEvents Mse_container_loadouts1 As mse_container_loadouts_BF1
	Friend WithEvents TimerAnimationSelectedClass As System.Windows.Forms.Timer
	Friend WithEvents TimerAnimationSelectedLoadout As System.Windows.Forms.Timer
End Class
