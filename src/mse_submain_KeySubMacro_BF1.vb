Imports Corale.Colore.Core
Imports Mse_LocalDB.AudioProvider

''' <summary>
''' Hosts four key-binding sections and a save label, fetches the user's bindings, macros, profiles
''' and keyboard layout from the web service, and turns each bound key into a glow entry that every
''' key label in the sections shares. EndMainAnimation drives the whole start-up: it records the
''' panels' home positions, loads skin art and corner images, loads data, builds the glow list and
''' slides the panels in. SetSkinImages must run before AddHighLightedKey, and LoadDataBase before
''' LoadHighLightedKeys, because glow sizes and layout lookups depend on them. Edits raise
''' value_changed, which shows the save label, or Key_Changed, which saves at once; saving copies
''' section values into the service objects, sends them and rebuilds the glow list, with _loading
''' keeping that rebuild from counting as an edit.
''' </summary>
Public Class mse_submain_KeySubMacro_BF1
    Public _loadoutmacros As Object
    ''' <summary>
    ''' Service objects held between load and save: SaveKeyBinding writes section values into the
    ''' same key binding, user option, auto-spot, revive and turn instances that LoadKeybindings
    ''' fetched, so they must be loaded first.
    ''' </summary>
    Public _mseBF1Profiles As MseService.ArrayOfMseBF1ProfileDto
    Public _mseBF1KeyBinding As MseService.mseBF1KeyBindingDto
    Public _mseBF1Macros As MseService.ArrayOfMseBF1MacroDto
    Public _mseBF1UserOptions As MseService.mseBF1UserOptionDto
    Public _mseKeyboardLayouts As MseService.ArrayOfMseKeyboardLayoutDto
    Public _mseBF1AutoSpotMacro As MseService.mseBF1AutoSpotMacroDto
    Public _mseBF1ReviveMacro As MseService.mseBF1ReviveMacroDto
    Public _mseBF1TurnMacro As MseService.mseBF1TurnMacroDto
    ''' <summary>
    ''' One list shared by reference with every key label in the four sections; LoadHighLightedKeys
    ''' clears and refills it in place, so the labels see new entries without being handed a new
    ''' list.
    ''' </summary>
    Public _HighLightedKey As List(Of mseKeyboard_Key)
    ''' <summary>
    ''' Only X is used: it shifts every glow rectangle 8 pixels right of the
    ''' layout's KeyGlowLeft.
    ''' </summary>
    Private _mse_KeyGlow_Offset_Left As New Point(8, 12)
    Private _mse_KeyGlow_Offset_Right As New Point(8, 12)
    ''' <summary>
    ''' Default glow art at colour index 0, loaded once by SetSkinImages; AddHighLightedKey reads
    ''' only the Height of the left and long-left images to size glow rectangles.
    ''' </summary>
    Private _mse_KeyGlow_Left As Image = Nothing
    Private _mse_KeyGlow_Right As Image = Nothing
    Private _mse_KeyGlow_Enter As Image = Nothing
    Private _mse_KeyGlow_LongLeft As Image = Nothing
    Private _mse_KeyGlow_LongRight As Image = Nothing
    Private _SelectionColor As Color = Color.White
    ''' <summary>
    ''' Slide start and end X values. Zero in LeftInitialPosition means not yet captured;
    ''' EndMainAnimation fills all four once and later calls reuse them.
    ''' </summary>
    Private LeftInitialPosition As Integer = 0
    Private RightInitialPosition As Integer = 0
    Private LeftFinalPosition As Integer = 0
    Private RightFinalPosition As Integer = 0
    Public _selectedKey As System.Windows.Forms.Keys = System.Windows.Forms.Keys.None

    Private Const CS_DROPSHADOW As Integer = &H20000

    ''' <summary>
    ''' Adds an extended style bit to whatever the base class requests; the style takes effect when
    ''' the window handle is created.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' True while LoadHighLightedKeys pushes data into the sections, so the change events they
    ''' raise then neither show the save label nor start a save.
    ''' </summary>
    Private _loading As Boolean = False

#Region "Init"
    ''' <summary>
    ''' Builds the designer controls and then hides them all; nothing is visible until
    ''' EndMainAnimation runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.DoubleBuffer, True)
        Me.UpdateStyles()
        Init_mse_main_devices()
    End Sub

    ''' <summary>
    ''' Makes the panel transparent and hides every direct child, sections and save label alike. Any
    ''' exception is swallowed, leaving the control partly set up.
    ''' </summary>
    Private Sub Init_mse_main_devices()
        Try

            Me.BackColor = Color.Transparent


            ' Guarded so the shared list is created once; LoadHighLightedKeys also creates it if
            ' it is still missing.
            If _HighLightedKey Is Nothing Then _HighLightedKey = New List(Of mseKeyboard_Key)

            For Each subc As Control In Me.Controls
                subc.Visible = False
            Next

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Loads the default glow images only the first time, since the guard checks just the left
    ''' image; the provider is disposed right after and the panel repainted.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim myskinprovider As New Mse_LocalDB.mse_SkinProvider()

            If _mse_KeyGlow_Left Is Nothing Then

                _mse_KeyGlow_Left = myskinprovider.GetKeyGlow(Mse_LocalDB.mse_Orientation.left, 0)
                _mse_KeyGlow_Right = myskinprovider.GetKeyGlow(Mse_LocalDB.mse_Orientation.righth, 0)
                _mse_KeyGlow_Enter = myskinprovider.GetKeyGlowEnter(0)
                _mse_KeyGlow_LongLeft = myskinprovider.GetKeyGlowLong(Mse_LocalDB.mse_Orientation.left, 0)
                _mse_KeyGlow_LongRight = myskinprovider.GetKeyGlowLong(Mse_LocalDB.mse_Orientation.righth, 0)

            End If
            myskinprovider.Dispose()
            myskinprovider = Nothing

            Me.Invalidate()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Start-up sequence called once the parent form is ready. Order matters: positions first, then
    ''' visibility, skin art, corner images, data, glow list and finally the slide. Any failure ends
    ''' the sequence silently at that step.
    ''' </summary>
    Public Sub EndMainAnimation()
        Try
            ' Captured only once, from the designer positions, before any panel is moved. With the
            ' designer values: LeftInitialPosition = 0 - 425 - 20 = -445, LeftFinalPosition = 47;
            ' RightInitialPosition = 950 + 425 + 20 = 1395 at the designed width,
            ' RightFinalPosition = 478. Reading Left again on a later call would pick up wherever
            ' the panel currently sits.
            If LeftInitialPosition = 0 Then
                LeftInitialPosition = 0 - Mse_control_Keybinding_submacros1.Width - 20
                LeftFinalPosition = Mse_control_Keybinding_submacros1.Left
                RightInitialPosition = (Me.Width + Mse_control_Keybinding_extra1.Width + 20)
                RightFinalPosition = Mse_control_Keybinding_extra1.Left
            End If

            ' Parks the two left sections off the left edge and the two right sections past the
            ' right edge; both panels on a side share the start and end values, which works
            ' because the designer gives them the same X.
            Mse_control_Keybinding_submacros1.Left = LeftInitialPosition
            Mse_control_Keybinding_ski1.Left = LeftInitialPosition
            Mse_control_Keybinding_extra1.Left = RightInitialPosition
            Mse_control_Keybinding_extra21.Left = RightInitialPosition


            ' Reveals the sections now that they sit off screen; PlayAnimationSubMacros then hides
            ' their inner controls until each slide ends.
            For Each subc As Control In Me.Controls
                subc.Visible = True
            Next

            ' The save label stays hidden until an edit raises value_changed.
            button_save.Visible = False

            SetSkinImages()

            ' Implicit conversion: if ParentForm is Nothing or not an mse_Main_1024, this line or
            ' the next throws and the rest of the sequence is skipped.
            Dim main As mse_Main_1024 = Me.ParentForm


            ' Each section gets the same four corner images from the parent form's skin.
            With Mse_control_Keybinding_submacros1
                ._mse_BottomLeft_Corner = main._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = main._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = main._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = main._mse_skin_main_RTCorner
            End With

            With Mse_control_Keybinding_ski1
                ._mse_BottomLeft_Corner = main._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = main._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = main._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = main._mse_skin_main_RTCorner
            End With

            With Mse_control_Keybinding_extra1
                ._mse_BottomLeft_Corner = main._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = main._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = main._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = main._mse_skin_main_RTCorner
            End With

            With Mse_control_Keybinding_extra21
                ._mse_BottomLeft_Corner = main._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = main._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = main._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = main._mse_skin_main_RTCorner
            End With

            ' LoadDataBase must come first: AddHighLightedKey looks up every key in
            ' _mseKeyboardLayouts, and the profile and macro loops iterate the lists fetched
            ' there.
            LoadDataBase()
            LoadHighLightedKeys()


            PlayAnimationSubMacros()


        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Fetches the per-user lists that this panel never saves: profiles, macros and keyboard
    ''' layout. It runs once per EndMainAnimation, unlike LoadKeybindings, which runs on every
    ''' rebuild. If a call throws, the remaining fields keep their earlier values, or Nothing on
    ''' first load.
    ''' </summary>
    Private Sub LoadDataBase()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient()
            Dim parent As mse_Main_1024 = Me.ParentForm
            _mseBF1Profiles = client.getmseBF1Profile(parent.clientUser)
            _mseBF1Macros = client.getmseBF1Macro(parent.clientUser)
            _mseKeyboardLayouts = client.getMseKeyboardLayout(parent.clientUser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the five editable service objects fresh each time, so a rebuild after saving reads
    ''' back what the service now stores. A failing call leaves the later fields as they were.
    ''' </summary>
    Private Sub LoadKeybindings()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient()
            Dim parent As mse_Main_1024 = Me.ParentForm


            _mseBF1UserOptions = client.getmseBF1UserOption(parent.clientUser)
            _mseBF1KeyBinding = client.getmseBF1KeyBinding(parent.clientUser)
            _mseBF1AutoSpotMacro = client.getmseBF1AutoSpotMacro(parent.clientUser)
            _mseBF1ReviveMacro = client.getmseBF1ReviveMacro(parent.clientUser)
            _mseBF1TurnMacro = client.getmseBF1TurnMacro(parent.clientUser)
            client.Close()

        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()
        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds the shared glow list from the service data and pushes it into the sections. Keys
    ''' are added group by group, each tagged with an enumTypeKey: profile class keys as loadout,
    ''' macro keys as macro, movement as wasd, weapons and gadgets as ski, macro triggers as
    ''' submacro, standalone actions as action, and the debug keys as debug.
    ''' </summary>
    Private Sub LoadHighLightedKeys()
        Try

            ' Set before any section is touched so that InitClientValues in the sections neither
            ' shows the save label nor starts a save.
            _loading = True

            LoadKeybindings()

            Dim _key As mseKeyboard_Key
            ' Cleared in place rather than replaced, because the key labels hold this same list.
            If _HighLightedKey Is Nothing Then _HighLightedKey = New List(Of mseKeyboard_Key) Else _HighLightedKey.Clear()

            'LOADOUT MACROS
            For Each _mseBF1Profile As MseService.mseBF1ProfileDto In _mseBF1Profiles
                ' One entry per profile; a Nothing profile list makes For Each throw and the whole
                ' rebuild stops in the catch.
                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF1Profile.Class_Key
                _key.keycolor = _mseBF1Profile.Class_Color
                _key._stateON = _mseBF1Profile.Class_Color_ON
                _key.keyType = enumTypeKey.loadout
                AddHighLightedKey(_key)
            Next

            'MACROS
            For Each _mseBF1Macro As MseService.mseBF1MacroDto In _mseBF1Macros
                _key = New mseKeyboard_Key
                _key.msekeyCode = _mseBF1Macro.Loadout_Key
                _key.keycolor = _mseBF1Macro.Loadout_Primary_Color
                _key._stateON = _mseBF1Macro.Loadout_Primary_Color_ON
                _key.keyType = enumTypeKey.macro
                AddHighLightedKey(_key)
            Next

            'WASD
            _key = New mseKeyboard_Key
            ' Each block copies key code, colour and on-state from one set of service fields into
            ' a new key and hands it to AddHighLightedKey, which drops it if the key has no layout
            ' row. Movement keys are only displayed; SaveKeyBinding sends them back unchanged
            ' inside the key binding object.
            _key.msekeyCode = _mseBF1KeyBinding.Foward_Key
            _key.keycolor = _mseBF1KeyBinding.Foward_Color
            _key._stateON = _mseBF1KeyBinding.Foward_Color_ON
            _key.keyType = enumTypeKey.wasd
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1KeyBinding.Backward_Key
            _key.keycolor = _mseBF1KeyBinding.Backward_Color
            _key._stateON = _mseBF1KeyBinding.Backward_Color_ON
            _key.keyType = enumTypeKey.wasd
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1KeyBinding.StrafeLeft_Key
            _key.keycolor = _mseBF1KeyBinding.StrafeLeft_Color
            _key._stateON = _mseBF1KeyBinding.StrafeLeft_Color_ON
            _key.keyType = enumTypeKey.wasd
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1KeyBinding.StrafeRight_Key
            _key.keycolor = _mseBF1KeyBinding.StrafeRight_Color
            _key._stateON = _mseBF1KeyBinding.StrafeRight_Color_ON
            _key.keyType = enumTypeKey.wasd
            AddHighLightedKey(_key)
            'WASD
            'JOB1

            _key = New mseKeyboard_Key
            ' Weapon and gadget slots, tagged ski; SaveKeyBinding writes these same six key,
            ' colour and on-state triples from Mse_control_Keybinding_ski1.
            _key.msekeyCode = _mseBF1KeyBinding.Primary_Key
            _key.keycolor = _mseBF1KeyBinding.Primary_Color
            _key._stateON = _mseBF1KeyBinding.Primary_Color_ON
            _key.keyType = enumTypeKey.ski
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1KeyBinding.Secondary_Key
            _key.keycolor = _mseBF1KeyBinding.Secondary_Color
            _key._stateON = _mseBF1KeyBinding.Secondary_Color_ON
            _key.keyType = enumTypeKey.ski
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1KeyBinding.GadgetOne_Key
            _key.keycolor = _mseBF1KeyBinding.GadgetOne_Color
            _key._stateON = _mseBF1KeyBinding.GadgetOne_Color_ON
            _key.keyType = enumTypeKey.ski


            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1KeyBinding.GadgetTwo_Key
            _key.keycolor = _mseBF1KeyBinding.GadgetTwo_Color
            _key._stateON = _mseBF1KeyBinding.GadgetTwo_Color_ON
            _key.keyType = enumTypeKey.ski


            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1KeyBinding.Grenade_Key
            _key.keycolor = _mseBF1KeyBinding.Grenade_Color
            _key._stateON = _mseBF1KeyBinding.Grenade_Color_ON
            _key.keyType = enumTypeKey.ski
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1KeyBinding.Knife_Key
            _key.keycolor = _mseBF1KeyBinding.Knife_Color
            _key._stateON = _mseBF1KeyBinding.Knife_Color_ON
            _key.keyType = enumTypeKey.ski


            AddHighLightedKey(_key)
            'JOB1


            _key = New mseKeyboard_Key
            ' Macro triggers come from four service objects: user options first, then the
            ' auto-spot, revive and turn objects.
            _key.msekeyCode = _mseBF1UserOptions.Macro_Aim_Key
            _key.keycolor = _mseBF1UserOptions.Macro_Aim_Color
            _key._stateON = _mseBF1UserOptions.Macro_Aim_Color_ON
            _key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1UserOptions.Macro_Autoburst1_Key
            _key.keycolor = _mseBF1UserOptions.Macro_Autoburst1_Color
            _key._stateON = _mseBF1UserOptions.Macro_Autoburst1_Color_ON
            _key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1UserOptions.Macro_Autoburst2_Key
            _key.keycolor = _mseBF1UserOptions.Macro_Autoburst2_Color
            _key._stateON = _mseBF1UserOptions.Macro_Autoburst2_Color_ON
            _key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1UserOptions.Macro_Expert_Key
            _key.keycolor = _mseBF1UserOptions.Macro_Expert_Color
            _key._stateON = _mseBF1UserOptions.Macro_Expert_Color_ON
            _key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1UserOptions.Macro_Normal_Key
            _key.keycolor = _mseBF1UserOptions.Macro_Normal_Color
            _key._stateON = _mseBF1UserOptions.Macro_Normal_Color_ON
            _key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1UserOptions.Macro_NormalBurst_Key
            _key.keycolor = _mseBF1UserOptions.Macro_NormalBurst_Color
            _key._stateON = _mseBF1UserOptions.Macro_NormalBurst_Color_ON
            _key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1UserOptions.Macro_OneKeyStart_Key
            _key.keycolor = _mseBF1UserOptions.Macro_OneKeyStart_Color
            _key._stateON = _mseBF1UserOptions.Macro_OneKeyStart_Color_ON
            _key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1UserOptions.Keyboard_FireButton_Key
            _key.keycolor = _mseBF1UserOptions.Keyboard_FireButton_Color
            _key._stateON = _mseBF1UserOptions.Keyboard_FireButton_Color_ON
            _key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1AutoSpotMacro.AutoSpot_Key
            _key.keycolor = _mseBF1AutoSpotMacro.Autospot_Color
            _key._stateON = _mseBF1AutoSpotMacro.Autospot_Color_ON
            _key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1ReviveMacro.Revive_Key
            _key.keycolor = _mseBF1ReviveMacro.Revive_Color
            _key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_key)


            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1TurnMacro.Turn_Key
            _key.keycolor = _mseBF1TurnMacro.Turn_Color
            _key._stateON = _mseBF1TurnMacro.Turn_Color_ON
            _key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_key)


            'STANDALONE action

            _key = New mseKeyboard_Key
            ' Second binding slots for grenade and knife are tagged action, separate from the
            ' first slots tagged ski above.
            _key.msekeyCode = _mseBF1KeyBinding.Grenade_Key2
            _key.keycolor = _mseBF1KeyBinding.Grenade_Color2
            _key._stateON = _mseBF1KeyBinding.Grenade2_Color_ON
            _key.keyType = enumTypeKey.action
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1KeyBinding.Knife_Key2
            _key.keycolor = _mseBF1KeyBinding.Knife_Color2
            _key._stateON = _mseBF1KeyBinding.Knife2_Color_ON
            _key.keyType = enumTypeKey.action
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1KeyBinding.Crouch_Key
            _key.keycolor = _mseBF1KeyBinding.Crouch_Color
            _key._stateON = _mseBF1KeyBinding.Crouch_Color_ON
            _key.keyType = enumTypeKey.action
            AddHighLightedKey(_key)


            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1KeyBinding.Prone_Key
            _key.keycolor = _mseBF1KeyBinding.Prone_Color
            _key._stateON = _mseBF1KeyBinding.Prone_Color_ON
            _key.keyType = enumTypeKey.action
            AddHighLightedKey(_key)


            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1KeyBinding.Reload_Key
            _key.keycolor = _mseBF1KeyBinding.Reload_Color
            _key._stateON = _mseBF1KeyBinding.Reload_Color_ON
            _key.keyType = enumTypeKey.action
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1KeyBinding.FireMode_Key
            _key.keycolor = _mseBF1KeyBinding.FireMode_Color
            _key._stateON = _mseBF1KeyBinding.FireMode_Color_ON
            _key.keyType = enumTypeKey.action
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1KeyBinding.GasMask_Key
            _key.keycolor = _mseBF1KeyBinding.GasMask_Color
            _key._stateON = _mseBF1KeyBinding.GasMask_Color_ON
            _key.keyType = enumTypeKey.action
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1KeyBinding.EAction_Key
            _key.keycolor = _mseBF1KeyBinding.EAction_Color
            _key._stateON = _mseBF1KeyBinding.EAction_Color_ON
            _key.keyType = enumTypeKey.action
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1KeyBinding.ScoreBoard_Key
            _key.keycolor = _mseBF1KeyBinding.ScoreBoard_Color
            _key._stateON = _mseBF1KeyBinding.Scoreboard_Color_ON
            _key.keyType = enumTypeKey.action
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1KeyBinding.Menu_Key
            _key.keycolor = _mseBF1KeyBinding.Menu_Color
            _key._stateON = _mseBF1KeyBinding.Menu_Color_ON
            _key.keyType = enumTypeKey.action
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1KeyBinding.MapZoom_Key
            _key.keycolor = _mseBF1KeyBinding.MapZoom_Color
            _key._stateON = _mseBF1KeyBinding.MapZoom_Color_ON
            _key.keyType = enumTypeKey.action
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1KeyBinding.FullMap_Key
            _key.keycolor = _mseBF1KeyBinding.FullMap_Color
            _key._stateON = _mseBF1KeyBinding.FullMap_Color_ON
            _key.keyType = enumTypeKey.action
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1KeyBinding.SteadyScope_Key
            _key.keycolor = _mseBF1KeyBinding.SteadyScope_Color
            _key._stateON = _mseBF1KeyBinding.SteadyScope_Color_ON
            _key.keyType = enumTypeKey.action
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1KeyBinding.Jump_Key
            _key.keycolor = _mseBF1KeyBinding.Jump_Color
            _key._stateON = _mseBF1KeyBinding.Jump_Color_ON
            _key.keyType = enumTypeKey.action
            AddHighLightedKey(_key)


            'DEBUG
            _key = New mseKeyboard_Key
            ' Debug keys are only displayed here; SaveKeyBinding sends them back unchanged within
            ' the key binding object.
            _key.msekeyCode = _mseBF1KeyBinding.Debug_Key
            _key.keycolor = _mseBF1KeyBinding.Debug_Color
            _key._stateON = _mseBF1KeyBinding.Debug_Color_ON
            _key.keyType = enumTypeKey.debug
            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1KeyBinding.Debug_Modifier_Key
            _key.keycolor = _mseBF1KeyBinding.Debug_Modifier_Color
            _key._stateON = _mseBF1KeyBinding.Debug_Modifier_Color_ON
            _key.keyType = enumTypeKey.debug
            AddHighLightedKey(_key)


            _key = New mseKeyboard_Key
            _key.msekeyCode = _mseBF1KeyBinding.Debug_Close_Key
            _key.keycolor = _mseBF1KeyBinding.Debug_Close_Color
            _key._stateON = _mseBF1KeyBinding.Debug_Close_Color_ON
            _key.keyType = enumTypeKey.debug
            AddHighLightedKey(_key)


            ' Hands the shared list to every direct child whose type is exactly
            ' mse_control_keylabel; a subclass would not pass the GetType comparison. The section
            ' then reloads its own values while _loading is still set.
            With Mse_control_Keybinding_submacros1
                For Each c As Control In .Controls
                    If GetType(mse_control_keylabel) Is c.GetType Then
                        CType(c, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                    End If
                Next
                .InitClientValues()
            End With

            With Mse_control_Keybinding_ski1
                For Each c As Control In .Controls
                    If GetType(mse_control_keylabel) Is c.GetType Then
                        CType(c, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                    End If
                Next
                .InitClientValues()
            End With

            With Mse_control_Keybinding_extra1
                For Each c As Control In .Controls
                    If GetType(mse_control_keylabel) Is c.GetType Then
                        CType(c, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                    End If
                Next
                .InitClientValues()
            End With

            With Mse_control_Keybinding_extra21
                For Each c As Control In .Controls
                    If GetType(mse_control_keylabel) Is c.GetType Then
                        CType(c, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                    End If
                Next
                .InitClientValues()
            End With

            _loading = False

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resolves a key's glow position from the layout table, builds its glow images in coloured and
    ''' grayscale forms, and appends it to the shared list. Keys with no matching layout row are
    ''' dropped. Entries are appended, not merged, so a key bound to two actions appears twice. Any
    ''' exception, such as a Nothing layout list or glow images not yet loaded by SetSkinImages,
    ''' drops the key silently.
    ''' </summary>
    Public Sub AddHighLightedKey(_key As mseKeyboard_Key)
        Try


            ' Matches on KeyName equal to the key code; only the first match is used here, and
            ' Keys.Return takes a second one further down.
            Dim query = From q In _mseKeyboardLayouts Where q.KeyName = _key.msekeyCode
            Dim _mseKeyboardLayout = (From q In query Select q).FirstOrDefault

            If _mseKeyboardLayout Is Nothing Then Exit Sub
            Dim query2 = (From q In _HighLightedKey Where q.msekeyCode = _key.msekeyCode).FirstOrDefault

            With _key
                ' Both glow anchors share the layout's Y. Example: KeyGlowLeft 100, KeyGlowRight
                ' 130, KeyGlowY 40 gives a rectangle at (108, 40), width 130 - 100 + 4 = 34, with
                ' the default glow image's height.
                .keyGlowLeft = New Point(_mseKeyboardLayout.KeyGlowLeft, _mseKeyboardLayout.KeyGlowY)
                .keyGlowRight = New Point(_mseKeyboardLayout.KeyGlowRight, _mseKeyboardLayout.KeyGlowY)

                ' Keys.Add and Keys.Return use the long glow art and the long image height; every
                ' other key uses the normal art.
                If .msekeyCode = Keys.Add Then
                    .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + _mse_KeyGlow_Offset_Left.X, .keyGlowLeft.Y), New Size(.keyGlowRight.X - .keyGlowLeft.X + 4, _mse_KeyGlow_LongLeft.Height))
                    .keyImageLeft = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.left, _key.keycolor)
                    .keyImageLeft_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(.keyImageLeft)
                    ' The Original fields point at the same Image objects as the coloured ones;
                    ' assigning a reference does not copy the image.
                    .keyImageLeftOriginal = .keyImageLeft
                    .keyImageRight = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.righth, _key.keycolor)
                    .keyImageRight_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(.keyImageRight)
                    .keyImageRightOriginal = .keyImageRight
                    _HighLightedKey.Add(_key)
                ElseIf .msekeyCode = Keys.Return Then
                    .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + _mse_KeyGlow_Offset_Left.X, .keyGlowLeft.Y), New Size(.keyGlowRight.X - .keyGlowLeft.X + 4, _mse_KeyGlow_LongLeft.Height))
                    .keyImageLeft = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.left, _key.keycolor)
                    .keyImageLeft_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(.keyImageLeft)
                    .keyImageLeftOriginal = .keyImageLeft
                    .keyImageRight = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.righth, _key.keycolor)
                    .keyImageRight_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(.keyImageRight)
                    .keyImageRightOriginal = .keyImageRight
                    _HighLightedKey.Add(_key)

                    ' Keys.Return can match more than one layout row; when a second row exists, a
                    ' twin entry with the same key code, colour, type and on-state is placed at
                    ' that row's position, so one binding draws two glows. A third or later row is
                    ' ignored.
                    Dim k2 = New mseKeyboard_Key()
                    k2.msekeyCode = _key.msekeyCode
                    k2.keycolor = _key.keycolor
                    k2.keyType = _key.keyType

                    Dim mseKLSecondary = (From q In _mseKeyboardLayouts Where q.KeyName = _key.msekeyCode Select q).ToList
                    If mseKLSecondary.Count > 1 Then

                        k2.keyGlowLeft = New Point(mseKLSecondary(1).KeyGlowLeft, mseKLSecondary(1).KeyGlowY)
                        k2.keyGlowRight = New Point(mseKLSecondary(1).KeyGlowRight, mseKLSecondary(1).KeyGlowY)

                        k2.keyRectangle = New Rectangle(New Point(k2.keyGlowLeft.X + _mse_KeyGlow_Offset_Left.X, k2.keyGlowLeft.Y), New Size(k2.keyGlowRight.X - k2.keyGlowLeft.X + 4, _mse_KeyGlow_LongLeft.Height))
                        k2.keyImageLeft = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.left, k2.keycolor)
                        k2.keyImageLeft_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(k2.keyImageLeft)
                        k2.keyImageLeftOriginal = k2.keyImageLeft
                        k2.keyImageRight = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.righth, k2.keycolor)
                        k2.keyImageRight_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(k2.keyImageRight)
                        k2.keyImageRightOriginal = k2.keyImageRight

                        k2._stateON = ._stateON

                        _HighLightedKey.Add(k2)
                    End If
                ' Reached only if the layout table has a row whose KeyName matches Keys.None; the
                ' entry keeps coloured images but gets an empty rectangle, so it covers no area.
                ElseIf .msekeyCode = Keys.None Then
                    .keyRectangle = New Rectangle(0, 0, 0, 0)
                    .keyImageLeft = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.left, _key.keycolor)
                    .keyImageLeft_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(.keyImageLeft)
                    .keyImageLeftOriginal = .keyImageLeft
                    .keyImageRight = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.righth, _key.keycolor)
                    .keyImageRight_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(.keyImageRight)
                    .keyImageRightOriginal = .keyImageRight
                    _HighLightedKey.Add(_key)
                Else


                    ' Normal keys take their height from _mse_KeyGlow_Left, so SetSkinImages must
                    ' have run; otherwise reading Height throws and the key is dropped.
                    .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + _mse_KeyGlow_Offset_Left.X, .keyGlowLeft.Y), New Size(.keyGlowRight.X - .keyGlowLeft.X + 4, _mse_KeyGlow_Left.Height))
                    .keyImageLeft = New Mse_LocalDB.mse_SkinProvider().GetKeyGlow(Mse_LocalDB.mse_Orientation.left, _key.keycolor)
                    .keyImageLeft_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(.keyImageLeft)
                    .keyImageLeftOriginal = .keyImageLeft
                    .keyImageRight = New Mse_LocalDB.mse_SkinProvider().GetKeyGlow(Mse_LocalDB.mse_Orientation.righth, _key.keycolor)
                    .keyImageRight_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(.keyImageRight)
                    .keyImageRightOriginal = .keyImageRight
                    _HighLightedKey.Add(_key)

                End If

            End With
            Invalidate()

        Catch ex As Exception
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Sets quality flags on the Graphics and always calls the base in Finally, so Paint handlers
    ''' still run even if a setting fails.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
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
    ''' Copies every section's colour, on-state and key into the held service objects and sends them
    ''' in a fixed chain: user options, auto-spot, revive, turn, then key binding. Each update is
    ''' sent only if the previous one returned True. The save label is hidden only when all five
    ''' succeed. Needs LoadKeybindings to have filled the objects, or the first assignment throws
    ''' and nothing is sent.
    ''' </summary>
    Public Sub SaveKeyBinding()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            client = New MseService.WebServiceSoapClient()

            With Mse_control_Keybinding_submacros1
                ' Colours are stored as the picker's numeric value, with its on-state alongside.
                _mseBF1UserOptions.Macro_Normal_Color = .normal_color.numericValue
                _mseBF1UserOptions.Macro_Normal_Color_ON = .normal_color._stateON
                _mseBF1UserOptions.Macro_Normal_Key = .normal_key.key

                _mseBF1UserOptions.Macro_NormalBurst_Color = .bursted_color.numericValue
                _mseBF1UserOptions.Macro_NormalBurst_Color_ON = .bursted_color._stateON
                _mseBF1UserOptions.Macro_NormalBurst_Key = .bursted_key.key

                _mseBF1UserOptions.Macro_Autoburst1_Color = .Autoburst1_color.numericValue
                _mseBF1UserOptions.Macro_Autoburst1_Color_ON = .Autoburst1_color._stateON
                _mseBF1UserOptions.Macro_Autoburst1_Key = .Autoburst1_key.key

                _mseBF1UserOptions.Macro_Autoburst2_Color = .Autoburst2_color.numericValue
                _mseBF1UserOptions.Macro_Autoburst2_Color_ON = .Autoburst2_color._stateON
                _mseBF1UserOptions.Macro_Autoburst2_Key = .Autoburst2_key.key

                _mseBF1UserOptions.Macro_Expert_Color = .ExpertMacro_Color.numericValue
                _mseBF1UserOptions.Macro_Expert_Color_ON = .ExpertMacro_Color._stateON
                _mseBF1UserOptions.Macro_Expert_Key = .ExpertMacro_Key.key

                _mseBF1UserOptions.Macro_Aim_Color = .AimMacro_Color.numericValue
                _mseBF1UserOptions.Macro_Aim_Color_ON = .AimMacro_Color._stateON
                _mseBF1UserOptions.Macro_Aim_Key = .AimMacro_Key.key
            End With

            With Mse_control_Keybinding_ski1
                _mseBF1KeyBinding.Primary_Color = .primary_color.numericValue
                _mseBF1KeyBinding.Primary_Color_ON = .primary_color._stateON
                _mseBF1KeyBinding.Primary_Key = .primary_key.key

                _mseBF1KeyBinding.Secondary_Color = .secondary_color.numericValue
                _mseBF1KeyBinding.Secondary_Color_ON = .secondary_color._stateON
                _mseBF1KeyBinding.Secondary_Key = .secondary_key.key

                _mseBF1KeyBinding.GadgetOne_Color = .gadget1_color.numericValue
                _mseBF1KeyBinding.GadgetOne_Color_ON = .gadget1_color._stateON
                _mseBF1KeyBinding.GadgetOne_Key = .gadget1_key.key

                _mseBF1KeyBinding.GadgetTwo_Color = .gadget2_color.numericValue
                _mseBF1KeyBinding.GadgetTwo_Color_ON = .gadget2_color._stateON
                _mseBF1KeyBinding.GadgetTwo_Key = .gadget2_key.key

                _mseBF1KeyBinding.Grenade_Color = .grenade_color.numericValue
                _mseBF1KeyBinding.Grenade_Color_ON = .grenade_color._stateON
                _mseBF1KeyBinding.Grenade_Key = .grenade_key.key

                _mseBF1KeyBinding.Knife_Color = .knife_color.numericValue
                _mseBF1KeyBinding.Knife_Color_ON = .knife_color._stateON
                _mseBF1KeyBinding.Knife_Key = .knife_key.key
            End With

            ' Auto-spot, revive and turn each live in their own service object, so each needs its
            ' own update call below.
            With Mse_control_Keybinding_extra1
                _mseBF1AutoSpotMacro.Autospot_Color = .autospot_color.numericValue
                _mseBF1AutoSpotMacro.Autospot_Color_ON = .autospot_color._stateON
                _mseBF1AutoSpotMacro.AutoSpot_Key = .autospot_key.key

                _mseBF1ReviveMacro.Revive_Color = .revive_color.numericValue
                _mseBF1ReviveMacro.Revive_Color_ON = .revive_color._stateON
                _mseBF1ReviveMacro.Revive_Key = .revive_key.key

                _mseBF1TurnMacro.Turn_Color = .turn_color.numericValue
                _mseBF1TurnMacro.Turn_Color_ON = .turn_color._stateON
                _mseBF1TurnMacro.Turn_Key = .turn_key.key

            End With

            With Mse_control_Keybinding_extra21
                _mseBF1UserOptions.Keyboard_FireButton_Color = .keyboardfire_color.numericValue
                _mseBF1UserOptions.Keyboard_FireButton_Color_ON = .keyboardfire_color._stateON
                ' The fire-button enabled flag takes the same on-state as its colour, so switching
                ' the colour off also disables the key.
                _mseBF1UserOptions.Keyboard_FireButton_Enabled = .keyboardfire_color._stateON
                _mseBF1UserOptions.Keyboard_FireButton_Key = .keyboardfire_key.key

                _mseBF1UserOptions.Macro_OneKeyStart_Color = .onekeystart_color.numericValue
                _mseBF1UserOptions.Macro_OneKeyStart_Color_ON = .onekeystart_color._stateON
                _mseBF1UserOptions.Macro_OneKeyStart_Key = .onekeystart_key.key

            End With

            ' Nested so that a False from one update leaves the later ones unsent and the save
            ' label unchanged; an exception skips to the catch with the same result.
            If client.UpdatemseBF1UserOption(CType(Me.ParentForm, mse_Main_1024).clientUser, _mseBF1UserOptions) Then
            If client.UpdatemseBF1AutoSpotMacro(CType(Me.ParentForm, mse_Main_1024).clientUser, _mseBF1AutoSpotMacro) Then
            If client.UpdatemseBF1ReviveMacro(CType(Me.ParentForm, mse_Main_1024).clientUser, _mseBF1ReviveMacro) Then
            If client.UpdatemseBF1TurnMacro(CType(Me.ParentForm, mse_Main_1024).clientUser, _mseBF1TurnMacro) Then
            If client.UpdatemseBF1KeyBinding(CType(Me.ParentForm, mse_Main_1024).clientUser, _mseBF1KeyBinding) Then
            button_save.Visible = False
            End If
            End If
            End If
            End If
            End If

            ' Still visible here means some step did not succeed; the MouseLeave handler later
            ' resets the text to SAVE.
            If button_save.Visible Then button_save.Text = "ERROR"

            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()
        End Try
    End Sub

    ''' <summary>
    ''' Acts only while the label reads SAVE, so clicking it while it shows ERROR does nothing until
    ''' the pointer leaves and the text is reset. After a successful save the glow list is rebuilt;
    ''' either way the panels are parked off screen and slid in again.
    ''' </summary>
    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Try
            ' Plays the click sound when the first entry of the user's settings enables interface
            ' sounds; an empty settings list throws and skips the save.
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            If button_save.Text.ToUpper = "SAVE" Then
                SaveKeyBinding()
                If Not button_save.Visible Then LoadHighLightedKeys()

                Mse_control_Keybinding_submacros1.Left = LeftInitialPosition
                Mse_control_Keybinding_ski1.Left = LeftInitialPosition
                Mse_control_Keybinding_extra1.Left = RightInitialPosition
                Mse_control_Keybinding_extra21.Left = RightInitialPosition
                PlayAnimationSubMacros()
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Restores the label to an 18-point font of the same face and the SAVE text, which also clears
    ''' an ERROR message.
    ''' </summary>
    Private Sub button_save_MouseLeave(sender As Object, e As EventArgs) Handles button_save.MouseLeave
        Try
            Dim labela As mseLabel = sender
            button_save.Font = New Font(labela.Font.Name, 18)
            button_save.Text = "SAVE"
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Any colour or value edit in a section shows the save label, except while a rebuild is
    ''' running.
    ''' </summary>
    Private Sub control_value_changed(ByVal sender As mse_small_colorpicker) Handles Mse_control_Keybinding_submacros1.value_changed, Mse_control_Keybinding_ski1.value_changed, Mse_control_Keybinding_extra1.value_changed, Mse_control_Keybinding_extra21.value_changed
        Try
            If Not _loading Then button_save.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A key change is saved at once instead of waiting for the save label; when the save leaves
    ''' the label hidden, the glow list is rebuilt to show the new key.
    ''' </summary>
    Private Sub Mse_control_Keybinding_submacros1_Key_Changed(ByVal _key As System.Windows.Forms.Keys) Handles Mse_control_Keybinding_submacros1.Key_Changed, Mse_control_Keybinding_ski1.Key_Changed, Mse_control_Keybinding_extra1.Key_Changed, Mse_control_Keybinding_extra21.Key_Changed
        Try
            If Not _loading Then

                SaveKeyBinding()
                If Not button_save.Visible Then LoadHighLightedKeys()

            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' DoubleBuffered is protected on Control, so reflection sets it on each direct child;
    ''' grandchildren are left alone. A control that rejects the value is skipped without stopping
    ''' the loop.
    ''' </summary>
    Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            Dim prop = GetType(System.Windows.Forms.Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)

            For Each ctrl As Control In Me.Controls
                Try
                    prop.SetValue(ctrl, True, Nothing)
                Catch ex As Exception
                End Try
            Next

        Catch ex As Exception
        End Try

    End Sub

#Region "Animations"
    ''' <summary>
    ''' Per-panel step sizes in pixels; PlayAnimationSubMacros resets each to 200 before the timers
    ''' run, and the tick handlers halve them as a panel nears its end.
    ''' </summary>
    Private _speedAnimation1 As Integer = 20
    Private _speedAnimation2 As Integer = 20
    Private _speedAnimation3 As Integer = 20
    Private _speedAnimation4 As Integer = 20

    ''' <summary>
    ''' Set by a tick handler when its panel has arrived; while False the handler keeps restarting
    ''' its timer.
    ''' </summary>
    Private _endAnimation1 As Boolean = False
    Private _endAnimation2 As Boolean = False
    Private _endAnimation3 As Boolean = False
    Private _endAnimation4 As Boolean = False

    ''' <summary>
    ''' Starts all four slides together from whatever position the panels hold, normally the parked
    ''' start positions set by the caller. Inner controls of each section are hidden until that
    ''' section's slide ends.
    ''' </summary>
    Public Sub PlayAnimationSubMacros()
        Try
            ' Intervals, flags and speeds are reset on every call, so a replay after saving eases
            ' in exactly like the first one.
            TimerAnimationSubMacros.Interval = 1
            TimerAnimationSki.Interval = 1
            TimerAnimationextra.Interval = 1
            TimerAnimationextra2.Interval = 1

            _endAnimation1 = False
            _endAnimation2 = False
            _endAnimation3 = False
            _endAnimation4 = False

            _speedAnimation1 = 200
            _speedAnimation2 = 200
            _speedAnimation3 = 200
            _speedAnimation4 = 200

            TimerAnimationSubMacros.Start()
            TimerAnimationSki.Start()
            TimerAnimationextra.Start()
            TimerAnimationextra2.Start()

            For Each subc As Control In Mse_control_Keybinding_submacros1.Controls
                subc.Visible = False
            Next

            For Each subc As Control In Mse_control_Keybinding_ski1.Controls
                subc.Visible = False
            Next

            For Each subc As Control In Mse_control_Keybinding_extra1.Controls
                subc.Visible = False
            Next

            For Each subc As Control In Mse_control_Keybinding_extra21.Controls
                subc.Visible = False
            Next

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Slides the top-left section right with easing. The timer is stopped first and restarted at
    ''' the end only while the slide continues, so one tick at most is pending.
    ''' </summary>
    Private Sub TimerAnimationSubMacros_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAnimationSubMacros.Tick
        Try
            TimerAnimationSubMacros.Stop()

            ' Halves the step until one more step no longer passes the point one step short of the
            ' end, or the step reaches 1. Trace from -445 to 47: at -445, -245 > -153 is false, so
            ' it moves 200 to -245; at -245, -45 > -153 halves to 100, then -145 > -53 is false,
            ' so it moves to -145. Steps keep halving through 50, 25, 12, 6, 3 and 1 as the panel
            ' closes in.
            While (Mse_control_Keybinding_submacros1.Location.X + _speedAnimation1 > LeftFinalPosition - _speedAnimation1) And _speedAnimation1 <> 1 And Not _endAnimation1
                _speedAnimation1 \= 2
            End While

            ' Moves only while the next step stays short of LeftFinalPosition; otherwise the slide
            ' ends where it is and the section's controls are shown.
            If Mse_control_Keybinding_submacros1.Location.X + _speedAnimation1 < LeftFinalPosition Then
                Mse_control_Keybinding_submacros1.Location = New Point(Mse_control_Keybinding_submacros1.Location.X + _speedAnimation1, Mse_control_Keybinding_submacros1.Location.Y)
            Else
                For Each subc As Control In Mse_control_Keybinding_submacros1.Controls
                    subc.Visible = True
                Next

                ' With the flag set, the halving loop no longer runs and the timer is not
                ' restarted until the next PlayAnimationSubMacros.
                _endAnimation1 = True
            End If

            If Not _endAnimation1 Then TimerAnimationSubMacros.Start()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same easing as the submacro slide for the lower-left section, with its own speed and flag
    ''' but the shared LeftFinalPosition.
    ''' </summary>
    Private Sub TimerAnimationSki_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAnimationSki.Tick
        Try
            TimerAnimationSki.Stop()

            While (Mse_control_Keybinding_ski1.Location.X + _speedAnimation2 > LeftFinalPosition - _speedAnimation2) And _speedAnimation2 <> 1 And Not _endAnimation2
                _speedAnimation2 \= 2
            End While

            If Mse_control_Keybinding_ski1.Location.X + _speedAnimation2 < LeftFinalPosition Then
                Mse_control_Keybinding_ski1.Location = New Point(Mse_control_Keybinding_ski1.Location.X + _speedAnimation2, Mse_control_Keybinding_ski1.Location.Y)
            Else

                For Each subc As Control In Mse_control_Keybinding_ski1.Controls
                    subc.Visible = True
                Next

                _endAnimation2 = True
            End If

            If Not _endAnimation2 Then TimerAnimationSki.Start()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the left-side slide for the top-right section: it moves left, halving while one
    ''' more step would pass the point one step beyond RightFinalPosition. From 1395 toward 478 it
    ''' moves in 200-pixel steps to 1195, 995 and 795; at 795, 595 &lt; 678 halves the step to 100.
    ''' </summary>
    Private Sub TimerAnimationextra_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAnimationextra.Tick
        Try

            TimerAnimationextra.Stop()

            While (Mse_control_Keybinding_extra1.Left - _speedAnimation3 < RightFinalPosition + _speedAnimation3) And _speedAnimation3 <> 1 And Not _endAnimation3
                _speedAnimation3 \= 2
            End While

            ' Stops once the next step would reach RightFinalPosition or go past it, then shows
            ' the section's controls.
            If Mse_control_Keybinding_extra1.Left - _speedAnimation3 > RightFinalPosition Then
                Mse_control_Keybinding_extra1.Location = New Point(Mse_control_Keybinding_extra1.Location.X - _speedAnimation3, Mse_control_Keybinding_extra1.Location.Y)
            Else

                For Each subc As Control In Mse_control_Keybinding_extra1.Controls
                    subc.Visible = True
                Next
                _endAnimation3 = True
            End If

            If Not _endAnimation3 Then TimerAnimationextra.Start()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as the top-right slide for the lower-right section, with its own speed and flag but the
    ''' shared RightFinalPosition.
    ''' </summary>
    Private Sub TimerAnimationextra2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAnimationextra2.Tick
        Try
            TimerAnimationextra2.Stop()

            While (Mse_control_Keybinding_extra21.Left - _speedAnimation4 < RightFinalPosition + _speedAnimation4) And _speedAnimation4 <> 1 And Not _endAnimation4
                _speedAnimation4 \= 2
            End While

            If Mse_control_Keybinding_extra21.Left - _speedAnimation4 > RightFinalPosition Then
                Mse_control_Keybinding_extra21.Location = New Point(Mse_control_Keybinding_extra21.Location.X - _speedAnimation4, Mse_control_Keybinding_extra21.Location.Y)
            Else

                For Each subc As Control In Mse_control_Keybinding_extra21.Controls
                    subc.Visible = True
                Next

                _endAnimation4 = True
            End If

            If Not _endAnimation4 Then TimerAnimationextra2.Start()

        Catch ex As Exception
        End Try
    End Sub

#End Region


End Class
