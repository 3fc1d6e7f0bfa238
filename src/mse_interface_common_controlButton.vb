''' <summary>
''' What the skinned image buttons (close, minimize, sound, multi-screen) share: their set-up,
''' their skin images, their show/hide animation, and their skin and light settings.
''' </summary>
Public Interface mse_interface_common_controlButton
    Sub Init_mse_control_ImageButton()
    Sub SetSkinImages()
    Sub PlayAnimation(_mode As Mse_LocalDB.AnimationMode, Optional _interval As Integer = 30)
    Property mse_skin_type As Mse_LocalDB.mse_Type_Skin
    Property mse_skin_subscription As Mse_LocalDB.mse_Skin_Subscription
    Property mse_skin_Custom As Point
    Property mse_light_color As Integer
    Property mse_light_intensity As Integer
End Interface
