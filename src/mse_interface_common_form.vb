''' <summary>
''' What the skinned windows (the main window and the Live windows) share: the user and game they
''' show, their skin and light settings, the ini file they keep settings in, and ApplyColor to
''' recolour their skin images.
''' </summary>
Public Interface mse_interface_common_form
    Sub ApplyColor(_color As Integer)
    ReadOnly Property _mse_iniSettings_FileName As String
    Property clientUser As MseService.mseUserDto
    Property mseGame As MseService.mseGameDto
    Property mse_skin_type As Mse_LocalDB.mse_Type_Skin
    Property mse_skin_subscription As Mse_LocalDB.mse_Skin_Subscription
    Property mse_skin_Custom As Point
    Property mse_light_color As Integer
    Property mse_light_intensity As Integer
End Interface
