Partial Class mse_main_Live_PUBG
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                unistallHook()
                mse_core_LiveMacros.CloseLive(_local_mse_Keyboard, tRazer, tLogitech, tLogitechLCD)
            End If
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>The 360 by 360 borderless face of the live window, laid out as every game's.</summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        mse_core_LiveWindow.BuildFace(Me, Me.components, "PUBG", 58, "bunnyhop_led", "b", "JumpCrouching_led", "j")
        Me.DoubleBuffered = True
    End Sub

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Mse_Main_Logo As mse_control_Logo
    Friend WithEvents Mse_control_MinimizeButton1 As mse_control_MinimizeButton
    Friend WithEvents Mse_control_CloseButton1 As mse_control_CloseButton
    Friend WithEvents Mse_control_SoundButton1 As mse_control_SoundButton
    Friend WithEvents lbl_MagSize_value As mseLabel
    Friend WithEvents lbl_MagSize_text As mseLabel
    Friend WithEvents lbl_Key_class As mseLabel
    Friend WithEvents lbl_Key_name As mseLabel
    Friend WithEvents lbl_key_title As mseLabel
    Friend WithEvents lbl_modemacro As mseLabel
    Friend WithEvents lbl_Class_name As mseLabel
    Friend WithEvents lbl_macro_status As mseLabel
    Friend WithEvents lbl_weapon_name As mseLabel
    Friend WithEvents lbl_game_short As mseLabel
    Friend WithEvents btnTuning As mseLabel
    Friend WithEvents aimmode_led As mseLabel
    Friend WithEvents bunnyhop_led As mseLabel
    Friend WithEvents primary_led As mseLabel
    Friend WithEvents sniperassault_led As mseLabel
    Friend WithEvents turnmacro_led As mseLabel
    Friend WithEvents JumpCrouching_led As mseLabel
    Friend WithEvents expert_led As mseLabel
    Friend WithEvents smwi_led As mseLabel
    Friend WithEvents ski_led As mseLabel
    Friend WithEvents rec_led As mseLabel
    Friend WithEvents ski_1_led As mseLabel
    Friend WithEvents ski_2_led As mseLabel
    Friend WithEvents ski_3_led As mseLabel
    Friend WithEvents ski_4_led As mseLabel
    Friend WithEvents ski_5_led As mseLabel
    Friend WithEvents ski_6_led As mseLabel

End Class
