' The program's own enums. Several are shown by name in labels and compared with that text
' (Select Case x.Text / Case Name.Value.ToString), so the member names are spelt as the callers
' spell them. Where a stored Integer is cast to an enum, the values follow the codes the callers
' write (mse_Submain_Options_BF4.vb: light effects, turn modes, aim mode).

' Main menu and sub-menus (mse_main_menu*.vb, mse_Main_1024.SubMenus.vb).
Public Enum mnuClick
    mnuDatabase_click
    mnuDevices_click
    mnuOptions_click
    mnuSupport_click
    mnuSubscription_click
    mnuConfigure_click
End Enum

Public Enum mnuConfigureClick
    mnuLoadout_click
    mnuSubMacros_click
    mnuKeyBindings_click
    mnuOptions_click
    mnuConfigure_click
End Enum

Public Enum mnuDatabaseClick
    mnuDatabaseGames_click
    mnuDatabaseCustom_click
End Enum

Public Enum mnuDevicesClick
    mnuKeyboards_click
    mnuMice_click
    mnuPad_click
    mnuController_click
End Enum

Public Enum mnuOptionsClick
    mnuGeneral_click
    mnuDisplay_click
    mnuLive_click
    mnuSkins_click
End Enum

Public Enum mnuSupportClick
    mnuInfo_click
    mnuCommunity_click
    mnuYoutube_click
End Enum

Public Enum mnuSubscriptionClick
    mnuInfo_click
    mnuClient_click
End Enum

' Direction of the menu slide animations.
Public Enum MoveDirection
    rightToleft
    leftToright
    upTodown
    downToup
End Enum

' mse_textbox states (the same values as mse_control_key's private copy).
Public Enum modeAnimation
    edit = 1
    hide = 2
End Enum

' Which vendor drives a device in the Live windows.
Public Enum ModeDevice
    Razer
    Logitech
End Enum

' Macro editor shown in the anchor-tuning dialogs.
Public Enum modeMacro
    normal
    bursted
    autoburst1
    autoburst2
End Enum

' Key kinds on the on-screen keyboard and the key labels (the designers write DORMELIO.enumTypeKey).
Public Enum enumTypeKey
    loadout
    ski
    submacro
    macro
    wasd
    action
    debug
End Enum

' On-screen keyboard layouts (mse_main_devices toggles the text between UK and US).
Public Enum Keyboard_Layout
    UK
    US
End Enum

' Display options: stored Integers, shown by name (mse_main_options_display.vb, the order its
' click cycles through).
Public Enum position_option
    auto
    manual
End Enum

Public Enum mse_screen_mainposition
    center
    windows
End Enum

Public Enum mse_screen_position
    topleft
    topright
    bottomleft
    bottomright
    center
End Enum

' Live options: dock side of the Live window.
Public Enum mse_config_position
    left
    right
End Enum

' General options (mse_main_options.vb), stored as Integers in the user settings.
Public Enum _UserInfo
    username
    email
    custom
End Enum

Public Enum enumSoundMacroFX
    sound_1
    sound_2
    sound_3
    sound_4
    sound_5
End Enum

Public Enum enumLanguages
    English
    Italian
    French
    German
    Russian
    Spanish
    Portugues
End Enum

' Macro options, with the codes mse_Submain_Options_BF4.vb stores.
Public Enum mse_LightEffects
    Pulse_1K = 0
    Pulse_AK = 1
    Flash_1K = 2
    Flash_AK = 3
End Enum

Public Enum TurnMacroMode
    Left_45 = 0
    Left_90 = 1
    Right_45 = 2
    Right_90 = 3
    Left_180 = 4
    Right_180 = 5
    Back_360 = 6
End Enum

Public Enum mse_AimMode
    hold = 0
    pressed = 1
End Enum

' Logitech devices, one name per Live piece. The values are the LED SDK's device bitmask
' (1 monochrome, 2 RGB, 4 per-key RGB; 3 = monochrome and RGB, the whole-device target): each
' name stands where the other Live pieces write the literal, i.e. compared with
' _findkeyb.Logitech_DeviceType where they compare with 4, passed to LogiLedSetTargetDevice where
' they pass 4 (per-key writes) or 3 (whole-device writes).
Public Enum LogiDevice
    Mouse = 3
    Keyboard = 4
End Enum

Public Enum vendorDevice
    Mouse = 3
    Keyboard_Software = 4
End Enum

Public Enum DeviceType
    HEADSET = 3
    KEYBOARDRGB = 4
End Enum

Public Enum eLedDevice
    lamps = 3
    keyboard_and_lamps = 4
End Enum

Public Enum LogitechDeviceType
    PerKey = 4
End Enum

Public Enum mseDeviceImageType
    gKeyboard_rgbmouse_rgb = 4
End Enum
