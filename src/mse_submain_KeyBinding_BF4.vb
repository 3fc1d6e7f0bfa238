Imports System.Security.Cryptography
Imports Mse_LocalDB.AudioProvider
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Button

''' <summary>
''' Hosts three key-binding panels (actions, movement, debug), loads the user's game bindings and
''' keyboard layout from the web service, and builds the shared list of glowing keys that the
''' panels' key labels draw. EndMainAnimation is the entry point. It sets each panel's off-screen
''' start and on-screen end, copies corner skins from the parent form, fetches all data, rebuilds
''' the highlight list and starts three timers that slide the panels in. A changed key is saved at
''' once through SaveKeyBinding and the list is rebuilt, while a changed colour only reveals the
''' Save button, whose click saves, rebuilds and replays the slide. The _loading flag keeps these
''' handlers quiet while LoadHighLightedKeys refills the panels, and every method swallows its own
''' exceptions, so a failed step leaves the other state as it was.
''' </summary>
Public Class mse_submain_KeyBinding_BF4

    Public _loadoutmacros As Object
    ''' <summary>
    ''' Filled by LoadDataBase for the parent form's client user. LoadHighLightedKeys reads these
    ''' but never refetches them, so they hold whatever was loaded at the last EndMainAnimation.
    ''' </summary>
    Public _mseBF4Profiles As MseService.ArrayOfMseBF4ProfileDto
    ''' <summary>
    ''' Fetched fresh by LoadKeybindings on every LoadHighLightedKeys call. SaveKeyBinding
    ''' overwrites its movement, action and debug fields from the panels and sends the whole object
    ''' back, so it must be loaded before any save.
    ''' </summary>
    Public _mseBF4KeyBinding As MseService.mseBF4KeyBindingDto
    Public _mseBF4Macros As MseService.ArrayOfMseBF4MacroDto
    Public _mseBF4UserOptions As MseService.mseBF4UserOptionDto
    ''' <summary>
    ''' Layout rows that AddHighLightedKey looks up by key name; a key with no row here is never
    ''' highlighted.
    ''' </summary>
    Public _mseKeyboardLayouts As MseService.ArrayOfMseKeyboardLayoutDto
    Public _mseBF4AutoSpotMacro As MseService.mseBF4AutoSpotMacroDto
    Public _mseBF4ReviveMacro As MseService.mseBF4ReviveMacroDto
    Public _mseBF4TurnMacro As MseService.mseBF4TurnMacroDto
    ''' <summary>
    ''' Shared list of keys to glow, built by LoadHighLightedKeys and handed by reference to every
    ''' key label in the three panels, so clearing and refilling it changes what those labels see
    ''' without reassigning it.
    ''' </summary>
    Public _HighLightedKey As List(Of mseKeyboard_Key)

    Dim _mse_KeyGlow_Offset_Left As Point = New Point(8, 12)
    Dim _mse_KeyGlow_Offset_Right As Point = New Point(8, 12)
    ''' <summary>
    ''' Default-colour glow images, loaded once by SetSkinImages. AddHighLightedKey takes each
    ''' rectangle's height from the normal or long left image, so these must be loaded before any
    ''' key is added.
    ''' </summary>
    Dim _mse_KeyGlow_Left As Image = Nothing
    Dim _mse_KeyGlow_Right As Image = Nothing
    Dim _mse_KeyGlow_Enter As Image = Nothing
    Dim _mse_KeyGlow_LongLeft As Image = Nothing
    Dim _mse_KeyGlow_LongRight As Image = Nothing
    Dim _SelectionColor As Color = Color.White
    ''' <summary>
    ''' Slide positions computed once in EndMainAnimation. The left pair is for the action panel;
    ''' the right pair is shared by the debug and movement panels, which sit at the same X. A
    ''' LeftInitialPosition of 0 marks them as not yet computed.
    ''' </summary>
    Dim LeftInitialPosition As Integer = 0
    Dim RightInitialPosition As Integer = 0
    Dim LeftFinalPosition As Integer = 0
    Dim RightFinalPosition As Integer = 0
    Public _selectedKey As Keys = Keys.None
    Private Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' True while LoadHighLightedKeys rebuilds the list and refills the panels; the Key_Changed and
    ''' value_changed handlers ignore events while it is set, so a reload does not start a save.
    ''' </summary>
    Private _loading As Boolean = False
    ''' <summary>
    ''' Current step in pixels per tick for the action (1), debug (2) and movement (3) slides.
    ''' PlayAnimationAction resets each to 200 and the tick handlers halve it as the panel nears its
    ''' target.
    ''' </summary>
    Private _speedAnimation1 As Integer = 20
    Private _speedAnimation2 As Integer = 20
    Private _speedAnimation3 As Integer = 20
    ''' <summary>
    ''' Set by each tick handler once its panel has arrived; this stops further halving and keeps
    ''' that timer from restarting.
    ''' </summary>
    Private _endAnimation1 As Boolean = False
    Private _endAnimation2 As Boolean = False
    Private _endAnimation3 As Boolean = False

    ''' <summary>
    ''' WS_EX_COMPOSITED makes Windows paint this control and its children in one double-buffered
    ''' pass, which cuts flicker while the panels slide over each other.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000 ' Turn on WS_EX_COMPOSITED
            Return cp
        End Get
    End Property

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        Me.UpdateStyles()
        ' Runs after InitializeComponent so the designer-created children exist and can be hidden
        ' until EndMainAnimation shows them.
        Init_mse_main_devices()
    End Sub


    Private Sub Init_mse_main_devices()
        Try
            Me.BackColor = Color.Transparent
            ' Makes sure the shared highlight list exists before any handler or AddHighLightedKey
            ' touches it.
            If _HighLightedKey Is Nothing Then _HighLightedKey = New List(Of mseKeyboard_Key)

            ' Every direct child, the panels and the Save button included, starts hidden;
            ' EndMainAnimation makes them visible.
            For Each _c As Control In Me.Controls
                _c.Visible = False
            Next
        Catch ex As Exception
            'ignore
        End Try
    End Sub
    Private Sub SetSkinImages()
        Try

            Dim p As New Mse_LocalDB.mse_SkinProvider

            ' Images are fetched only on the first call and later calls just repaint. The trailing
            ' 0 asks for the default colour; AddHighLightedKey fetches per-key colours itself.
            If _mse_KeyGlow_Left Is Nothing Then
                _mse_KeyGlow_Left = p.GetKeyGlow(Mse_LocalDB.mse_Orientation.LeftSide, 0)
                _mse_KeyGlow_Right = p.GetKeyGlow(Mse_LocalDB.mse_Orientation.RightSide, 0)
                _mse_KeyGlow_Enter = p.GetKeyGlowEnter(0)
                _mse_KeyGlow_LongLeft = p.GetKeyGlowLong(Mse_LocalDB.mse_Orientation.LeftSide, 0)
                _mse_KeyGlow_LongRight = p.GetKeyGlowLong(Mse_LocalDB.mse_Orientation.RightSide, 0)
            End If

            p.Dispose()
            p = Nothing
            Me.Invalidate()

        Catch ex As Exception
            'ignore
        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ' Only the quality settings change here, and all real drawing is left to the base class
        ' and the child controls. The inner Try keeps a failure in these settings from skipping
        ' the base paint, and the Finally makes sure MyBase.OnPaint always runs.
        Try
            ' generic
            Try
                Dim g As Graphics = e.Graphics
                g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            Catch ex As Exception
            End Try

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub
    Public Sub InitClientValues()
        Try

        Catch ex As Exception
            'ignore
        End Try
    End Sub
    ''' <summary>
    ''' Shows the page: it places the panels off-screen, loads skin and data, builds the highlights
    ''' and starts the slide-in. The order matters, because the highlights need both the layout data
    ''' and the glow images.
    ''' </summary>
    Public Sub EndMainAnimation()
        Try
            ' Computed on the first call only. Later calls, and button_save_Click, find the panels
            ' already moved, so reading their Left again would turn an off-screen position into
            ' the target. With the designer sizes, the action panel starts at 0 - 425 - 20 = -445
            ' and ends at 48; debug and movement start at 950 + 400 + 20 = 1370 and end at 502.
            If LeftInitialPosition = 0 Then
                LeftInitialPosition = 0 - Mse_control_Keybinding_action1.Width - 20
                LeftFinalPosition = Mse_control_Keybinding_action1.Left

                RightInitialPosition = Me.Width + Mse_control_Keybinding_debug1.Width + 20
                RightFinalPosition = Mse_control_Keybinding_debug1.Left
            End If

            Mse_control_Keybinding_action1.Left = LeftInitialPosition
            Mse_control_Keybinding_debug1.Left = RightInitialPosition
            ' The movement panel uses the debug panel's positions because both share the designer
            ' X of 502.
            Mse_control_Keybinding_wasd1.Left = RightInitialPosition

            For Each _c As Control In Me.Controls
                _c.Visible = True
            Next
            ' The loop above also showed the Save button, so it is hidden again until a colour
            ' changes.
            button_save.Visible = False
            SetSkinImages()

            ' Requires the parent form to be Mse_Main_1024. Otherwise the cast throws and the
            ' Catch skips the rest of the setup, including the data load.
            Dim mainForm As Mse_Main_1024 = CType(Me.ParentForm, Mse_Main_1024)
            ' Each panel draws with the same corner images that the main form uses for its own
            ' skin.
            With Mse_control_Keybinding_action1
                ._mse_BottomLeft_Corner = mainForm._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = mainForm._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = mainForm._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = mainForm._mse_skin_main_RTCorner
            End With
            With Mse_control_Keybinding_wasd1
                ._mse_BottomLeft_Corner = mainForm._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = mainForm._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = mainForm._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = mainForm._mse_skin_main_RTCorner
            End With
            With Mse_control_Keybinding_debug1
                ._mse_BottomLeft_Corner = mainForm._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = mainForm._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = mainForm._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = mainForm._mse_skin_main_RTCorner
            End With
            ' Fixed order: LoadDataBase supplies layouts, profiles, macros and options,
            ' SetSkinImages above supplies the image heights, and only then can
            ' LoadHighLightedKeys build rectangles.
            LoadDataBase()
            LoadHighLightedKeys()

            ' The panels' inner controls are hidden here and reappear as each panel finishes
            ' sliding.
            PlayAnimationAction()
        Catch ex As Exception
            'ignore()
        End Try
    End Sub
    ''' <summary>
    ''' Fetches the seven per-user data sets in one client session, then closes it. If a call
    ''' throws, the fields after it keep their previous values (Nothing on the first load), and code
    ''' that later loops over them fails inside its own Try.
    ''' </summary>
    Private Sub LoadDataBase()
        Dim _soap As MseService.WebServiceSoapClient = Nothing
        Try
            _soap = New MseService.WebServiceSoapClient
            Dim mainForm = CType(Me.ParentForm, Mse_Main_1024)

            _mseBF4Profiles = _soap.getmseBF4Profile(mainForm.clientUser)
            _mseBF4Macros = _soap.getmseBF4Macro(mainForm.clientUser)
            _mseBF4UserOptions = _soap.getmseBF4UserOption(mainForm.clientUser)
            _mseBF4AutoSpotMacro = _soap.getmseBF4AutoSpotMacro(mainForm.clientUser)
            _mseBF4ReviveMacro = _soap.getmseBF4ReviveMacro(mainForm.clientUser)
            _mseBF4TurnMacro = _soap.getmseBF4TurnMacro(mainForm.clientUser)
            _mseKeyboardLayouts = _soap.getMseKeyboardLayout(mainForm.clientUser)
            _soap.Close()

        Catch ex As Exception
            If _soap IsNot Nothing Then _soap.Abort()
            'ignore
        End Try
    End Sub
    ''' <summary>
    ''' Kept apart from LoadDataBase so that each highlight rebuild reads the bindings just written
    ''' by SaveKeyBinding rather than the copy from page load.
    ''' </summary>
    Private Sub LoadKeybindings()
        Dim _soap As MseService.WebServiceSoapClient = Nothing
        Try
            _soap = New MseService.WebServiceSoapClient
            Dim mainForm = CType(Me.ParentForm, Mse_Main_1024)

            _mseBF4KeyBinding = _soap.getmseBF4KeyBinding(mainForm.clientUser)
            _soap.Close()
        Catch ex As Exception
            If _soap IsNot Nothing Then _soap.Abort()
            'ignore
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the highlight list from every binding source and pushes it to each key label.
    ''' AddHighLightedKey drops a key code already in the list, so the order below sets priority:
    ''' loadout profiles, macros, movement, weapon keys, macro options, spot, revive and turn
    ''' macros, actions, and debug keys last. For example, if a profile and the jump action both use
    ''' Space, Space glows in the profile's colour and keyType.
    ''' </summary>
    Private Sub LoadHighLightedKeys()
        Try
            ' Set before the reload so that events raised while the panels are refilled are
            ' ignored by the save handlers.
            _loading = True
            LoadKeybindings()

            ' Cleared rather than replaced, so labels already holding the list keep the same
            ' object.
            If _HighLightedKey Is Nothing Then
                _HighLightedKey = New List(Of mseKeyboard_Key)
            Else
                _HighLightedKey.Clear()
            End If

            Dim _k As mseKeyboard_Key
            ' Each profile adds its class key as a loadout key, with its colour value later passed
            ' on to the skin provider.
            For Each _item In _mseBF4Profiles
                _k = New mseKeyboard_Key
                _k.msekeyCode = CType(_item.Class_Key, Keys)
                _k.keycolor = _item.Class_Color
                _k._stateON = _item.Class_Color_ON
                _k.keyType = enumTypeKey.loadout
                AddHighLightedKey(_k)
            Next

            ' Macros contribute only their loadout key, with the primary colour and on-state.
            For Each _item In _mseBF4Macros
                _k = New mseKeyboard_Key
                _k.msekeyCode = CType(_item.Loadout_Key, Keys)
                _k.keycolor = _item.Loadout_Primary_Color
                _k._stateON = _item.Loadout_Primary_Color_ON
                _k.keyType = enumTypeKey.macro
                AddHighLightedKey(_k)
            Next

            ' Movement keys come from the binding object just fetched and are typed wasd.
            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.Foward_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.Foward_Color
            _k._stateON = _mseBF4KeyBinding.Foward_Color_ON
            _k.keyType = enumTypeKey.wasd
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.Backward_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.Backward_Color
            _k._stateON = _mseBF4KeyBinding.Backward_Color_ON
            _k.keyType = enumTypeKey.wasd
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.StrafeLeft_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.StrafeLeft_Color
            _k._stateON = _mseBF4KeyBinding.StrafeLeft_Color_ON
            _k.keyType = enumTypeKey.wasd
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.StrafeRight_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.StrafeRight_Color
            _k._stateON = _mseBF4KeyBinding.StrafeRight_Color_ON
            _k.keyType = enumTypeKey.wasd
            AddHighLightedKey(_k)

            ' Primary, secondary, both gadgets and the first grenade and knife fields are typed
            ' ski; the second grenade and knife fields are added further down as action keys.
            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.Primary_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.Primary_Color
            _k._stateON = _mseBF4KeyBinding.Primary_Color_ON
            _k.keyType = enumTypeKey.ski
            AddHighLightedKey(_k)
            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.Secondary_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.Secondary_Color
            _k._stateON = _mseBF4KeyBinding.Secondary_Color_ON
            _k.keyType = enumTypeKey.ski
            AddHighLightedKey(_k)
            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.GadgetOne_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.GadgetOne_Color
            _k._stateON = _mseBF4KeyBinding.GadgetOne_Color_ON
            _k.keyType = enumTypeKey.ski
            AddHighLightedKey(_k)
            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.GadgetTwo_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.GadgetTwo_Color
            _k._stateON = _mseBF4KeyBinding.GadgetTwo_Color_ON
            _k.keyType = enumTypeKey.ski
            AddHighLightedKey(_k)
            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.Grenade_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.Grenade_Color
            _k._stateON = _mseBF4KeyBinding.Grenade_Color_ON
            _k.keyType = enumTypeKey.ski
            AddHighLightedKey(_k)
            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.Knife_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.Knife_Color
            _k._stateON = _mseBF4KeyBinding.Knife_Color_ON
            _k.keyType = enumTypeKey.ski
            AddHighLightedKey(_k)

            ' Macro options from the user options set, all typed submacro, with the keyboard fire
            ' button among them.
            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4UserOptions.Macro_Aim_Key, Keys)
            _k.keycolor = _mseBF4UserOptions.Macro_Aim_Color
            _k._stateON = _mseBF4UserOptions.Macro_Aim_Color_ON
            _k.keyType = enumTypeKey.submacro
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4UserOptions.Macro_Autoburst1_Key, Keys)
            _k.keycolor = _mseBF4UserOptions.Macro_Autoburst1_Color
            _k._stateON = _mseBF4UserOptions.Macro_Autoburst1_Color_ON
            _k.keyType = enumTypeKey.submacro
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4UserOptions.Macro_Autoburst2_Key, Keys)
            _k.keycolor = _mseBF4UserOptions.Macro_Autoburst2_Color
            _k._stateON = _mseBF4UserOptions.Macro_Autoburst2_Color_ON
            _k.keyType = enumTypeKey.submacro
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4UserOptions.Macro_Expert_Key, Keys)
            _k.keycolor = _mseBF4UserOptions.Macro_Expert_Color
            _k._stateON = _mseBF4UserOptions.Macro_Expert_Color_ON
            _k.keyType = enumTypeKey.submacro
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4UserOptions.Macro_Normal_Key, Keys)
            _k.keycolor = _mseBF4UserOptions.Macro_Normal_Color
            _k._stateON = _mseBF4UserOptions.Macro_Normal_Color_ON
            _k.keyType = enumTypeKey.submacro
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4UserOptions.Macro_NormalBurst_Key, Keys)
            _k.keycolor = _mseBF4UserOptions.Macro_NormalBurst_Color
            _k._stateON = _mseBF4UserOptions.Macro_NormalBurst_Color_ON
            _k.keyType = enumTypeKey.submacro
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4UserOptions.Macro_OneKeyStart_Key, Keys)
            _k.keycolor = _mseBF4UserOptions.Macro_OneKeyStart_Color
            _k._stateON = _mseBF4UserOptions.Macro_OneKeyStart_Color_ON
            _k.keyType = enumTypeKey.submacro
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4UserOptions.Keyboard_FireButton_Key, Keys)
            _k.keycolor = _mseBF4UserOptions.Keyboard_FireButton_Color
            _k._stateON = _mseBF4UserOptions.Keyboard_FireButton_Color_ON
            _k.keyType = enumTypeKey.submacro
            AddHighLightedKey(_k)


            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4AutoSpotMacro.AutoSpot_Key, Keys)
            _k.keycolor = _mseBF4AutoSpotMacro.Autospot_Color
            _k._stateON = _mseBF4AutoSpotMacro.Autospot_Color_ON
            _k.keyType = enumTypeKey.submacro
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4ReviveMacro.Revive_Key, Keys)
            _k.keycolor = _mseBF4ReviveMacro.Revive_Color
            _k.keyType = enumTypeKey.submacro
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4TurnMacro.Turn_Key, Keys)
            _k.keycolor = _mseBF4TurnMacro.Turn_Color
            _k._stateON = _mseBF4TurnMacro.Turn_Color_ON
            _k.keyType = enumTypeKey.submacro
            AddHighLightedKey(_k)

            ' Grenade_Key2 and Knife_Key2 are the slots the action panel edits; SaveKeyBinding
            ' writes back to these, not to Grenade_Key and Knife_Key.
            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.Grenade_Key2, Keys)
            _k.keycolor = _mseBF4KeyBinding.Grenade_Color2
            _k._stateON = _mseBF4KeyBinding.Grenade2_Color_ON
            _k.keyType = enumTypeKey.action
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.Knife_Key2, Keys)
            _k.keycolor = _mseBF4KeyBinding.Knife_Color2
            _k._stateON = _mseBF4KeyBinding.Knife2_Color_ON
            _k.keyType = enumTypeKey.action
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.Crouch_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.Crouch_Color
            _k._stateON = _mseBF4KeyBinding.Crouch_Color_ON
            _k.keyType = enumTypeKey.action
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.Prone_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.Prone_Color
            _k._stateON = _mseBF4KeyBinding.Prone_Color_ON
            _k.keyType = enumTypeKey.action
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.Reload_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.Reload_Color
            _k._stateON = _mseBF4KeyBinding.Reload_Color_ON
            _k.keyType = enumTypeKey.action
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.FireMode_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.FireMode_Color
            _k._stateON = _mseBF4KeyBinding.FireMode_Color_ON
            _k.keyType = enumTypeKey.action
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.GasMask_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.GasMask_Color
            _k._stateON = _mseBF4KeyBinding.GasMask_Color_ON
            _k.keyType = enumTypeKey.action
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.EAction_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.EAction_Color
            _k._stateON = _mseBF4KeyBinding.EAction_Color_ON
            _k.keyType = enumTypeKey.action
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.ScoreBoard_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.ScoreBoard_Color
            _k._stateON = _mseBF4KeyBinding.Scoreboard_Color_ON
            _k.keyType = enumTypeKey.action
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.Menu_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.Menu_Color
            _k._stateON = _mseBF4KeyBinding.Menu_Color_ON
            _k.keyType = enumTypeKey.action
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.MapZoom_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.MapZoom_Color
            _k._stateON = _mseBF4KeyBinding.MapZoom_Color_ON
            _k.keyType = enumTypeKey.action
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.FullMap_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.FullMap_Color
            _k._stateON = _mseBF4KeyBinding.FullMap_Color_ON
            _k.keyType = enumTypeKey.action
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.SteadyScope_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.SteadyScope_Color
            _k._stateON = _mseBF4KeyBinding.SteadyScope_Color_ON
            _k.keyType = enumTypeKey.action
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.Jump_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.Jump_Color
            _k._stateON = _mseBF4KeyBinding.Jump_Color_ON
            _k.keyType = enumTypeKey.action
            AddHighLightedKey(_k)

            ' Debug keys come last, so they glow only when no earlier source has claimed the same
            ' key.
            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.Debug_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.Debug_Color
            _k._stateON = _mseBF4KeyBinding.Debug_Color_ON
            _k.keyType = enumTypeKey.debug
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.Debug_Modifier_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.Debug_Modifier_Color
            _k._stateON = _mseBF4KeyBinding.Debug_Modifier_Color_ON
            _k.keyType = enumTypeKey.debug
            AddHighLightedKey(_k)

            _k = New mseKeyboard_Key
            _k.msekeyCode = CType(_mseBF4KeyBinding.Debug_Close_Key, Keys)
            _k.keycolor = _mseBF4KeyBinding.Debug_Close_Color
            _k._stateON = _mseBF4KeyBinding.Debug_Close_Color_ON
            _k.keyType = enumTypeKey.debug
            AddHighLightedKey(_k)


            ' Only controls whose exact type is mse_control_keylabel get the list, because a
            ' subclass would fail the GetType equality test. InitClientValues then refreshes the
            ' panel while _loading still silences the save handlers.
            With Mse_control_Keybinding_action1
                For Each _c As Control In .Controls
                    If GetType(mse_control_keylabel) = _c.GetType Then
                        CType(_c, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                    End If
                Next
                .InitClientValues()

            End With

            With Mse_control_Keybinding_wasd1
                For Each _c As Control In .Controls
                    If GetType(mse_control_keylabel) = _c.GetType Then
                        CType(_c, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                    End If
                Next
                .InitClientValues()
            End With

            With Mse_control_Keybinding_debug1
                For Each _c As Control In .Controls
                    If GetType(mse_control_keylabel) = _c.GetType Then
                        CType(_c, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                    End If
                Next
                .InitClientValues()
            End With


            ' From here on the handlers react to edits again.
            _loading = False
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Adds one key to the highlight list with its glow anchors, rectangle, and coloured and
    ''' greyscale images. Keys with no layout row are ignored, and so is a key code already present,
    ''' so the first caller wins. Needs _mseKeyboardLayouts and the images from SetSkinImages;
    ''' without them the Catch swallows the error and the key is not added.
    ''' </summary>
    Public Sub AddHighLightedKey(_key As mseKeyboard_Key)
        Try
            ' Layout rows are matched by KeyName against the Keys value, and only the first match
            ' is used here, except for Enter below.
            Dim _setup = _mseKeyboardLayouts.Where(Function(e) e.KeyName = _key.msekeyCode).Select(Function(q) q).FirstOrDefault
            If _setup Is Nothing Then
            Else
                ' The duplicate test compares the key code only, whatever the keyType or colour.
                Dim _checkduplicate = _HighLightedKey.Where(Function(e) e.msekeyCode = _key.msekeyCode).FirstOrDefault
                If _checkduplicate Is Nothing Then
                    With _key
                        ' Both glow anchors share the row's KeyGlowY.
                        .keyGlowLeft = New Point(_setup.KeyGlowLeft.Value, _setup.KeyGlowY.Value)
                        .keyGlowRight = New Point(_setup.KeyGlowRight.Value, _setup.KeyGlowY.Value)

                        If .msekeyCode = Keys.Add Then
                            ' The rectangle starts 7 px right of the left anchor and is the anchor
                            ' gap plus 4 wide. For example, KeyGlowLeft 100, KeyGlowRight 160 and
                            ' KeyGlowY 40 give a rectangle at (107, 40), 64 wide and as tall as
                            ' the long glow image. Keys.Add uses the long images.
                            .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + 7, .keyGlowLeft.Y), New Size(.keyGlowRight.X - .keyGlowLeft.X + 4, _mse_KeyGlow_LongLeft.Height))
                            ' Each side keeps the coloured image, a greyscale copy from
                            ' MakeGrayscale, and a second reference to the same coloured image in
                            ' the Original field.
                            .keyImageLeft = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.LeftSide, _key.keycolor)
                            .keyImageLeft_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(CType(.keyImageLeft, Bitmap))
                            .keyImageLeftOriginal = .keyImageLeft
                            .keyImageRight = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.RightSide, _key.keycolor)
                            .keyImageRight_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(CType(.keyImageRight, Bitmap))
                            .keyImageRightOriginal = .keyImageRight
                            _HighLightedKey.Add(_key)
                        ElseIf .msekeyCode = Keys.Enter Then
                            .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + 7, .keyGlowLeft.Y), New Size(.keyGlowRight.X - .keyGlowLeft.X + 4, _mse_KeyGlow_LongLeft.Height))
                            .keyImageLeft = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.LeftSide, _key.keycolor)
                            .keyImageLeft_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(CType(.keyImageLeft, Bitmap))
                            .keyImageLeftOriginal = .keyImageLeft
                            .keyImageRight = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.RightSide, _key.keycolor)
                            .keyImageRight_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(CType(.keyImageRight, Bitmap))
                            .keyImageRightOriginal = .keyImageRight
                            _HighLightedKey.Add(_key)

                            ' Enter gets a second highlight built from the second layout row with
                            ' the same key name, carrying the same colour, type and on-state. It
                            ' is added straight to the list, so the duplicate test does not block
                            ' it; with only one row there is just the first highlight.
                            Dim _keyEnterMirror As New mseKeyboard_Key
                            _keyEnterMirror.msekeyCode = _key.msekeyCode
                            _keyEnterMirror.keycolor = _key.keycolor
                            _keyEnterMirror.keyType = _key.keyType
                            Dim _setupEnter As List(Of MseService.mseKeyboardLayoutDto) = _mseKeyboardLayouts.Where(Function(q) q.KeyName = _key.msekeyCode).Select(Function(q) q).ToList
                            If _setupEnter.Count > 1 Then
                                _keyEnterMirror.keyGlowLeft = New Point(_setupEnter(1).KeyGlowLeft.Value, _setupEnter(1).KeyGlowY.Value)
                                _keyEnterMirror.keyGlowRight = New Point(_setupEnter(1).KeyGlowRight.Value, _setupEnter(1).KeyGlowY.Value)
                                _keyEnterMirror.keyRectangle = New Rectangle(New Point(_keyEnterMirror.keyGlowLeft.X + 7, _keyEnterMirror.keyGlowLeft.Y), New Size(_keyEnterMirror.keyGlowRight.X - _keyEnterMirror.keyGlowLeft.X + 4, _mse_KeyGlow_LongLeft.Height))
                                _keyEnterMirror.keyImageLeft = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.LeftSide, _keyEnterMirror.keycolor)
                                _keyEnterMirror.keyImageLeft_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(CType(_keyEnterMirror.keyImageLeft, Bitmap))
                                _keyEnterMirror.keyImageLeftOriginal = _keyEnterMirror.keyImageLeft
                                _keyEnterMirror.keyImageRight = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.RightSide, _keyEnterMirror.keycolor)
                                _keyEnterMirror.keyImageRight_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(CType(_keyEnterMirror.keyImageRight, Bitmap))
                                _keyEnterMirror.keyImageRightOriginal = _keyEnterMirror.keyImageRight
                                _keyEnterMirror._stateON = ._stateON
                                _HighLightedKey.Add(_keyEnterMirror)
                            End If
                        ' An unbound key, when the layout has a row for it, gets an empty
                        ' rectangle and so draws nowhere. It still enters the list, so later
                        ' Keys.None entries count as duplicates and are dropped.
                        ElseIf .msekeyCode = Keys.None Then
                            .keyRectangle = New Rectangle(0, 0, 0, 0)
                            .keyImageLeft = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.LeftSide, _key.keycolor)
                            .keyImageLeft_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(CType(.keyImageLeft, Bitmap))
                            .keyImageLeftOriginal = .keyImageLeft
                            .keyImageRight = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.RightSide, _key.keycolor)
                            .keyImageRight_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(CType(.keyImageRight, Bitmap))
                            .keyImageRightOriginal = .keyImageRight
                            _HighLightedKey.Add(_key)

                        Else
                            ' Ordinary keys use the normal glow images and take their height from
                            ' the default left glow.
                            .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + 7, .keyGlowLeft.Y), New Size(.keyGlowRight.X - .keyGlowLeft.X + 4, _mse_KeyGlow_Left.Height))
                            .keyImageLeft = New Mse_LocalDB.mse_SkinProvider().GetKeyGlow(Mse_LocalDB.mse_Orientation.LeftSide, _key.keycolor)
                            .keyImageLeft_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(CType(.keyImageLeft, Bitmap))
                            .keyImageLeftOriginal = .keyImageLeft
                            .keyImageRight = New Mse_LocalDB.mse_SkinProvider().GetKeyGlow(Mse_LocalDB.mse_Orientation.RightSide, _key.keycolor)
                            .keyImageRight_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(CType(.keyImageRight, Bitmap))
                            .keyImageRightOriginal = .keyImageRight
                            _HighLightedKey.Add(_key)
                        End If
                    End With
                End If
            End If

            ' Repaints after every call, including calls that added nothing.
            Me.Invalidate()

        Catch ex As Exception
            'ignore()
        End Try
    End Sub
    ''' <summary>
    ''' DoubleBuffered is protected on Control, so it is set through reflection on each direct
    ''' child. The inner Try keeps one failing child from stopping the others.
    ''' </summary>
    Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim _doublebuffered As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each _c As Control In Me.Controls
                Try
                    _doublebuffered.SetValue(_c, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A key change saves at once, unlike a colour change, which waits for the Save button.
    ''' SaveKeyBinding hides the button on success, so the highlight rebuild follows a successful
    ''' save; after a failed save with the button already showing, the rebuild is skipped.
    ''' </summary>
    Private Sub Mse_control_Keybinding_action1_Key_Changed(_key As System.Windows.Forms.Keys) Handles Mse_control_Keybinding_action1.Key_Changed, Mse_control_Keybinding_debug1.Key_Changed, Mse_control_Keybinding_wasd1.Key_Changed
        Try
            If _loading = False Then
                SaveKeyBinding()
                If button_save.Visible = False Then LoadHighLightedKeys()
            End If

        Catch ex As Exception
        End Try
    End Sub
    Private Sub Mse_control_Keybinding_action1_Capture_Start(_sender As mse_control_keylabel) Handles Mse_control_Keybinding_action1.Capture_Start, Mse_control_Keybinding_debug1.Capture_Start, Mse_control_Keybinding_wasd1.Capture_Start
        Try
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Hands the shared list back to the label that just finished capturing a key, so it draws from
    ''' the current list.
    ''' </summary>
    Private Sub Mse_control_Keybinding_action1_Capture_End(_sender As mse_control_keylabel) Handles Mse_control_Keybinding_action1.Capture_End, Mse_control_Keybinding_debug1.Capture_End, Mse_control_Keybinding_wasd1.Capture_End
        Try
            _sender._KeyHighlighted = _HighLightedKey

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Copies every key and colour from the three panels into the binding object from
    ''' LoadKeybindings and sends it whole to the service. Each key is stored as the integer value
    ''' of its Keys code, and each colour as the picker's numeric value plus its on-state. Fields
    ''' not set here, such as Grenade_Key and Primary_Key, go back with whatever was loaded.
    ''' </summary>
    Public Sub SaveKeyBinding()
        Dim _soap As MseService.WebServiceSoapClient = Nothing
        Try
            _soap = New MseService.WebServiceSoapClient
            Dim _result As Boolean
            With Mse_control_Keybinding_action1
                ' The action panel's grenade and knife edit the second slots.
                _mseBF4KeyBinding.Grenade_Color2 = .grenade_color.numericValue
                _mseBF4KeyBinding.Grenade2_Color_ON = .grenade_color._stateON
                _mseBF4KeyBinding.Grenade_Key2 = CType(.grenade_key.key, Integer)

                _mseBF4KeyBinding.Knife_Color2 = .knife_color.numericValue
                _mseBF4KeyBinding.Knife2_Color_ON = .knife_color._stateON
                _mseBF4KeyBinding.Knife_Key2 = CType(.knife_key.key, Integer)

                _mseBF4KeyBinding.Crouch_Color = .crouch_color.numericValue
                _mseBF4KeyBinding.Crouch_Color_ON = .crouch_color._stateON
                _mseBF4KeyBinding.Crouch_Key = CType(.crouch_key.key, Integer)

                _mseBF4KeyBinding.Prone_Color = .prone_color.numericValue
                _mseBF4KeyBinding.Prone_Color_ON = .prone_color._stateON
                _mseBF4KeyBinding.Prone_Key = CType(.prone_key.key, Integer)

                _mseBF4KeyBinding.Reload_Color = .reload_color.numericValue
                _mseBF4KeyBinding.Reload_Color_ON = .reload_color._stateON
                _mseBF4KeyBinding.Reload_Key = CType(.reload_key.key, Integer)

                _mseBF4KeyBinding.FireMode_Color = .firemode_color.numericValue
                _mseBF4KeyBinding.FireMode_Color_ON = .firemode_color._stateON
                _mseBF4KeyBinding.FireMode_Key = CType(.firemode_key.key, Integer)

                _mseBF4KeyBinding.GasMask_Color = .gasmask_color.numericValue
                _mseBF4KeyBinding.GasMask_Color_ON = .gasmask_color._stateON
                _mseBF4KeyBinding.GasMask_Key = CType(.gasmask_key.key, Integer)

                _mseBF4KeyBinding.EAction_Color = .actionuse_color.numericValue
                _mseBF4KeyBinding.EAction_Color_ON = .actionuse_color._stateON
                _mseBF4KeyBinding.EAction_Key = CType(.actionuse_key.key, Integer)

                _mseBF4KeyBinding.ScoreBoard_Color = .scoreboard_color.numericValue
                _mseBF4KeyBinding.Scoreboard_Color_ON = .scoreboard_color._stateON
                _mseBF4KeyBinding.ScoreBoard_Key = CType(.scoreboard_key.key, Integer)

                _mseBF4KeyBinding.Menu_Color = .menu_color.numericValue
                _mseBF4KeyBinding.Menu_Color_ON = .menu_color._stateON
                _mseBF4KeyBinding.Menu_Key = CType(.menu_key.key, Integer)

                _mseBF4KeyBinding.MapZoom_Color = .mapzoom_color.numericValue
                _mseBF4KeyBinding.MapZoom_Color_ON = .mapzoom_color._stateON
                _mseBF4KeyBinding.MapZoom_Key = CType(.mapzoom_key.key, Integer)

                _mseBF4KeyBinding.FullMap_Color = .fullmap_color.numericValue
                _mseBF4KeyBinding.FullMap_Color_ON = .fullmap_color._stateON
                _mseBF4KeyBinding.FullMap_Key = CType(.fullmap_key.key, Integer)

                _mseBF4KeyBinding.SteadyScope_Color = .steadyscope_color.numericValue
                _mseBF4KeyBinding.SteadyScope_Color_ON = .steadyscope_color._stateON
                _mseBF4KeyBinding.SteadyScope_Key = CType(.steadyscope_key.key, Integer)

                _mseBF4KeyBinding.Jump_Color = .jump_color.numericValue
                _mseBF4KeyBinding.Jump_Color_ON = .jump_color._stateON
                _mseBF4KeyBinding.Jump_Key = CType(.jump_key.key, Integer)
            End With

            With Mse_control_Keybinding_debug1
                _mseBF4KeyBinding.Debug_Color = .open_color.numericValue
                _mseBF4KeyBinding.Debug_Color_ON = .open_color._stateON
                _mseBF4KeyBinding.Debug_Key = CType(.open_key.key, Integer)

                _mseBF4KeyBinding.Debug_Modifier_Color = .modifier_color.numericValue
                _mseBF4KeyBinding.Debug_Modifier_Color_ON = .modifier_color._stateON
                _mseBF4KeyBinding.Debug_Modifier_Key = CType(.modifier_key.key, Integer)

                _mseBF4KeyBinding.Debug_Close_Color = .close_color.numericValue
                _mseBF4KeyBinding.Debug_Close_Color_ON = .close_color._stateON
                _mseBF4KeyBinding.Debug_Close_Key = CType(.close_key.key, Integer)
            End With

            With Mse_control_Keybinding_wasd1
                _mseBF4KeyBinding.Foward_Color = .foward_color.numericValue
                _mseBF4KeyBinding.Foward_Color_ON = .foward_color._stateON
                _mseBF4KeyBinding.Foward_Key = CType(.foward_key.key, Integer)

                _mseBF4KeyBinding.Backward_Color = .backward_color.numericValue
                _mseBF4KeyBinding.Backward_Color_ON = .backward_color._stateON
                _mseBF4KeyBinding.Backward_Key = CType(.backward_key.key, Integer)

                _mseBF4KeyBinding.StrafeLeft_Color = .left_color.numericValue
                _mseBF4KeyBinding.StrafeLeft_Color_ON = .left_color._stateON
                _mseBF4KeyBinding.StrafeLeft_Key = CType(.left_key.key, Integer)

                _mseBF4KeyBinding.StrafeRight_Color = .right_color.numericValue
                _mseBF4KeyBinding.StrafeRight_Color_ON = .right_color._stateON
                _mseBF4KeyBinding.StrafeRight_Key = CType(.right_key.key, Integer)
            End With

            ' On success the Save button is hidden, which callers test before rebuilding
            ' highlights. On failure it reads ERROR; button_save_MouseLeave restores SAVE, and
            ' only then will a click save again.
            _result = _soap.UpdatemseBF4KeyBinding(CType(Me.ParentForm, Mse_Main_1024).clientUser, _mseBF4KeyBinding)
            If _result = True Then
                button_save.Visible = False
            Else
                button_save.Text = "ERROR"
            End If
            _soap.Close()

        Catch ex As Exception
            If _soap IsNot Nothing Then _soap.Abort()
        End Try
    End Sub

    ''' <summary>
    ''' Colour edits only reveal the Save button; nothing is sent until it is clicked or a key
    ''' change runs SaveKeyBinding.
    ''' </summary>
    Private Sub control_value_changed(sender As mse_small_colorpicker) Handles Mse_control_Keybinding_action1.value_changed, Mse_control_Keybinding_debug1.value_changed, Mse_control_Keybinding_wasd1.value_changed
        Try
            If _loading = False Then button_save.Visible = True
        Catch ex As Exception
        End Try
    End Sub
    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Try

            ' Plays the click sound only when the first entry of the user's settings turns
            ' interface sounds on.
            If CType(ParentForm, Mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then Sound.PlayResource("click", False)
            ' While the label reads ERROR a click does nothing; the comparison ignores case.
            If button_save.Text.ToUpper = "SAVE" Then
                SaveKeyBinding()
                If button_save.Visible = False Then LoadHighLightedKeys()

                ' The panels jump back to their start positions so the slide replays after saving.
                Mse_control_Keybinding_action1.Left = LeftInitialPosition
                Mse_control_Keybinding_debug1.Left = RightInitialPosition
                Mse_control_Keybinding_wasd1.Left = RightInitialPosition

                PlayAnimationAction()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub button_save_MouseLeave(sender As Object, e As EventArgs) Handles button_save.MouseLeave

        Try
            ' Restores the designer font size and the SAVE text, clearing any ERROR left by a
            ' failed save.
            button_save.Font = New Font(CType(sender, mseLabel).Font.Name, 18.0!)
            button_save.Text = "SAVE"

        Catch ex As Exception
        End Try
    End Sub



    ''' <summary>
    ''' Starts all three slides at once, each with its own timer, step and end flag. Every timer
    ''' runs at a 1 ms interval and stops and restarts itself on each tick. The panels' inner
    ''' controls are hidden first, and each tick handler shows them again once its panel arrives.
    ''' </summary>
    Public Sub PlayAnimationAction()
        Try
            TimerAnimationAction.Interval = 1
            TimerAnimationDebug.Interval = 1
            TimerAnimationWasd.Interval = 1

            _endAnimation1 = False
            _endAnimation2 = False
            _endAnimation3 = False

            ' 200 px is the first step; the tick handlers halve it as needed.
            _speedAnimation1 = 200
            _speedAnimation2 = 200
            _speedAnimation3 = 200

            TimerAnimationAction.Start()
            TimerAnimationWasd.Start()
            TimerAnimationDebug.Start()

            For Each _c As Control In Mse_control_Keybinding_action1.Controls
                _c.Visible = False
            Next

            For Each _c As Control In Mse_control_Keybinding_wasd1.Controls
                _c.Visible = False
            Next

            For Each _c As Control In Mse_control_Keybinding_debug1.Controls
                _c.Visible = False
            Next

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Moves the action panel right by the current step. Before moving, the step is halved while
    ''' the next position would come within one step of LeftFinalPosition, down to 1 px. From -445
    ''' towards 48 it goes to -245 at 200, then to -145 at 100, then to -95 and -45 at 50, and so
    ''' on. It finishes, showing the panel's controls, once the next step would not land strictly
    ''' before the target.
    ''' </summary>
    Private Sub TimerAnimationAction_Tick(sender As Object, e As EventArgs) Handles TimerAnimationAction.Tick
        Try
            ' Stopped while it works so a slow tick cannot overlap the next; it restarts below
            ' only while the slide is unfinished.
            TimerAnimationAction.Stop()
            While (Mse_control_Keybinding_action1.Location.X + _speedAnimation1 > LeftFinalPosition - _speedAnimation1) And _speedAnimation1 <> 1 And _endAnimation1 = False

                _speedAnimation1 \= 2
            End While
            If Mse_control_Keybinding_action1.Location.X + _speedAnimation1 < LeftFinalPosition Then
                Mse_control_Keybinding_action1.Location = New Point(Mse_control_Keybinding_action1.Location.X + _speedAnimation1, Mse_control_Keybinding_action1.Location.Y)
            Else
                For Each _c As Control In Mse_control_Keybinding_action1.Controls
                    _c.Visible = True
                Next
                _endAnimation1 = True

            End If
            If _endAnimation1 = False Then
                TimerAnimationAction.Start()
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Mirrors the action slide, moving the movement panel left towards RightFinalPosition with
    ''' _speedAnimation3. With the designer sizes it starts at 1370 and heads for 502, halving the
    ''' step while the next position would come within one step of the target.
    ''' </summary>
    Private Sub TimerAnimationWasd_Tick(sender As Object, e As EventArgs) Handles TimerAnimationWasd.Tick
        Try
            TimerAnimationWasd.Stop()
            While (Mse_control_Keybinding_wasd1.Left - _speedAnimation3 < RightFinalPosition + _speedAnimation3) And _speedAnimation3 <> 1 And _endAnimation3 = False

                _speedAnimation3 \= 2
            End While
            If Mse_control_Keybinding_wasd1.Left - _speedAnimation3 > RightFinalPosition Then
                Mse_control_Keybinding_wasd1.Location = New Point(Mse_control_Keybinding_wasd1.Location.X - _speedAnimation3, Mse_control_Keybinding_wasd1.Location.Y)
            Else
                For Each _c As Control In Mse_control_Keybinding_wasd1.Controls
                    _c.Visible = True
                Next
                _endAnimation3 = True

            End If
            If _endAnimation3 = False Then
                TimerAnimationWasd.Start()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same leftward slide for the debug panel, using _speedAnimation2 and _endAnimation2 but the
    ''' same RightFinalPosition as the movement panel.
    ''' </summary>
    Private Sub TimerAnimationDebug_Tick(sender As Object, e As EventArgs) Handles TimerAnimationDebug.Tick
        Try
            TimerAnimationDebug.Stop()
            While (Mse_control_Keybinding_debug1.Left - _speedAnimation2 < RightFinalPosition + _speedAnimation2) And _speedAnimation2 <> 1 And _endAnimation2 = False

                _speedAnimation2 \= 2
            End While
            If Mse_control_Keybinding_debug1.Left - _speedAnimation2 > RightFinalPosition Then
                Mse_control_Keybinding_debug1.Location = New Point(Mse_control_Keybinding_debug1.Location.X - _speedAnimation2, Mse_control_Keybinding_debug1.Location.Y)
            Else
                For Each _c As Control In Mse_control_Keybinding_debug1.Controls
                    _c.Visible = True
                Next
                _endAnimation2 = True

            End If
            If _endAnimation2 = False Then
                TimerAnimationDebug.Start()
            End If
        Catch ex As Exception
        End Try

    End Sub






    ''' <summary>
    ''' Hover sound, gated by the same interface-sound setting as the click.
    ''' </summary>
    Private Sub button_save_MouseEnter(sender As Object, e As EventArgs) Handles button_save.MouseEnter
        Try
            If CType(ParentForm, Mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then Sound.PlayResource("hover", False)
        Catch ex As Exception
        End Try
    End Sub
End Class
