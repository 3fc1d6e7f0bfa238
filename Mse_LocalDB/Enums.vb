Namespace Mse_LocalDB

    ' Sides and directions. The files name one direction in several ways, so those names share a
    ' value: a top arrow is set as Top or up; a panel stored as Top, up or ABOVE is compared with
    ' HORIZONTAL, vertical or DOWN_START (anchor-tuning dialogs); the Go Live arrow starts at 0 and
    ' flips between system_Horizon and system_Vertical; arrows set as oLeft, LeftArrow or toLeft
    ' are drawn as left arrows.
    Public Enum mse_Orientation
        Top
        Bottom
        Left
        Right
        Top_Left_CornerShadow
        Top_Right_CornerShadow
        Bottom_Left_CornerShadow
        Bottom_Right_CornerShadow
        up = Top
        ABOVE = Top
        DOWN_START = Top
        Horizontal = Top
        mse_horizontal = Top
        vertical = Top
        system_Horizon = Top
        system_Vertical = Bottom
        oLeft = Left
        LeftArrow = Left
        toLeft = Left
        LeftSide = Left
        mse_LeftImage = Left
        LEFT_START = Left
        oRight = Right
        RightArrow = Right
        toRight = Right
        RightSide = Right
        righth = Right
        mse_RightImage = Right
        RIGHT_START = Right
    End Enum

    Public Enum mse_CornerOrientation
        TopLeft
        TopRight
        BottomLeft
        BottomRight
        TL = TopLeft
        left_top = TopLeft
        Top_Left_Corner = TopLeft
        Right_top = TopRight
        Top_Right_Corner = TopRight
        left_Bottom = BottomLeft
        Bottom_Left_Corner = BottomLeft
        right_Bottom = BottomRight
        Bottom_Right_Corner = BottomRight
    End Enum

    ' A preset skin (by subscription) or a tile of the custom palette. Designer files set the value
    ' 0, which names neither.
    Public Enum mse_Type_Skin
        skins = 1
        custom
        mse_skin_subscription = skins
        Fixe = skins
        OP = skins
        mse_library = skins
        Classic = skins
        Random = custom
    End Enum

    ' The preset skins; the user settings store the value. Designer files set the value 1, which
    ' names no skin.
    Public Enum mse_Skin_Subscription
        wood = 0
        metal = 2
        silver
        gold
        vip
        Standard
        FullAccess
        LightEdition
        Transparent_Light
        pro
        DORMELIO
        mse_black
        mse_skin_standard
        mse_skin_london_on
        org
        clean_white
        op
        Black
    End Enum

    ' Backgrounds, grouped by the size of the controls that draw them (mse_SkinProvider.GetBackGround
    ' makes each the size of its group). Callers also pass the bare values 4, 7, 15 and 16, from a
    ' loadout, a selected class, a panel and a selector control; those values fall in those groups.
    Public Enum mse_BackGround
        MainBackGround
        ' 160x110 loadouts
        mse_Loadout
        LoadoutBlack
        mse_background_gunmetal
        BF4_Loadout
        ' 285x170 selected class
        bg_selected_class
        controlmain
        blank
        KeyboardControl
        ' 425x250 panels (first part)
        Background_002
        mse_BF1_Keybinding_extra
        bf4
        Background_14
        LightShine
        submacrosbackground
        submain
        ' 200x130 selectors and burst macros
        _435x100Control_16
        mse_menupopup
        ControlBackground
        mse_control_canvas_strech
        mse_4_Square_BackGround_selected
        BackSelection
        MSE_control_Background_grid
        MacroControl
        ' 425x250 panels
        BK_edit
        Background_04
        Background_Default
        Keybindings
        bg_mse_orbit
        VibiumRoom_MouseFire
        frame_mse_02
        Revive_dark_crop
        Background_Concrete
        window_Background_dark
        extra2_transparent
        ClientArea
        tab_log
        BackGround_Main
        Background_25
        Mse_MainButtonBackground_PRESSED
        BackGround_CSGO
        PastelRed_Metal
        SquareTechno
        lines
        submacrosbg
        extra2
        Keybinding_small_vertical
        Mse_Black_Background
        ToolBox
        MK1
        keybindword
        MainBG_2b
        AroundBlack
        MELISSE
        ' 400x200 key bindings (wasd, debug)
        KeyBinding_wasd
        mse_1024_300_ControlBackground
        mse_control
        background_wasd
        debug
        background_sub
        gray
        Background_Tras_Gradiente
        control_background
        Background_control_key_binding
        ' 285x130 selected loadout
        mse_Loadout_BF3
        Menus
        mse_Background_WindowsMessage
        skin_loadout_img
        mainForm
        ' 400x500 action key bindings
        MseBackGroundTransMenu
        b8
        Keybinding_base
        Glitter
        LoadOut_Bg
        ' 185x230 classes
        BF4_Classe
        BF1
        PUBG
        mse_menu_background
        e_background_darkblue
        ' 200x190 aim mode
        AimModeBF4
        Macro
        AimMode
        Background
        Background_Main_aimmode_small_mkI
        ' 200x240 normal macros
        Blue_XL3H
        Macro_Normal
        MakroAutoburst
        Background_Steel_Diagonal
        ' 200x300 recoil graphs
        MSE_control_Background_BFgrid
        Logo
        mse_graph_bullets_BF4
        mse_10_Graphic_Backgorund
        ' 450x300 anchor-tuning dialogs
        anchor_tuning_options_BackGround
        informationbox
        FORM_ANCHOR_OPTIONS_XL
        ' 269x175 login boxes
        control_content
        Default_3
        ' 660x360 on-screen keyboard
        DarkArmor
    End Enum

    Public Enum mse_Logo
        mse_Logo_Classic
        mse_Logo_40
        golive
        MSE
        Disabled
    End Enum

    Public Enum mse_Logo_LCD
        COLOR
        MONO
        BLACK
        BLACK_MONO
        BF4_COLOR
        BF4_MONO
    End Enum

    ' Light colours as the stored hue the controls take (shown 180 degrees on, so 180 shows red).
    Public Enum mse_light_color
        Red = 180
    End Enum

    Public Enum mse_light_intensity
        Disabled
    End Enum

    Public Enum AnimationMode
        show
        hide
        showTohide
        hideToshow
    End Enum

    ' Sections and keys of Mse_Settings.ini; the names are the ini text.
    Public Enum mse_iniSections
        mse_login
    End Enum

    Public Enum mse_iniKeys
        UserName
        UserPwd
    End Enum

End Namespace
