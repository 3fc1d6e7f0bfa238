Imports System.Drawing.Drawing2D

Public Class mse_submain_KeyBinding_BF1

    Public _loadoutmacros
    ''' <summary>
    ''' Filled by LoadDataBase together with the macro, user option, auto-spot, revive, turn and
    ''' keyboard layout fields below. LoadHighLightedKeys turns every one of them into highlight
    ''' entries, so all of them must be loaded before it runs.
    ''' </summary>
    Public _mseBF1Profiles As MseService.ArrayOfMseBF1ProfileDto
    ''' <summary>
    ''' Fetched on its own by LoadKeybindings on every highlight rebuild. SaveKeyBinding overwrites
    ''' its key and color fields from the three sub-panels and sends this same object back, so any
    ''' field no panel edits is sent back exactly as it was loaded.
    ''' </summary>
    Public _mseBF1KeyBinding As MseService.mseBF1KeyBindingDto
    Public _mseBF1Macros As MseService.ArrayOfMseBF1MacroDto
    Public _mseBF1UserOptions As MseService.mseBF1UserOptionDto
    ''' <summary>
    ''' Each layout row maps a key name to glow coordinates. AddHighLightedKey drops any key that
    ''' has no row here. A second row for Return produces a second highlight entry for that key.
    ''' </summary>
    Public _mseKeyboardLayouts As MseService.ArrayOfMseKeyboardLayoutDto
    Public _mseBF1AutoSpotMacro As MseService.mseBF1AutoSpotMacroDto
    Public _mseBF1ReviveMacro As MseService.mseBF1ReviveMacroDto
    Public _mseBF1TurnMacro As MseService.mseBF1TurnMacroDto

    ''' <summary>
    ''' One list instance shared by reference with every mse_control_keylabel in the three
    ''' sub-panels. It is cleared and refilled in place, so the labels see each rebuild without
    ''' being handed a new list. Entries are unique by msekeyCode, except for the extra Return
    ''' entry.
    ''' </summary>
    Public _HighLightedKey As List(Of mseKeyboard_Key)
    Private _mse_KeyGlow_Offset_Left As New Point(8, 12)
    Private _mse_KeyGlow_Offset_Right As New Point(8, 12)

    ''' <summary>
    ''' Default glow images in color 0, loaded once by SetSkinImages. Here only their heights are
    ''' used, to size key rectangles, so they must be loaded before AddHighLightedKey runs.
    ''' </summary>
    Private _mse_KeyGlow_Left As Image = Nothing
    Private _mse_KeyGlow_Right As Image = Nothing
    Private _mse_KeyGlow_Enter As Image = Nothing
    Private _mse_KeyGlow_LongLeft As Image = Nothing
    Private _mse_KeyGlow_LongRight As Image = Nothing
    Private _SelectionColor As Color = Color.White

    ''' <summary>
    ''' Slide-in start and end X positions, computed once by EndMainAnimation; a LeftInitialPosition
    ''' of 0 means they are not computed yet. The Right pair is shared by both the debug and the
    ''' wasd panels.
    ''' </summary>
    Private LeftInitialPosition As Integer = 0
    Private RightInitialPosition As Integer = 0
    Private LeftFinalPosition As Integer = 0
    Private RightFinalPosition As Integer = 0

    Public _selectedKey As System.Windows.Forms.Keys = Keys.None

    Private Const CS_DROPSHADOW = &H20000
    ''' <summary>
    ''' Adds one extended window style bit to whatever the base class returns. This runs each time
    ''' the window handle is created, so the bit is present on every recreation too.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' InitializeComponent must run first, so that the child controls exist for
    ''' Init_mse_main_devices to hide.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.UserPaint Or
                     ControlStyles.DoubleBuffer Or
                     ControlStyles.Selectable, True)

        Me.UpdateStyles()
        ' Leaves the panel blank until EndMainAnimation is called by the host.
        Init_mse_main_devices()

    End Sub

    ''' <summary>
    ''' Hides every direct child, so nothing shows until EndMainAnimation makes them visible. Also
    ''' makes sure _HighLightedKey is never Nothing when it is later handed to key labels. Any
    ''' failure is swallowed.
    ''' </summary>
    Private Sub Init_mse_main_devices()
        Try
            Me.BackColor = Color.Transparent
            If _HighLightedKey Is Nothing Then _HighLightedKey = New List(Of mseKeyboard_Key)
            For Each _ctl As Control In Me.Controls
                _ctl.Visible = False
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loads the five default glow images once. Only _mse_KeyGlow_Left is tested, so the five are
    ''' treated as loaded together. The provider is disposed after use and the control is repainted.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim _mse_SkinProvider As New Mse_LocalDB.mse_SkinProvider
            If _mse_KeyGlow_Left Is Nothing Then
                _mse_KeyGlow_Left = _mse_SkinProvider.GetKeyGlow(Mse_LocalDB.mse_Orientation.left, 0)
                _mse_KeyGlow_Right = _mse_SkinProvider.GetKeyGlow(Mse_LocalDB.mse_Orientation.Right, 0)
                _mse_KeyGlow_Enter = _mse_SkinProvider.GetKeyGlowEnter(0)
                _mse_KeyGlow_LongLeft = _mse_SkinProvider.GetKeyGlowLong(Mse_LocalDB.mse_Orientation.left, 0)
                _mse_KeyGlow_LongRight = _mse_SkinProvider.GetKeyGlowLong(Mse_LocalDB.mse_Orientation.Right, 0)

            End If


            _mse_SkinProvider.Dispose()
            _mse_SkinProvider = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets smoothing and compositing modes on the paint Graphics. The base class always paints in
    ''' Finally, even if setting a mode throws.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            With e.Graphics

                .SmoothingMode = SmoothingMode.HighQuality
                .CompositingQuality = CompositingQuality.HighSpeed

            End With
        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub


    Public Sub InitClientValues()
        Try


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Entry point for showing the panel. It parks the three sub-panels off-screen, shows them,
    ''' hides Save, loads the skin images, copies the parent form's corner images into each
    ''' sub-panel, loads the data, builds the highlights and starts the slide-in. SetSkinImages and
    ''' LoadDataBase must both run before LoadHighLightedKeys, because that step needs the glow
    ''' image heights and the keyboard layouts. Calling it again repeats the whole load and the
    ''' animation.
    ''' </summary>
    Public Sub EndMainAnimation()
        Try

            ' Worked example with the designer sizes: action width 425 and Left 48 give a start of
            ' -445 and an end of 48. The panel width 950 plus the debug width 400 plus 20 gives a
            ' right-hand start of 1370, and the end is the debug panel's Left, 502.
            If LeftInitialPosition = 0 Then
                LeftInitialPosition = -(Mse_control_Keybinding_action1.Width) - 20
                LeftFinalPosition = (Mse_control_Keybinding_action1.Left)
                RightInitialPosition = Me.Width + Mse_control_Keybinding_debug1.Width + 20
                RightFinalPosition = Mse_control_Keybinding_debug1.Left
            End If

            ' Both right-hand panels use the debug panel's final X, so the wasd panel lands at the
            ' debug panel's Left. In the designer that is also 502, the same as its own.
            Mse_control_Keybinding_action1.Left = LeftInitialPosition
            Mse_control_Keybinding_debug1.Left = RightInitialPosition
            Mse_control_Keybinding_wasd1.Left = RightInitialPosition
            For Each _ctl As Control In Me.Controls
                _ctl.Visible = True
            Next

            ' Stays hidden until a color picker reports a change.
            button_save.Visible = False

            SetSkinImages()
            ' ParentForm must be an mse_Main_1024. Otherwise the cast throws and the catch skips
            ' every remaining step, including the data load and the animation.
            Dim _mainParent As mse_Main_1024 = Me.ParentForm
            With Mse_control_Keybinding_action1
                ._mse_BottomLeft_Corner = _mainParent._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = _mainParent._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = _mainParent._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = _mainParent._mse_skin_main_RTCorner
            End With
            With Mse_control_Keybinding_wasd1
                ._mse_BottomLeft_Corner = _mainParent._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = _mainParent._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = _mainParent._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = _mainParent._mse_skin_main_RTCorner
            End With
            With Mse_control_Keybinding_debug1
                ._mse_BottomLeft_Corner = _mainParent._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = _mainParent._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = _mainParent._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = _mainParent._mse_skin_main_RTCorner
            End With

            LoadDataBase()
            LoadHighLightedKeys()

            PlayAnimationAction()

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Fetches everything except the key binding, for the parent form's clientUser, in one client
    ''' session. The assignments run in order, so a failure stops the ones after it. Those fields
    ''' keep their previous values, or Nothing on the first load, and the exception is swallowed.
    ''' </summary>
    Private Sub LoadDataBase()
        Dim _serviceMse As MseService.WebServiceSoapClient = Nothing
        Try
            _serviceMse = New MseService.WebServiceSoapClient

            Dim mainparent As mse_Main_1024 = Me.ParentForm

            _mseBF1Profiles = _serviceMse.getmseBF1Profile(mainparent.clientUser)
            _mseBF1Macros = _serviceMse.getmseBF1Macro(mainparent.clientUser)
            _mseBF1UserOptions = _serviceMse.getmseBF1UserOption(mainparent.clientUser)
            _mseBF1AutoSpotMacro = _serviceMse.getmseBF1AutoSpotMacro(mainparent.clientUser)
            _mseBF1ReviveMacro = _serviceMse.getmseBF1ReviveMacro(mainparent.clientUser)
            _mseBF1TurnMacro = _serviceMse.getmseBF1TurnMacro(mainparent.clientUser)
            _mseKeyboardLayouts = _serviceMse.getMseKeyboardLayout(mainparent.clientUser)

            _serviceMse.Close()
        Catch ex As Exception
            If _serviceMse IsNot Nothing Then _serviceMse.Abort()

        End Try


    End Sub

    ''' <summary>
    ''' Kept apart from LoadDataBase so that each highlight rebuild refreshes the key binding from
    ''' the service. This picks up what SaveKeyBinding just stored without fetching the other data
    ''' again. On failure the previous object is kept.
    ''' </summary>
    Private Sub LoadKeybindings()
        Dim _serviceMse As MseService.WebServiceSoapClient = Nothing
        Try

            _serviceMse = New MseService.WebServiceSoapClient

            Dim mainparent As mse_Main_1024 = Me.ParentForm

            _mseBF1KeyBinding = _serviceMse.getmseBF1KeyBinding(mainparent.clientUser)

            _serviceMse.Close()
        Catch ex As Exception
            If _serviceMse IsNot Nothing Then _serviceMse.Abort()

        End Try


    End Sub

    ''' <summary>
    ''' Rebuilds the shared highlight list from all the loaded data and pushes it to the sub-panels.
    ''' AddHighLightedKey keeps only the first entry per key code, so the order of the groups below
    ''' decides which color and type win when one key is bound twice: loadout, macro, wasd, ski,
    ''' submacro, action, then debug. For example, a key used by both a loadout and Crouch shows the
    ''' loadout's color.
    ''' </summary>
    Private Sub LoadHighLightedKeys()
        Try
            ' While _loading is True, Key_Changed and value_changed ignore events raised as the
            ' list and the sub-panels are refilled, including those raised during their
            ' InitClientValues calls.
            _loading = True
            LoadKeybindings()


            Dim _tmphigkey As mseKeyboard_Key

            ' Clearing in place rather than making a new list keeps the reference that the labels
            ' already hold valid.
            If _HighLightedKey Is Nothing Then
                _HighLightedKey = New List(Of mseKeyboard_Key)
            Else
                _HighLightedKey.Clear()
            End If

            '******************************
            'LOADOUT BUTTONS
            '******************************
            For Each _profile In _mseBF1Profiles
                ' One entry per loadout profile, keyed by Class_Key and colored by Class_Color.
                _tmphigkey = New mseKeyboard_Key
                _tmphigkey.msekeyCode = _profile.Class_Key
                _tmphigkey.keycolor = _profile.Class_Color
                _tmphigkey._stateON = _profile.Class_Color_ON
                _tmphigkey.keyType = enumTypeKey.loadout
                AddHighLightedKey(_tmphigkey)

            Next
            '******************************


            '******************************
            'MACRO BUTTONS
            '******************************
            For Each _macro In _mseBF1Macros
                ' One entry per macro, keyed by Loadout_Key with its primary color.
                _tmphigkey = New mseKeyboard_Key
                _tmphigkey.msekeyCode = _macro.Loadout_Key
                _tmphigkey.keycolor = _macro.Loadout_Primary_Color
                _tmphigkey._stateON = _macro.Loadout_Primary_Color_ON
                _tmphigkey.keyType = enumTypeKey.macro
                AddHighLightedKey(_tmphigkey)
            Next
            '******************************

            'KEYBINDINGS - START WITH WASD
            '******************************
            'FORWARD
            _tmphigkey = New mseKeyboard_Key
            ' The four movement keys are tagged wasd and are edited in the wasd sub-panel.
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.Foward_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.Foward_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.Foward_Color_ON
            _tmphigkey.keyType = enumTypeKey.wasd
            AddHighLightedKey(_tmphigkey)

            'BACKWARD
            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.Backward_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.Backward_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.Backward_Color_ON
            _tmphigkey.keyType = enumTypeKey.wasd
            AddHighLightedKey(_tmphigkey)

            'LEFT
            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.StrafeLeft_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.StrafeLeft_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.StrafeLeft_Color_ON
            _tmphigkey.keyType = enumTypeKey.wasd
            AddHighLightedKey(_tmphigkey)

            'Right
            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.StrafeRight_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.StrafeRight_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.StrafeRight_Color_ON
            _tmphigkey.keyType = enumTypeKey.wasd
            AddHighLightedKey(_tmphigkey)
            '******************************


            '******************************

            'PRIMARY
            _tmphigkey = New mseKeyboard_Key
            ' Primary, secondary, both gadgets, the first grenade key and the first knife key are
            ' tagged ski. SaveKeyBinding never writes these, so they keep their loaded values.
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.Primary_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.Primary_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.Primary_Color_ON
            _tmphigkey.keyType = enumTypeKey.ski
            AddHighLightedKey(_tmphigkey)


            'secondary
            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.Secondary_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.Secondary_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.Secondary_Color_ON
            _tmphigkey.keyType = enumTypeKey.ski
            AddHighLightedKey(_tmphigkey)


            'GADGETONE
            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.GadgetOne_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.GadgetOne_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.GadgetOne_Color_ON
            _tmphigkey.keyType = enumTypeKey.ski
            AddHighLightedKey(_tmphigkey)


            'GADGETTWO
            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.GadgetTwo_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.GadgetTwo_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.GadgetTwo_Color_ON
            _tmphigkey.keyType = enumTypeKey.ski
            AddHighLightedKey(_tmphigkey)


            'GRENADE
            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.Grenade_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.Grenade_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.Grenade_Color_ON
            _tmphigkey.keyType = enumTypeKey.ski
            AddHighLightedKey(_tmphigkey)

            'KNIFE
            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.Knife_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.Knife_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.Knife_Color_ON
            _tmphigkey.keyType = enumTypeKey.ski
            AddHighLightedKey(_tmphigkey)
            '******************************

            '*************************************


            _tmphigkey = New mseKeyboard_Key
            ' Macro keys from the user options, plus the keyboard fire button, are all tagged
            ' submacro.
            _tmphigkey.msekeyCode = _mseBF1UserOptions.Macro_Aim_Key
            _tmphigkey.keycolor = _mseBF1UserOptions.Macro_Aim_Color
            _tmphigkey._stateON = _mseBF1UserOptions.Macro_Aim_Color_ON
            _tmphigkey.keyType = enumTypeKey.submacro
            AddHighLightedKey(_tmphigkey)

            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1UserOptions.Macro_Autoburst1_Key
            _tmphigkey.keycolor = _mseBF1UserOptions.Macro_Autoburst1_Color
            _tmphigkey._stateON = _mseBF1UserOptions.Macro_Autoburst1_Color_ON
            _tmphigkey.keyType = enumTypeKey.submacro
            AddHighLightedKey(_tmphigkey)

            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1UserOptions.Macro_Autoburst2_Key
            _tmphigkey.keycolor = _mseBF1UserOptions.Macro_Autoburst2_Color
            _tmphigkey._stateON = _mseBF1UserOptions.Macro_Autoburst2_Color_ON
            _tmphigkey.keyType = enumTypeKey.submacro
            AddHighLightedKey(_tmphigkey)

            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1UserOptions.Macro_Expert_Key
            _tmphigkey.keycolor = _mseBF1UserOptions.Macro_Expert_Color
            _tmphigkey._stateON = _mseBF1UserOptions.Macro_Expert_Color_ON
            _tmphigkey.keyType = enumTypeKey.submacro
            AddHighLightedKey(_tmphigkey)

            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1UserOptions.Macro_Normal_Key
            _tmphigkey.keycolor = _mseBF1UserOptions.Macro_Normal_Color
            _tmphigkey._stateON = _mseBF1UserOptions.Macro_Normal_Color_ON
            _tmphigkey.keyType = enumTypeKey.submacro
            AddHighLightedKey(_tmphigkey)

            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1UserOptions.Macro_NormalBurst_Key
            _tmphigkey.keycolor = _mseBF1UserOptions.Macro_NormalBurst_Color
            _tmphigkey._stateON = _mseBF1UserOptions.Macro_NormalBurst_Color_ON
            _tmphigkey.keyType = enumTypeKey.submacro
            AddHighLightedKey(_tmphigkey)

            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1UserOptions.Macro_OneKeyStart_Key
            _tmphigkey.keycolor = _mseBF1UserOptions.Macro_OneKeyStart_Color
            _tmphigkey._stateON = _mseBF1UserOptions.Macro_OneKeyStart_Color_ON
            _tmphigkey.keyType = enumTypeKey.submacro
            AddHighLightedKey(_tmphigkey)

            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1UserOptions.Keyboard_FireButton_Key
            _tmphigkey.keycolor = _mseBF1UserOptions.Keyboard_FireButton_Color
            _tmphigkey._stateON = _mseBF1UserOptions.Keyboard_FireButton_Color_ON
            _tmphigkey.keyType = enumTypeKey.submacro
            AddHighLightedKey(_tmphigkey)


            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1AutoSpotMacro.AutoSpot_Key
            _tmphigkey.keycolor = _mseBF1AutoSpotMacro.Autospot_Color
            _tmphigkey._stateON = _mseBF1AutoSpotMacro.Autospot_Color_ON
            _tmphigkey.keyType = enumTypeKey.submacro
            AddHighLightedKey(_tmphigkey)

            _tmphigkey = New mseKeyboard_Key
            ' _stateON is not assigned for the revive key, so this entry keeps whatever a new
            ' mseKeyboard_Key starts with.
            _tmphigkey.msekeyCode = _mseBF1ReviveMacro.Revive_Key
            _tmphigkey.keycolor = _mseBF1ReviveMacro.Revive_Color
            _tmphigkey.keyType = enumTypeKey.submacro
            AddHighLightedKey(_tmphigkey)


            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1TurnMacro.Turn_Key
            _tmphigkey.keycolor = _mseBF1TurnMacro.Turn_Color
            _tmphigkey._stateON = _mseBF1TurnMacro.Turn_Color_ON
            _tmphigkey.keyType = enumTypeKey.submacro
            AddHighLightedKey(_tmphigkey)


            '*********************
            _tmphigkey = New mseKeyboard_Key
            ' The second grenade and knife keys belong to the action sub-panel, which edits them
            ' through grenade_key and knife_key.
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.Grenade_Key2
            _tmphigkey.keycolor = _mseBF1KeyBinding.Grenade_Color2
            _tmphigkey._stateON = _mseBF1KeyBinding.Grenade2_Color_ON
            _tmphigkey.keyType = enumTypeKey.action
            AddHighLightedKey(_tmphigkey)

            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.Knife_Key2
            _tmphigkey.keycolor = _mseBF1KeyBinding.Knife_Color2
            _tmphigkey._stateON = _mseBF1KeyBinding.Knife2_Color_ON
            _tmphigkey.keyType = enumTypeKey.action
            AddHighLightedKey(_tmphigkey)

            'CROUCH
            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.Crouch_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.Crouch_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.Crouch_Color_ON
            _tmphigkey.keyType = enumTypeKey.action
            AddHighLightedKey(_tmphigkey)

            'PRONE
            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.Prone_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.Prone_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.Prone_Color_ON
            _tmphigkey.keyType = enumTypeKey.action
            AddHighLightedKey(_tmphigkey)

            'RELOAD
            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.Reload_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.Reload_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.Reload_Color_ON
            _tmphigkey.keyType = enumTypeKey.action
            AddHighLightedKey(_tmphigkey)

            'FIREMODE
            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.FireMode_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.FireMode_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.FireMode_Color_ON
            _tmphigkey.keyType = enumTypeKey.action
            AddHighLightedKey(_tmphigkey)


            'GAS MASK
            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.GasMask_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.GasMask_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.GasMask_Color_ON
            _tmphigkey.keyType = enumTypeKey.action
            AddHighLightedKey(_tmphigkey)


            'EACTION
            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.EAction_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.EAction_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.EAction_Color_ON
            _tmphigkey.keyType = enumTypeKey.action
            AddHighLightedKey(_tmphigkey)

            'ScoreBoard
            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.ScoreBoard_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.ScoreBoard_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.Scoreboard_Color_ON
            _tmphigkey.keyType = enumTypeKey.action
            AddHighLightedKey(_tmphigkey)

            'MENU
            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.Menu_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.Menu_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.Menu_Color_ON
            _tmphigkey.keyType = enumTypeKey.action
            AddHighLightedKey(_tmphigkey)

            'MAPZOOM
            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.MapZoom_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.MapZoom_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.MapZoom_Color_ON
            _tmphigkey.keyType = enumTypeKey.action
            AddHighLightedKey(_tmphigkey)

            'FULLMAP
            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.FullMap_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.FullMap_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.FullMap_Color_ON
            _tmphigkey.keyType = enumTypeKey.action
            AddHighLightedKey(_tmphigkey)

            'STEADYSCOPE
            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.SteadyScope_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.SteadyScope_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.SteadyScope_Color_ON
            _tmphigkey.keyType = enumTypeKey.action
            AddHighLightedKey(_tmphigkey)

            'JUMP
            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.Jump_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.Jump_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.Jump_Color_ON
            _tmphigkey.keyType = enumTypeKey.action
            AddHighLightedKey(_tmphigkey)


            'DEBUG*****
            _tmphigkey = New mseKeyboard_Key
            ' The open, modifier and close keys are tagged debug and are edited in the debug
            ' sub-panel.
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.Debug_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.Debug_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.Debug_Color_ON
            _tmphigkey.keyType = enumTypeKey.debug
            AddHighLightedKey(_tmphigkey)

            'DEBUG MODIFIER
            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.Debug_Modifier_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.Debug_Modifier_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.Debug_Modifier_Color_ON
            _tmphigkey.keyType = enumTypeKey.debug
            AddHighLightedKey(_tmphigkey)

            'DEBUG CLOSE
            _tmphigkey = New mseKeyboard_Key
            _tmphigkey.msekeyCode = _mseBF1KeyBinding.Debug_Close_Key
            _tmphigkey.keycolor = _mseBF1KeyBinding.Debug_Close_Color
            _tmphigkey._stateON = _mseBF1KeyBinding.Debug_Close_Color_ON
            _tmphigkey.keyType = enumTypeKey.debug
            AddHighLightedKey(_tmphigkey)
            'End DEBUG

            'INIT ACTIONs
            With Mse_control_Keybinding_action1
                ' Only direct children whose exact type is mse_control_keylabel receive the list.
                ' A subclass fails the GetType comparison and nested controls are not visited.
                For Each _ctrl As Control In .Controls
                    If GetType(mse_control_keylabel) Is _ctrl.GetType() Then
                        CType(_ctrl, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                    End If
                Next
                ' Called after the labels hold the rebuilt list, so the sub-panel initializes
                ' against the new highlights.
                .InitClientValues()
            End With

            'INIT WASD
            With Mse_control_Keybinding_wasd1
                For Each _ctrl As Control In .Controls
                    If GetType(mse_control_keylabel) Is _ctrl.GetType() Then
                        CType(_ctrl, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                    End If
                Next
                .InitClientValues()
            End With

            'INIT DEBUG
            With Mse_control_Keybinding_debug1
                For Each _ctrl As Control In .Controls
                    If GetType(mse_control_keylabel) Is _ctrl.GetType() Then
                        CType(_ctrl, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                    End If
                Next
                .InitClientValues()
            End With


            '*********************
            _loading = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Adds one key to the shared list with its glow points, rectangle, and colored plus grayscale
    ''' glow images. It returns without adding anything when no layout row matches the key code or
    ''' when that code is already in the list, so the first caller wins. Any exception, such as a
    ''' default glow image still missing because SetSkinImages has not run, is swallowed and the key
    ''' is left out.
    ''' </summary>
    Public Sub AddHighLightedKey(_key As mseKeyboard_Key)
        Try

            Dim x = From d As MseService.mseKeyboardLayoutDto In _mseKeyboardLayouts Where (d.KeyName = _key.msekeyCode)
                    Select (d)
            ' FirstOrDefault takes the first matching layout row. The Return branch below may also
            ' use a second one.
            Dim y As MseService.mseKeyboardLayoutDto = x.FirstOrDefault
            If y Is Nothing Then
                Exit Sub
            End If

            ' This check is the duplicate rule that makes the call order in LoadHighLightedKeys
            ' decide the winner.
            Dim _fkey As mseKeyboard_Key = _HighLightedKey.Where(Function(k) k.msekeyCode = _key.msekeyCode).FirstOrDefault
            If _fkey IsNot Nothing Then Exit Sub

            With _key
                ' Both glow points share the row's KeyGlowY; only X differs. Example: KeyGlowLeft
                ' 100, KeyGlowRight 140 and KeyGlowY 50 give the points (100,50) and (140,50). The
                ' rectangle built below then starts at (107,50), with width 140-100+4 = 44 and the
                ' height of the matching default glow image.
                .keyGlowLeft = New Point(y.KeyGlowLeft.Value, y.KeyGlowY.Value)
                .keyGlowRight = New Point(y.KeyGlowRight.Value, y.KeyGlowY.Value)

                'make exception for space and enter
                If .msekeyCode = Keys.Add Then
                    'INIT SPECIAL GLOW IMAGE -.RECTANGLE
                    .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + 7, .keyGlowLeft.Y), New Drawing.Size((.keyGlowRight.X - .keyGlowLeft.X) + 4, _mse_KeyGlow_LongLeft.Height))

                    'LEFT IMAGE
                    _key.keyImageLeft = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.left, _key.keycolor)

                    ' Keys.Add uses the long glow images in the key's color. Each side is kept
                    ' three ways: the current image, a grayscale copy from BlackWhiteFilter, and
                    ' an Original field holding the same reference as the current image.
                    _key.keyImageLeft_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(_key.keyImageLeft)
                    _key.keyImageLeftOriginal = _key.keyImageLeft
                    _key.keyImageRight = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.Right, _key.keycolor)
                    _key.keyImageRight_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(_key.keyImageRight)
                    _key.keyImageRightOriginal = _key.keyImageRight
                    _HighLightedKey.Add(_key)
                ' Return also uses the long glows. When the layout has more than one Return row, a
                ' second entry built from row index 1 is added with the same color, type and
                ' _stateON. That entry goes straight into the list, so it bypasses the duplicate
                ' check that would otherwise reject its key code.
                ElseIf .msekeyCode = Keys.Return Then
                    'INIT SPECIAL GLOW IMAGE -.RECTANGLE
                    .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + 7, .keyGlowLeft.Y), New Drawing.Size((.keyGlowRight.X - .keyGlowLeft.X) + 4, _mse_KeyGlow_LongLeft.Height))

                    'LEFT IMAGE
                    _key.keyImageLeft = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.left, _key.keycolor)

                    _key.keyImageLeft_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(_key.keyImageLeft)
                    _key.keyImageLeftOriginal = _key.keyImageLeft
                    _key.keyImageRight = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.Right, _key.keycolor)
                    _key.keyImageRight_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(_key.keyImageRight)
                    _key.keyImageRightOriginal = _key.keyImageRight
                    _HighLightedKey.Add(_key)
                    ' Only code, color and type are copied here. The glow geometry and images come
                    ' from the second layout row below.
                    Dim _tmpkey As New mseKeyboard_Key
                    _tmpkey.msekeyCode = _key.msekeyCode
                    _tmpkey.keycolor = _key.keycolor
                    _tmpkey.keyType = _key.keyType

                    Dim z = From d As MseService.mseKeyboardLayoutDto In _mseKeyboardLayouts Where (d.KeyName = _key.msekeyCode)
                            Select (d)
                    Dim _list As List(Of MseService.mseKeyboardLayoutDto) = z.ToList
                    ' With a single Return row, only the first entry exists.
                    If _list.Count > 1 Then

                        _tmpkey.keyGlowLeft = New Point(_list(1).KeyGlowLeft.Value, _list(1).KeyGlowY.Value)
                        _tmpkey.keyGlowRight = New Point(_list(1).KeyGlowRight.Value, _list(1).KeyGlowY.Value)


                        'INIT SPECIAL GLOW IMAGE -.RECTANGLE
                        _tmpkey.keyRectangle = New Rectangle(New Point(_tmpkey.keyGlowLeft.X + 7, _tmpkey.keyGlowLeft.Y), New Drawing.Size((_tmpkey.keyGlowRight.X - _tmpkey.keyGlowLeft.X) + 4, _mse_KeyGlow_LongLeft.Height))

                        'LEFT IMAGE
                        _tmpkey.keyImageLeft = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.left, _tmpkey.keycolor)

                        _tmpkey.keyImageLeft_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(_tmpkey.keyImageLeft)
                        _tmpkey.keyImageLeftOriginal = _tmpkey.keyImageLeft
                        _tmpkey.keyImageRight = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.Right, _tmpkey.keycolor)
                        _tmpkey.keyImageRight_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(_tmpkey.keyImageRight)
                        _tmpkey.keyImageRightOriginal = _tmpkey.keyImageRight
                        _tmpkey._stateON = _key._stateON
                        _HighLightedKey.Add(_tmpkey)

                    End If

                ' Reached only when the layout has a row whose name matches Keys.None. The entry
                ' gets an empty rectangle at the origin but still gets the long colored and gray
                ' images.
                ElseIf .msekeyCode = Keys.None Then
                    .keyRectangle = New Rectangle(0, 0, 0, 0)
                    'LEFT IMAGE
                    _key.keyImageLeft = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.left, _key.keycolor)

                    _key.keyImageLeft_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(_key.keyImageLeft)
                    _key.keyImageLeftOriginal = _key.keyImageLeft
                    _key.keyImageRight = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.Right, _key.keycolor)
                    _key.keyImageRight_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(_key.keyImageRight)
                    _key.keyImageRightOriginal = _key.keyImageRight
                    _HighLightedKey.Add(_key)
                Else

                    'INIT SPECIAL GLOW IMAGE -.RECTANGLE
                    .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + 7, .keyGlowLeft.Y), New Drawing.Size((.keyGlowRight.X - .keyGlowLeft.X) + 4, _mse_KeyGlow_Left.Height))
                    'LEFT IMAGE
                    _key.keyImageLeft = New Mse_LocalDB.mse_SkinProvider().GetKeyGlow(Mse_LocalDB.mse_Orientation.left, _key.keycolor)

                    ' Every other key uses the normal glow images in its color. Its rectangle
                    ' height comes from _mse_KeyGlow_Left rather than from the long image.
                    _key.keyImageLeft_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(_key.keyImageLeft)
                    _key.keyImageLeftOriginal = _key.keyImageLeft
                    _key.keyImageRight = New Mse_LocalDB.mse_SkinProvider().GetKeyGlow(Mse_LocalDB.mse_Orientation.Right, _key.keycolor)
                    _key.keyImageRight_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(_key.keyImageRight)
                    _key.keyImageRightOriginal = _key.keyImageRight
                    _HighLightedKey.Add(_key)
                End If


            End With
            ' Repaints so any drawing based on the list reflects the new entry.
            Me.Invalidate()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Turns on the non-public DoubleBuffered property of each direct child through reflection.
    ''' Each child has its own Try, so one failure does not stop the rest. Controls nested inside
    ''' the sub-panels are not touched.
    ''' </summary>
    Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try


            'PREVENT FLICKERING
            Dim aProp As Reflection.PropertyInfo

            aProp = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each _ctrl As Control In Me.Controls
                Try
                    aProp.SetValue(_ctrl, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' A rebinding from any of the three sub-panels is saved at once, unlike color changes, which
    ''' wait for the Save button. Highlights are rebuilt only if the button is hidden after the
    ''' save. A successful save hides it and a failed save leaves it as it was, so a failed save
    ''' with color edits pending skips the rebuild.
    ''' </summary>
    Private Sub Mse_control_Keybinding_action1_Key_Changed(_key As Keys) Handles Mse_control_Keybinding_debug1.Key_Changed,
        Mse_control_Keybinding_action1.Key_Changed, Mse_control_Keybinding_wasd1.Key_Changed
        Try
            If (Not _loading) Then
                SaveKeyBinding()
                If (Not button_save.Visible) Then LoadHighLightedKeys()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Mse_control_Keybinding_action1_Capture_Start(sender As mse_control_keylabel) Handles Mse_control_Keybinding_debug1.Capture_Start,
        Mse_control_Keybinding_action1.Capture_Start, Mse_control_Keybinding_wasd1.Capture_Start
        Try

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reassigns the shared list to the label that just finished capturing a key, so it refers to
    ''' the same list as its siblings.
    ''' </summary>
    Private Sub Mse_control_Keybinding_action1_Capture_End(sender As mse_control_keylabel) Handles Mse_control_Keybinding_debug1.Capture_End,
        Mse_control_Keybinding_action1.Capture_End, Mse_control_Keybinding_wasd1.Capture_End
        Try
            sender._KeyHighlighted = _HighLightedKey
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies every key and color from the three sub-panels into _mseBF1KeyBinding and sends the
    ''' whole object for the parent's clientUser. LoadKeybindings must have filled _mseBF1KeyBinding
    ''' first. If it is Nothing, the first assignment throws, nothing is sent and the button stays
    ''' as it was. Only the key binding is saved here; loadouts, macros and user options are not
    ''' sent.
    ''' </summary>
    Public Sub SaveKeyBinding()
        Dim _serviceMse As MseService.WebServiceSoapClient = Nothing
        Try
            _serviceMse = New MseService.WebServiceSoapClient

            Dim _ControlActions = Mse_control_Keybinding_action1
            'keys
            With _ControlActions
                ' Each binding takes its color from the picker's numericValue, its on-state from
                ' the picker's _stateON, and its key from the key label. The action panel writes
                ' the second grenade and knife fields only.
                _mseBF1KeyBinding.Grenade_Color2 = .grenade_color.numericValue
                _mseBF1KeyBinding.Grenade2_Color_ON = .grenade_color._stateON
                _mseBF1KeyBinding.Grenade_Key2 = .grenade_key.key

                _mseBF1KeyBinding.Knife_Color2 = .knife_color.numericValue
                _mseBF1KeyBinding.Knife2_Color_ON = .knife_color._stateON
                _mseBF1KeyBinding.Knife_Key2 = .knife_key.key

                _mseBF1KeyBinding.Crouch_Color = .crouch_color.numericValue
                _mseBF1KeyBinding.Crouch_Color_ON = .crouch_color._stateON
                _mseBF1KeyBinding.Crouch_Key = .crouch_key.key

                _mseBF1KeyBinding.Prone_Color = .prone_color.numericValue
                _mseBF1KeyBinding.Prone_Color_ON = .prone_color._stateON
                _mseBF1KeyBinding.Prone_Key = .prone_key.key

                _mseBF1KeyBinding.Reload_Color = .reload_color.numericValue
                _mseBF1KeyBinding.Reload_Color_ON = .reload_color._stateON
                _mseBF1KeyBinding.Reload_Key = .reload_key.key

                _mseBF1KeyBinding.FireMode_Color = .firemode_color.numericValue
                _mseBF1KeyBinding.FireMode_Color_ON = .firemode_color._stateON
                _mseBF1KeyBinding.FireMode_Key = .firemode_key.key

                _mseBF1KeyBinding.GasMask_Color = .gasmask_color.numericValue
                _mseBF1KeyBinding.GasMask_Color_ON = .gasmask_color._stateON
                _mseBF1KeyBinding.GasMask_Key = .gasmask_key.key

                _mseBF1KeyBinding.EAction_Color = .actionuse_color.numericValue
                _mseBF1KeyBinding.EAction_Color_ON = .actionuse_color._stateON
                _mseBF1KeyBinding.EAction_Key = .actionuse_key.key

                _mseBF1KeyBinding.ScoreBoard_Color = .scoreboard_color.numericValue
                _mseBF1KeyBinding.Scoreboard_Color_ON = .scoreboard_color._stateON
                _mseBF1KeyBinding.ScoreBoard_Key = .scoreboard_key.key

                _mseBF1KeyBinding.Menu_Color = .menu_color.numericValue
                _mseBF1KeyBinding.Menu_Color_ON = .menu_color._stateON
                _mseBF1KeyBinding.Menu_Key = .menu_key.key

                _mseBF1KeyBinding.MapZoom_Color = .mapzoom_color.numericValue
                _mseBF1KeyBinding.MapZoom_Color_ON = .mapzoom_color._stateON
                _mseBF1KeyBinding.MapZoom_Key = .mapzoom_key.key

                _mseBF1KeyBinding.FullMap_Color = .fullmap_color.numericValue
                _mseBF1KeyBinding.FullMap_Color_ON = .fullmap_color._stateON
                _mseBF1KeyBinding.FullMap_Key = .fullmap_key.key

                _mseBF1KeyBinding.SteadyScope_Color = .steadyscope_color.numericValue
                _mseBF1KeyBinding.SteadyScope_Color_ON = .steadyscope_color._stateON
                _mseBF1KeyBinding.SteadyScope_Key = .steadyscope_key.key

                _mseBF1KeyBinding.Jump_Color = .jump_color.numericValue
                _mseBF1KeyBinding.Jump_Color_ON = .jump_color._stateON
                _mseBF1KeyBinding.Jump_Key = .jump_key.key

            End With
            'debug
            Dim _ControlDebug = Mse_control_Keybinding_debug1
            With _ControlDebug
                ' In the debug panel, open maps to Debug_Key, modifier to Debug_Modifier_Key and
                ' close to Debug_Close_Key.
                _mseBF1KeyBinding.Debug_Color = .open_color.numericValue
                _mseBF1KeyBinding.Debug_Color_ON = .open_color._stateON
                _mseBF1KeyBinding.Debug_Key = .open_key.key

                _mseBF1KeyBinding.Debug_Modifier_Color = .modifier_color.numericValue
                _mseBF1KeyBinding.Debug_Modifier_Color_ON = .modifier_color._stateON
                _mseBF1KeyBinding.Debug_Modifier_Key = .modifier_key.key

                _mseBF1KeyBinding.Debug_Close_Color = .close_color.numericValue
                _mseBF1KeyBinding.Debug_Close_Color_ON = .close_color._stateON
                _mseBF1KeyBinding.Debug_Close_Key = .close_key.key

            End With
            'wasd
            Dim _ControlWasd = Mse_control_Keybinding_wasd1
            With _ControlWasd
                ' The wasd panel's left and right controls map to the StrafeLeft and StrafeRight
                ' fields.
                _mseBF1KeyBinding.Foward_Color = .foward_color.numericValue
                _mseBF1KeyBinding.Foward_Color_ON = .foward_color._stateON
                _mseBF1KeyBinding.Foward_Key = .foward_key.key


                _mseBF1KeyBinding.Backward_Color = .backward_color.numericValue
                _mseBF1KeyBinding.Backward_Color_ON = .backward_color._stateON
                _mseBF1KeyBinding.Backward_Key = .backward_key.key

                _mseBF1KeyBinding.StrafeLeft_Color = .left_color.numericValue
                _mseBF1KeyBinding.StrafeLeft_Color_ON = .left_color._stateON
                _mseBF1KeyBinding.StrafeLeft_Key = .left_key.key

                _mseBF1KeyBinding.StrafeRight_Color = .right_color.numericValue
                _mseBF1KeyBinding.StrafeRight_Color_ON = .right_color._stateON
                _mseBF1KeyBinding.StrafeRight_Key = .right_key.key

            End With

            Dim mainparent As mse_Main_1024 = Me.ParentForm
            ' The Boolean returned by the service is the only success signal the code checks.
            Dim rtnval As Boolean = _serviceMse.UpdatemseBF1KeyBinding(mainparent.clientUser, _mseBF1KeyBinding)

            ' On success the pending-change button is hidden. On failure its text becomes ERROR
            ' and its visibility is left alone, which also makes button_save_Click ignore clicks
            ' until MouseLeave resets the text.
            If rtnval Then
                button_save.Visible = False

            Else
                button_save.Text = "ERROR"
            End If

            _serviceMse.Close()
        Catch ex As Exception
            If _serviceMse IsNot Nothing Then _serviceMse.Abort()

        End Try

    End Sub


    ''' <summary>
    ''' A color picker change in any sub-panel only reveals the Save button, and not while the panel
    ''' is loading. The edited color is sent by the next SaveKeyBinding call, which may also come
    ''' from a key change.
    ''' </summary>
    Private Sub control_value_changed(sender As mse_small_colorpicker) Handles Mse_control_Keybinding_debug1.value_changed,
        Mse_control_Keybinding_action1.value_changed, Mse_control_Keybinding_wasd1.value_changed

        Try
            If (Not _loading) Then button_save.Visible = True

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Acts only while the text reads SAVE, in any case, so clicks in the ERROR state do nothing.
    ''' The click sound plays when the first user settings entry enables interface sound. An empty
    ''' settings list throws there, and the catch then skips the save.
    ''' </summary>
    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Try
            Dim _mainParent As mse_Main_1024 = Me.ParentForm
            If (_mainParent.clientUser.mseUserSettings(0).Sound_Interface) Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)

            If (button_save.Text.ToUpper = "SAVE") Then

                SaveKeyBinding()
                ' Rebuilds only when the save hid the button, meaning it succeeded. The panels
                ' then slide in again from their stored start positions.
                If (Not button_save.Visible) Then LoadHighLightedKeys()

                'DO ANIMATION
                Mse_control_Keybinding_action1.Left = LeftInitialPosition
                Mse_control_Keybinding_debug1.Left = RightInitialPosition
                Mse_control_Keybinding_wasd1.Left = RightInitialPosition
                PlayAnimationAction()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Restores the font at size 18 with its current name and resets the text to SAVE, which clears
    ''' an ERROR state left by a failed save.
    ''' </summary>
    Private Sub button_save_MouseLeave(sender As Object, e As EventArgs) Handles button_save.MouseLeave
        Try
            button_save.Font = New System.Drawing.Font(CType(sender, mseLabel).Font.Name, 18.0!)
            button_save.Text = "SAVE"
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Step size in pixels per tick: 1 for the action panel, 2 for debug and 3 for wasd.
    ''' PlayAnimationAction resets them to 200, and the tick handlers only ever halve them.
    ''' </summary>
    Private _speedAnimation1 As Integer = 20
    Private _speedAnimation2 As Integer = 20
    Private _speedAnimation3 As Integer = 20

    ''' <summary>
    ''' Set when a panel has arrived, using the same numbering as the speeds. Once True, a handler
    ''' stops restarting its timer.
    ''' </summary>
    Private _endAnimation1 As Boolean = False
    Private _endAnimation2 As Boolean = False
    Private _endAnimation3 As Boolean = False

    ''' <summary>
    ''' Starts all three slides and hides the children of each sub-panel. Each tick handler shows
    ''' its own panel's children again when the panel arrives. The panels must already be at their
    ''' start positions.
    ''' </summary>
    Public Sub PlayAnimationAction()

        Try
            ' Requests a 1 ms interval for each timer. The ticks run on the UI thread, so none can
            ' run before this method returns and has hidden the children.
            TimerAnimationAction.Interval = 1
            TimerAnimationDebug.Interval = 1
            TimerAnimationWasd.Interval = 1

            ' Resetting the flags and speeds lets a finished animation replay after a save. With a
            ' flag left True, the new run would stop after one tick.
            _endAnimation1 = False
            _endAnimation2 = False
            _endAnimation3 = False
            _speedAnimation1 = 200
            _speedAnimation2 = 200
            _speedAnimation3 = 200

            TimerAnimationAction.Start()
            TimerAnimationWasd.Start()
            TimerAnimationDebug.Start()

            For Each _ctrl As Control In Mse_control_Keybinding_action1.Controls
                _ctrl.Visible = False
            Next

            For Each _ctrl As Control In Mse_control_Keybinding_wasd1.Controls
                _ctrl.Visible = False
            Next

            For Each _ctrl As Control In Mse_control_Keybinding_debug1.Controls
                _ctrl.Visible = False
            Next

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Stops the timer first and restarts it only if the panel has not arrived, so exactly one step
    ''' runs per tick. The loop halves the step while two steps would pass the target (X + 2·speed
    ''' &gt; final), down to 1. The panel then moves only if one step keeps it strictly left of the
    ''' target; otherwise its children are shown and the animation ends. From -445 to 48 the steps
    ''' are 200, 100, 50, 50, 25, 25, 12, 12, 6, 6, 3, 1, 1, 1, and the panel stops at 47.
    ''' </summary>
    Private Sub TimerAnimationAction_Tick(sender As Object, e As EventArgs) Handles TimerAnimationAction.Tick
        Try
            TimerAnimationAction.Stop()


            While (Mse_control_Keybinding_action1.Location.X + _speedAnimation1 > LeftFinalPosition - _speedAnimation1) And (Not _speedAnimation1 = 1) And (Not _endAnimation1)
                _speedAnimation1 \= 2
            End While


            If (Mse_control_Keybinding_action1.Location.X + _speedAnimation1) < LeftFinalPosition Then
                Mse_control_Keybinding_action1.Location = New Point(Mse_control_Keybinding_action1.Location.X + _speedAnimation1, Mse_control_Keybinding_action1.Location.Y)
            Else
                For Each _ctrl As Control In Mse_control_Keybinding_action1.Controls
                    _ctrl.Visible = True
                Next
                _endAnimation1 = True
            End If

            If (Not _endAnimation1) Then TimerAnimationAction.Start()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Mirror of the action slide, moving leftward with _speedAnimation3 and _endAnimation3. It
    ''' halves while Left - 2·speed &lt; final and moves while Left - speed &gt; final. From 1370 to
    ''' 502 the steps are 200, 200, 200, 100, 50, 50, 25, 12, 12, 6, 6, 3, 1, 1, 1, and the panel
    ''' stops at 503.
    ''' </summary>
    Private Sub TimerAnimationWasd_Tick(sender As Object, e As EventArgs) Handles TimerAnimationWasd.Tick
        Try
            TimerAnimationWasd.Stop()


            While (Mse_control_Keybinding_wasd1.Left - _speedAnimation3 < (RightFinalPosition + _speedAnimation3)) And (Not _speedAnimation3 = 1) And (Not _endAnimation3)
                _speedAnimation3 \= 2
            End While


            If (Mse_control_Keybinding_wasd1.Left - _speedAnimation3) > (RightFinalPosition) Then
                Mse_control_Keybinding_wasd1.Location = New Point(Mse_control_Keybinding_wasd1.Location.X - _speedAnimation3, Mse_control_Keybinding_wasd1.Location.Y)
            Else
                For Each _ctrl As Control In Mse_control_Keybinding_wasd1.Controls
                    _ctrl.Visible = True
                Next
                _endAnimation3 = True
            End If

            If (Not _endAnimation3) Then TimerAnimationWasd.Start()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same leftward rule as the wasd slide, but with _speedAnimation2 and _endAnimation2. Both
    ''' right-hand panels target RightFinalPosition, so they finish at the same X.
    ''' </summary>
    Private Sub TimerAnimationDebug_Tick(sender As Object, e As EventArgs) Handles TimerAnimationDebug.Tick
        Try
            TimerAnimationDebug.Stop()

            While (Mse_control_Keybinding_debug1.Left - _speedAnimation2 < (RightFinalPosition + _speedAnimation2)) And (Not _speedAnimation2 = 1) And (Not _endAnimation2)
                _speedAnimation2 \= 2
            End While


            If (Mse_control_Keybinding_debug1.Left - _speedAnimation2) > (RightFinalPosition) Then
                Mse_control_Keybinding_debug1.Location = New Point(Mse_control_Keybinding_debug1.Location.X - _speedAnimation2, Mse_control_Keybinding_debug1.Location.Y)
            Else
                For Each _ctrl As Control In Mse_control_Keybinding_debug1.Controls
                    _ctrl.Visible = True
                Next
                _endAnimation2 = True
            End If

            If (Not _endAnimation2) Then TimerAnimationDebug.Start()


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Plays the hover sound when the first user settings entry enables interface sound. A missing
    ''' entry or parent form is swallowed by the catch.
    ''' </summary>
    Private Sub button_save_MouseEnter(sender As Object, e As EventArgs) Handles button_save.MouseEnter
        Try
            Dim _mainParent As mse_Main_1024 = Me.ParentForm
            If (_mainParent.clientUser.mseUserSettings(0).Sound_Interface) Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' True only while LoadHighLightedKeys is rebuilding; read by Key_Changed and value_changed. It
    ''' is declared here but used throughout the class.
    ''' </summary>
    Private _loading As Boolean = False
End Class
