Imports System.Drawing
Imports System.Windows.Forms
Imports Mse_LocalDB
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D
Imports DORMELIO.MseService
Imports System.Windows.Forms.VisualStyles
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Runtime.InteropServices
Imports System.Reflection

''' <summary>
''' Hosts three key-binding panels (action, WASD, debug) and keeps one shared list of glowing keys
''' that their key labels draw from. The host calls EndMainAnimation, which parks the panels
''' off-screen, loads skin images and the user's data from the web service, rebuilds the glow list
''' and then slides the panels into place with three timers. Key changes inside a panel are written
''' back to the service at once and the glow list is rebuilt. Colour changes only reveal the SAVE
''' button, and clicking it saves. The _loading flag silences the panels' change events while the
''' list and panels are being refilled.
''' </summary>
Public Class mse_submain_KeyBinding_BF3


    Public _loadoutmacros As Object
    Public _mseBF3Profiles As ArrayOfMseBF3ProfileDto
    Public _mseBF3KeyBinding As mseBF3KeyBindingDto
    Public _mseBF3Macros As ArrayOfMseBF3MacroDto
    Public _mseBF3UserOptions As mseBF3UserOptionDto
    Public _mseKeyboardLayouts As ArrayOfMseKeyboardLayoutDto
    Public _mseBF3AutoSpotMacro As mseBF3AutoSpotMacroDto
    Public _mseBF3ReviveMacro As mseBF3ReviveMacroDto
    Public _mseBF3TurnMacro As mseBF3TurnMacroDto
    ''' <summary>
    ''' One list instance is handed to every mse_control_keylabel in the three panels.
    ''' LoadHighLightedKeys clears and refills this same instance rather than replacing it, so
    ''' labels that still hold the reference see the new entries.
    ''' </summary>
    Public _HighLightedKey As List(Of mseKeyboard_Key)
    Private _mse_KeyGlow_Offset_Left As New Point(8, 12)
    Private _mse_KeyGlow_Offset_Right As New Point(8, 12)
    ''' <summary>
    ''' Base glow images, loaded once with colour 0 by SetSkinImages. AddHighLightedKey reads only
    ''' the Height of _mse_KeyGlow_Left and _mse_KeyGlow_LongLeft to size each key rectangle. While
    ''' these are Nothing, every key added fails inside its Try and is silently dropped.
    ''' </summary>
    Private _mse_KeyGlow_Left As Image = Nothing
    Private _mse_KeyGlow_Right As Image = Nothing
    Private _mse_KeyGlow_Enter As Image = Nothing
    Private _mse_KeyGlow_LongLeft As Image = Nothing
    Private _mse_KeyGlow_LongRight As Image = Nothing
    Private _SelectionColor As Color = Color.White

    ''' <summary>
    ''' Off-screen start and on-screen end X positions for the sliding panels. LeftInitialPosition =
    ''' 0 serves as the "not yet computed" marker in EndMainAnimation. Both right-hand panels share
    ''' one start and one end value.
    ''' </summary>
    Private LeftInitialPosition As Integer = 0
    Private RightInitialPosition As Integer = 0
    Private LeftFinalPosition As Integer = 0
    Private RightFinalPosition As Integer = 0
    Public _selectedKey As Keys = Keys.None

    Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' True while LoadHighLightedKeys repopulates the panels, so the Key_Changed and value_changed
    ''' handlers ignore events raised during that refill instead of saving or showing SAVE.
    ''' </summary>
    Private _loading As Boolean = False

    ''' <summary>
    ''' Per-panel step size in pixels and completion flags. Suffix 1 belongs to the action panel, 2
    ''' to the debug panel and 3 to the WASD panel. PlayAnimationAction resets them to 200 and
    ''' False.
    ''' </summary>
    Private _speedAnimation1 As Integer = 20
    Private _speedAnimation2 As Integer = 20
    Private _speedAnimation3 As Integer = 20
    Private _endAnimation1 As Boolean = False
    Private _endAnimation2 As Boolean = False
    Private _endAnimation3 As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first so that the designer's child controls exist before
    ''' Init_mse_main_devices hides them.
    ''' </summary>
    Public Sub New()

        InitializeComponent()
        Me.SetStyle(0, True)
        Me.UpdateStyles()
        Init_mse_main_devices()
    End Sub

#Region "Init of the UserControl"

#Region "Create Parameters"

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' WS_EX_COMPOSITED makes Windows paint this window and all its children bottom-to-top
            ' into one double buffer. This reduces flicker while the panels move every timer tick.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000 ' WS_EX_COMPOSITED 
            Return cp
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Hides every child until EndMainAnimation shows them, so nothing appears in the designer
    ''' positions before the slide-in starts. It also creates the glow list if it is still Nothing.
    ''' Any exception is swallowed.
    ''' </summary>
    Private Sub Init_mse_main_devices()
        Try
            Me.BackColor = Color.Transparent
            If _HighLightedKey Is Nothing Then _HighLightedKey = New List(Of mseKeyboard_Key)
            For Each ctrl As Control In Me.Controls
                ctrl.Visible = False
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetSkinImages()
        Try

            ' A provider is created just for this call and disposed at the end. The images it
            ' returned are kept in the fields.
            Dim _skin = New mse_SkinProvider()

            ' The five base images are fetched only on the first call, since the guard checks only
            ' _mse_KeyGlow_Left. Later calls only dispose a fresh provider and repaint.
            If _mse_KeyGlow_Left Is Nothing Then
                _mse_KeyGlow_Left = _skin.GetKeyGlow(mse_Orientation.Left, 0)
                _mse_KeyGlow_Right = _skin.GetKeyGlow(mse_Orientation.Right, 0)
                _mse_KeyGlow_Enter = _skin.GetKeyGlowEnter(0)
                _mse_KeyGlow_LongLeft = _skin.GetKeyGlowLong(mse_Orientation.Left, 0)
                _mse_KeyGlow_LongRight = _skin.GetKeyGlowLong(mse_Orientation.Right, 0)
            End If

            _skin.Dispose()
            _skin = Nothing

            Invalidate()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets high-quality smoothing before the base paint. MyBase.OnPaint sits in Finally, so the
    ''' Paint event is still raised even if setting the modes throws.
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

#End Region

#Region "Main Function called by Main App"

    ''' <summary>
    ''' Entry point the host form calls to show this screen. The order of steps matters. The end
    ''' positions must be read before the panels are moved off-screen. SetSkinImages must precede
    ''' LoadHighLightedKeys, because glow heights come from the base images. LoadDataBase must
    ''' precede it too, because the profiles, macros, options and layouts are read there. An
    ''' exception at any step, such as a parent form that is not mse_Main_1024, stops all later
    ''' steps silently.
    ''' </summary>
    Public Sub EndMainAnimation()
        Try

            ' Computed only on the first call, while the panels still sit at their designer
            ' positions. With the designer sizes: LeftInitialPosition = 0 - 425 - 20 = -445,
            ' LeftFinalPosition = 48, RightInitialPosition = 950 + 400 + 20 = 1370,
            ' RightFinalPosition = 502. Later calls keep these values even if sizes change.
            If LeftInitialPosition = 0 Then
                LeftInitialPosition = 0 - Mse_control_Keybinding_action1.Width - 20
                LeftFinalPosition = Mse_control_Keybinding_action1.Left
                RightInitialPosition = Me.Width + Mse_control_Keybinding_debug1.Width + 20
                RightFinalPosition = Mse_control_Keybinding_debug1.Left
            End If
            
            ' Parks the action panel left of the control and both right-hand panels beyond the
            ' right edge. The WASD panel reuses the debug panel's start and end X, so the two
            ' slide in together at different heights.
            Mse_control_Keybinding_action1.Left = LeftInitialPosition
            Mse_control_Keybinding_debug1.Left = RightInitialPosition
            Mse_control_Keybinding_wasd1.Left = RightInitialPosition

            ' Makes the panels visible but still off-screen. PlayAnimationAction then hides each
            ' panel's own children until that panel arrives.
            For Each ctrl As Control In Me.Controls
                ctrl.Visible = True
            Next


            ' SAVE starts hidden because freshly loaded data has no unsaved colour edits.
            button_save.Visible = False
            SetSkinImages()

            ' The corner images are read from the parent form. The CType throws if this control is
            ' not hosted in an mse_Main_1024, and the outer Catch then skips loading and
            ' animation.
            Dim _main As mse_Main_1024 = CType(Me.ParentForm, mse_Main_1024)
            With Mse_control_Keybinding_action1
                ._mse_BottomLeft_Corner = _main._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = _main._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = _main._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = _main._mse_skin_main_RTCorner
            End With

            With Mse_control_Keybinding_wasd1
                ._mse_BottomLeft_Corner = _main._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = _main._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = _main._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = _main._mse_skin_main_RTCorner
            End With
            With Mse_control_Keybinding_debug1
                ._mse_BottomLeft_Corner = _main._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = _main._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = _main._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = _main._mse_skin_main_RTCorner
            End With

            LoadDataBase()
            LoadHighLightedKeys()
            
            PlayAnimationAction()

        Catch ex As Exception
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Fetches everything except the key binding for the parent form's clientUser over one SOAP
    ''' client. The calls run in sequence, so a failure keeps fields set by earlier calls, leaves
    ''' later ones unchanged, and aborts the client. This runs only from EndMainAnimation. The key
    ''' binding is fetched separately in LoadKeybindings so that each glow rebuild reads it fresh.
    ''' </summary>
    Private Sub LoadDataBase()

        Dim _client As MseService.WebServiceSoapClient = Nothing
        Try
            _client = New MseService.WebServiceSoapClient()

            With CType(Me.ParentForm, mse_Main_1024)
                _mseBF3Profiles = _client.getmseBF3Profile(.clientUser)
                _mseBF3Macros = _client.getmseBF3Macro(.clientUser)
                _mseBF3UserOptions = _client.getmseBF3UserOption(.clientUser)
                _mseBF3AutoSpotMacro = _client.getmseBF3AutoSpotMacro(.clientUser)
                _mseBF3ReviveMacro = _client.getmseBF3ReviveMacro(.clientUser)
                _mseBF3TurnMacro = _client.getmseBF3TurnMacro(.clientUser)
                _mseKeyboardLayouts = _client.getMseKeyboardLayout(.clientUser)
            End With

            _client.Close()
        Catch ex As Exception
            If _client IsNot Nothing Then _client.Abort()

        End Try

    End Sub

    ''' <summary>
    ''' Refreshes _mseBF3KeyBinding from the service. SaveKeyBinding writes into this same object,
    ''' so a failed fetch leaves the previous instance in place, or Nothing on the first call.
    ''' </summary>
    Private Sub LoadKeybindings()
        Dim _client As MseService.WebServiceSoapClient = Nothing
        Try
            _client = New MseService.WebServiceSoapClient()
            _mseBF3KeyBinding = _client.getmseBF3KeyBinding(CType(Me.ParentForm, mse_Main_1024).clientUser)
            _client.Close()
        Catch ex As Exception
            If _client IsNot Nothing Then _client.Abort()

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the glow list from the loaded data and pushes it to every key label.
    ''' AddHighLightedKey drops a key code that is already in the list, so insertion order sets
    ''' priority. The order is profiles (loadout), macros, WASD, ski, submacros, action keys, then
    ''' debug keys. For example, if a profile's Class_Key and Jump_Key are both Space, Space glows
    ''' in the profile's colour with type loadout. Everything assumes LoadDataBase succeeded: a
    ''' Nothing collection or DTO throws here, and the outer Catch then ends the rebuild.
    ''' </summary>
    Private Sub LoadHighLightedKeys()
        Try

            ' Because the reset to False is the last step inside the Try, an exception anywhere
            ' below leaves _loading True. The change handlers then ignore events until a later
            ' rebuild completes.
            _loading = True

            LoadKeybindings()

            If _HighLightedKey Is Nothing Then
                _HighLightedKey = New List(Of mseKeyboard_Key)
            Else
                _HighLightedKey.Clear()
            End If

            Dim _Key As mseKeyboard_Key
            ' Each profile contributes its class key. Its colour and on-state come from the
            ' profile's Class_Color fields.
            For Each _profile In _mseBF3Profiles
                _Key = New mseKeyboard_Key
                _Key.msekeyCode = _profile.Class_Key
                _Key.keycolor = _profile.Class_Color
                _Key._stateON = _profile.Class_Color_ON
                _Key.keyType = enumTypeKey.loadout
                AddHighLightedKey(_Key)
            Next

            ' Each macro contributes its loadout key with the primary colour.
            For Each _macro In _mseBF3Macros
                _Key = New mseKeyboard_Key
                _Key.msekeyCode = _macro.Loadout_Key
                _Key.keycolor = _macro.Loadout_Primary_Color
                _Key._stateON = _macro.Loadout_Primary_Color_ON
                _Key.keyType = enumTypeKey.macro
                AddHighLightedKey(_Key)
            Next

            ' The four movement keys are typed wasd.
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.Foward_Key
            _Key.keycolor = _mseBF3KeyBinding.Foward_Color
            _Key._stateON = _mseBF3KeyBinding.Foward_Color_ON
            _Key.keyType = enumTypeKey.wasd
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.Backward_Key
            _Key.keycolor = _mseBF3KeyBinding.Backward_Color
            _Key._stateON = _mseBF3KeyBinding.Backward_Color_ON
            _Key.keyType = enumTypeKey.wasd
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.StrafeLeft_Key
            _Key.keycolor = _mseBF3KeyBinding.StrafeLeft_Color
            _Key._stateON = _mseBF3KeyBinding.StrafeLeft_Color_ON
            _Key.keyType = enumTypeKey.wasd
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.StrafeRight_Key
            _Key.keycolor = _mseBF3KeyBinding.StrafeRight_Color
            _Key._stateON = _mseBF3KeyBinding.StrafeRight_Color_ON
            _Key.keyType = enumTypeKey.wasd
            AddHighLightedKey(_Key)

            ' The weapon and gadget keys are typed ski. Grenade and knife also have second
            ' bindings, added later as action keys. If either second binding repeats the first key
            ' code, it is dropped as a duplicate.
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.Primary_Key
            _Key.keycolor = _mseBF3KeyBinding.Primary_Color
            _Key._stateON = _mseBF3KeyBinding.Primary_Color_ON
            _Key.keyType = enumTypeKey.ski
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.Secondary_Key
            _Key.keycolor = _mseBF3KeyBinding.Secondary_Color
            _Key._stateON = _mseBF3KeyBinding.Secondary_Color_ON
            _Key.keyType = enumTypeKey.ski
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.GadgetOne_Key
            _Key.keycolor = _mseBF3KeyBinding.GadgetOne_Color
            _Key._stateON = _mseBF3KeyBinding.GadgetOne_Color_ON
            _Key.keyType = enumTypeKey.ski
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.GadgetTwo_Key
            _Key.keycolor = _mseBF3KeyBinding.GadgetTwo_Color
            _Key._stateON = _mseBF3KeyBinding.GadgetTwo_Color_ON
            _Key.keyType = enumTypeKey.ski
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.Grenade_Key
            _Key.keycolor = _mseBF3KeyBinding.Grenade_Color
            _Key._stateON = _mseBF3KeyBinding.Grenade_Color_ON
            _Key.keyType = enumTypeKey.ski
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.Knife_Key
            _Key.keycolor = _mseBF3KeyBinding.Knife_Color
            _Key._stateON = _mseBF3KeyBinding.Knife_Color_ON
            _Key.keyType = enumTypeKey.ski
            AddHighLightedKey(_Key)

            ' Option-based macro keys, plus the fire button, are typed submacro.
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3UserOptions.Macro_Aim_Key
            _Key.keycolor = _mseBF3UserOptions.Macro_Aim_Color
            _Key._stateON = _mseBF3UserOptions.Macro_Aim_Color_ON
            _Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3UserOptions.Macro_Autoburst1_Key
            _Key.keycolor = _mseBF3UserOptions.Macro_Autoburst1_Color
            _Key._stateON = _mseBF3UserOptions.Macro_Autoburst1_Color_ON
            _Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3UserOptions.Macro_Autoburst2_Key
            _Key.keycolor = _mseBF3UserOptions.Macro_Autoburst2_Color
            _Key._stateON = _mseBF3UserOptions.Macro_Autoburst2_Color_ON
            _Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3UserOptions.Macro_Expert_Key
            _Key.keycolor = _mseBF3UserOptions.Macro_Expert_Color
            _Key._stateON = _mseBF3UserOptions.Macro_Expert_Color_ON
            _Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3UserOptions.Macro_Normal_Key
            _Key.keycolor = _mseBF3UserOptions.Macro_Normal_Color
            _Key._stateON = _mseBF3UserOptions.Macro_Normal_Color_ON
            _Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3UserOptions.Macro_NormalBurst_Key
            _Key.keycolor = _mseBF3UserOptions.Macro_NormalBurst_Color
            _Key._stateON = _mseBF3UserOptions.Macro_NormalBurst_Color_ON
            _Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3UserOptions.Macro_OneKeyStart_Key
            _Key.keycolor = _mseBF3UserOptions.Macro_OneKeyStart_Color
            _Key._stateON = _mseBF3UserOptions.Macro_OneKeyStart_Color_ON
            _Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3UserOptions.Keyboard_FireButton_Key
            _Key.keycolor = _mseBF3UserOptions.Keyboard_FireButton_Color
            _Key._stateON = _mseBF3UserOptions.Keyboard_FireButton_Color_ON
            _Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_Key)

            ' The AutoSpot, Revive and Turn macros come from their own DTOs and are also typed
            ' submacro. The Revive entry keeps the default _stateON of a new mseKeyboard_Key.
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3AutoSpotMacro.AutoSpot_Key
            _Key.keycolor = _mseBF3AutoSpotMacro.Autospot_Color
            _Key._stateON = _mseBF3AutoSpotMacro.Autospot_Color_ON
            _Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3ReviveMacro.Revive_Key
            _Key.keycolor = _mseBF3ReviveMacro.Revive_Color
            _Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3TurnMacro.Turn_Key
            _Key.keycolor = _mseBF3TurnMacro.Turn_Color
            _Key._stateON = _mseBF3TurnMacro.Turn_Color_ON
            _Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_Key)


            ' Keys bound in the action panel, each typed action.
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.Grenade_Key2
            _Key.keycolor = _mseBF3KeyBinding.Grenade_Color2
            _Key._stateON = _mseBF3KeyBinding.Grenade2_Color_ON
            _Key.keyType = enumTypeKey.action
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.Knife_Key2
            _Key.keycolor = _mseBF3KeyBinding.Knife_Color2
            _Key._stateON = _mseBF3KeyBinding.Knife2_Color_ON
            _Key.keyType = enumTypeKey.action
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.Crouch_Key
            _Key.keycolor = _mseBF3KeyBinding.Crouch_Color
            _Key._stateON = _mseBF3KeyBinding.Crouch_Color_ON
            _Key.keyType = enumTypeKey.action
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.Prone_Key
            _Key.keycolor = _mseBF3KeyBinding.Prone_Color
            _Key._stateON = _mseBF3KeyBinding.Prone_Color_ON
            _Key.keyType = enumTypeKey.action
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.Reload_Key
            _Key.keycolor = _mseBF3KeyBinding.Reload_Color
            _Key._stateON = _mseBF3KeyBinding.Reload_Color_ON
            _Key.keyType = enumTypeKey.action
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.FireMode_Key
            _Key.keycolor = _mseBF3KeyBinding.FireMode_Color
            _Key._stateON = _mseBF3KeyBinding.FireMode_Color_ON
            _Key.keyType = enumTypeKey.action
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.GasMask_Key
            _Key.keycolor = _mseBF3KeyBinding.GasMask_Color
            _Key._stateON = _mseBF3KeyBinding.GasMask_Color_ON
            _Key.keyType = enumTypeKey.action
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.EAction_Key
            _Key.keycolor = _mseBF3KeyBinding.EAction_Color
            _Key._stateON = _mseBF3KeyBinding.EAction_Color_ON
            _Key.keyType = enumTypeKey.action
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.ScoreBoard_Key
            _Key.keycolor = _mseBF3KeyBinding.ScoreBoard_Color
            _Key._stateON = _mseBF3KeyBinding.Scoreboard_Color_ON
            _Key.keyType = enumTypeKey.action
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.Menu_Key
            _Key.keycolor = _mseBF3KeyBinding.Menu_Color
            _Key._stateON = _mseBF3KeyBinding.Menu_Color_ON
            _Key.keyType = enumTypeKey.action
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.MapZoom_Key
            _Key.keycolor = _mseBF3KeyBinding.MapZoom_Color
            _Key._stateON = _mseBF3KeyBinding.MapZoom_Color_ON
            _Key.keyType = enumTypeKey.action
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.FullMap_Key
            _Key.keycolor = _mseBF3KeyBinding.FullMap_Color
            _Key._stateON = _mseBF3KeyBinding.FullMap_Color_ON
            _Key.keyType = enumTypeKey.action
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.SteadyScope_Key
            _Key.keycolor = _mseBF3KeyBinding.SteadyScope_Color
            _Key._stateON = _mseBF3KeyBinding.SteadyScope_Color_ON
            _Key.keyType = enumTypeKey.action
            AddHighLightedKey(_Key)
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.Jump_Key
            _Key.keycolor = _mseBF3KeyBinding.Jump_Color
            _Key._stateON = _mseBF3KeyBinding.Jump_Color_ON
            _Key.keyType = enumTypeKey.action
            AddHighLightedKey(_Key)

            ' The open, modifier and close keys of the debug panel, typed debug.
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.Debug_Key
            _Key.keycolor = _mseBF3KeyBinding.Debug_Color
            _Key._stateON = _mseBF3KeyBinding.Debug_Color_ON
            _Key.keyType = enumTypeKey.debug
            AddHighLightedKey(_Key)

            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.Debug_Modifier_Key
            _Key.keycolor = _mseBF3KeyBinding.Debug_Modifier_Color
            _Key._stateON = _mseBF3KeyBinding.Debug_Modifier_Color_ON
            _Key.keyType = enumTypeKey.debug
            AddHighLightedKey(_Key)

            _Key = New mseKeyboard_Key
            _Key.msekeyCode = _mseBF3KeyBinding.Debug_Close_Key
            _Key.keycolor = _mseBF3KeyBinding.Debug_Close_Color
            _Key._stateON = _mseBF3KeyBinding.Debug_Close_Color_ON
            _Key.keyType = enumTypeKey.debug
            AddHighLightedKey(_Key)

            ' Only direct children whose runtime type is exactly mse_control_keylabel receive the
            ' list. The type test is an identity comparison, so subclasses and nested labels are
            ' skipped. InitClientValues runs after the assignment, so each panel refreshes with
            ' the new list in place.
            With Mse_control_Keybinding_action1
                For Each _item As Control In .Controls
                    If GetType(mse_control_keylabel) Is _item.GetType Then
                        CType(_item, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                    End If
                Next
                .InitClientValues()
            End With
            With Mse_control_Keybinding_wasd1
                For Each _item As Control In .Controls
                    If GetType(mse_control_keylabel) Is _item.GetType Then
                        CType(_item, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                    End If
                Next
                .InitClientValues()
            End With
            With Mse_control_Keybinding_debug1
                For Each _item As Control In .Controls
                    If GetType(mse_control_keylabel) Is _item.GetType Then
                        CType(_item, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                    End If
                Next
                .InitClientValues()
            End With

            _loading = False
        Catch ex As Exception

        End Try
        
    End Sub

    ''' <summary>
    ''' Resolves a binding to screen geometry and coloured glow images, then appends it to
    ''' _HighLightedKey. Keys with no layout row are ignored. A key code already in the list is
    ''' ignored too, so only the first binding of a code is drawn and only the first unbound
    ''' (Keys.None) binding gets an entry. Geometry: the glow points come from the layout row. The
    ''' rectangle starts 7 px right of the left glow X, and its width is right X minus left X plus
    ''' 4. For example, KeyGlowLeft 100, KeyGlowRight 130 and KeyGlowY 40 give Rectangle(107, 40,
    ''' 34, base glow height).
    ''' </summary>
    Public Sub AddHighLightedKey(_key As mseKeyboard_Key)
        Try

            ' Takes the first layout row whose KeyName equals the key code. A Nothing layout
            ' collection throws here, and the Catch drops the key.
            Dim _keyboardlayout = (From q As mseKeyboardLayoutDto In _mseKeyboardLayouts
                        Where q.KeyName = _key.msekeyCode
                        Select q).FirstOrDefault

            If _keyboardlayout Is Nothing Then Exit Sub

            ' The duplicate check compares key codes only, ignoring type and colour.
            Dim exists = (From q As mseKeyboard_Key In _HighLightedKey
                    Where q.msekeyCode = _key.msekeyCode).FirstOrDefault

            If Not exists Is Nothing Then Exit Sub

            With _key

                .keyGlowLeft = New Point(_keyboardlayout.KeyGlowLeft, _keyboardlayout.KeyGlowY)
                .keyGlowRight = New Point(_keyboardlayout.KeyGlowRight, _keyboardlayout.KeyGlowY)

                ' Keys.Add uses the long glow images and the long glow's height.
                If .msekeyCode = Keys.Add Then

                    .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + 7, .keyGlowLeft.Y),
                                           New Size(.keyGlowRight.X - .keyGlowLeft.X + 4, _mse_KeyGlow_LongLeft.Height))
                    .keyImageLeft = New mse_SkinProvider().GetKeyGlowLong(mse_Orientation.Left, _key.keycolor)
                    .keyImageLeft_BW = New BlackWhiteFilter().MakeGrayscale(CType(.keyImageLeft, Bitmap))
                    ' The Original fields receive the same Image reference as the coloured image,
                    ' not a copy. The _BW fields hold a separate grayscale bitmap made from it.
                    .keyImageLeftOriginal = .keyImageLeft
                    .keyImageRight = New mse_SkinProvider().GetKeyGlowLong(mse_Orientation.Right, _key.keycolor)
                    .keyImageRight_BW = New BlackWhiteFilter().MakeGrayscale(CType(.keyImageRight, Bitmap))
                    .keyImageRightOriginal = .keyImageRight
                    _HighLightedKey.Add(_key)

                ' Enter also uses the long glow. When the layout lists Enter more than once, a
                ' second entry is built from the second row, so the key glows in both places. That
                ' second entry is added directly and so bypasses the duplicate check. Only rows 0
                ' and 1 are used.
                ElseIf .msekeyCode = Keys.Enter Then
                    .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + 7, .keyGlowLeft.Y),
                                           New Size(.keyGlowRight.X - .keyGlowLeft.X + 4, _mse_KeyGlow_LongLeft.Height))
                    .keyImageLeft = New mse_SkinProvider().GetKeyGlowLong(mse_Orientation.Left, _key.keycolor)
                    .keyImageLeft_BW = New BlackWhiteFilter().MakeGrayscale(CType(.keyImageLeft, Bitmap))
                    .keyImageLeftOriginal = .keyImageLeft
                    .keyImageRight = New mse_SkinProvider().GetKeyGlowLong(mse_Orientation.Right, _key.keycolor)
                    .keyImageRight_BW = New BlackWhiteFilter().MakeGrayscale(CType(.keyImageRight, Bitmap))
                    .keyImageRightOriginal = .keyImageRight
                    _HighLightedKey.Add(_key)

                    Dim keyx2 As New mseKeyboard_Key
                    keyx2.msekeyCode = _key.msekeyCode
                    keyx2.keycolor = _key.keycolor
                    keyx2.keyType = _key.keyType
                    Dim _keyboardlayouts = (From q As mseKeyboardLayoutDto In _mseKeyboardLayouts
                                            Where q.KeyName = _key.msekeyCode
                                            Select q).ToList()
                    If _keyboardlayouts.Count > 1 Then
                        keyx2.keyGlowLeft = New Point(_keyboardlayouts(1).KeyGlowLeft, _keyboardlayouts(1).KeyGlowY)
                        keyx2.keyGlowRight = New Point(_keyboardlayouts(1).KeyGlowRight, _keyboardlayouts(1).KeyGlowY)
                        keyx2.keyRectangle = New Rectangle(New Point(keyx2.keyGlowLeft.X + 7, keyx2.keyGlowLeft.Y),
                                                              New Size(keyx2.keyGlowRight.X - keyx2.keyGlowLeft.X + 4, _mse_KeyGlow_LongLeft.Height))
                        keyx2.keyImageLeft = New mse_SkinProvider().GetKeyGlowLong(mse_Orientation.Left, keyx2.keycolor)
                        keyx2.keyImageLeft_BW = New BlackWhiteFilter().MakeGrayscale(CType(keyx2.keyImageLeft, Bitmap))
                        keyx2.keyImageLeftOriginal = keyx2.keyImageLeft
                        keyx2.keyImageRight = New mse_SkinProvider().GetKeyGlowLong(mse_Orientation.Right, keyx2.keycolor)
                        keyx2.keyImageRight_BW = New BlackWhiteFilter().MakeGrayscale(CType(keyx2.keyImageRight, Bitmap))
                        keyx2.keyImageRightOriginal = keyx2.keyImageRight
                        keyx2._stateON = ._stateON
                        _HighLightedKey.Add(keyx2)
                    End If
                    

                ' An unbound key gets an empty rectangle, so its entry covers no area. Its images
                ' are still built in the long style.
                ElseIf .msekeyCode = Keys.None Then
                    .keyRectangle = New Rectangle(0, 0, 0, 0)
                    .keyImageLeft = New mse_SkinProvider().GetKeyGlowLong(mse_Orientation.Left, _key.keycolor)
                    .keyImageLeft_BW = New BlackWhiteFilter().MakeGrayscale(CType(.keyImageLeft, Bitmap))
                    .keyImageLeftOriginal = .keyImageLeft
                    .keyImageRight = New mse_SkinProvider().GetKeyGlowLong(mse_Orientation.Right, _key.keycolor)
                    .keyImageRight_BW = New BlackWhiteFilter().MakeGrayscale(CType(.keyImageRight, Bitmap))
                    .keyImageRightOriginal = .keyImageRight
                    _HighLightedKey.Add(_key)
                Else
                    ' All other keys use the standard glow images, with the height of the standard
                    ' left glow.
                    .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + 7, .keyGlowLeft.Y),
                                            New Size(.keyGlowRight.X - .keyGlowLeft.X + 4, _mse_KeyGlow_Left.Height))
                    .keyImageLeft = New mse_SkinProvider().GetKeyGlow(mse_Orientation.Left, _key.keycolor)
                    .keyImageLeft_BW = New BlackWhiteFilter().MakeGrayscale(CType(.keyImageLeft, Bitmap))
                    .keyImageLeftOriginal = .keyImageLeft
                    .keyImageRight = New mse_SkinProvider().GetKeyGlow(mse_Orientation.Right, _key.keycolor)
                    .keyImageRight_BW = New BlackWhiteFilter().MakeGrayscale(CType(.keyImageRight, Bitmap))
                    .keyImageRightOriginal = .keyImageRight
                    _HighLightedKey.Add(_key)
                End If

            End With
            ' Repaints after every added key. LoadHighLightedKeys therefore requests a repaint
            ' once per binding.
            Invalidate()

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Turns on the protected DoubleBuffered property of each direct child through reflection,
    ''' since it cannot be set from outside the control. The inner Try lets one failing control be
    ''' skipped without stopping the rest.
    ''' </summary>
    Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Dim aProp As PropertyInfo =
               GetType(Control).GetProperty(
               "DoubleBuffered",
               BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)

            ' Set to True:
            For Each ctrl As Control In Me.Controls
                Try
                    aProp.SetValue(ctrl, True, Nothing)
                Catch ex As Exception

                End Try
            Next

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all three panels. A rebinding is saved at once, all panels included. If
    ''' SAVE ends up hidden, the glow list is rebuilt from the server. That happens after a
    ''' successful save or when no colour edit was pending. Events raised while _loading is True are
    ''' ignored, so refilling the panels does not trigger a save.
    ''' </summary>
    Private Sub Mse_control_Keybinding_action1_Key_Changed(ByVal _key As System.Windows.Forms.Keys) Handles Mse_control_Keybinding_action1.Key_Changed, _
        Mse_control_Keybinding_wasd1.Key_Changed,
    Mse_control_Keybinding_debug1.Key_Changed
        Try
            If Not _loading Then
                SaveKeyBinding()
                If Not button_save.Visible Then
                    LoadHighLightedKeys()
                End If
            End If
        Catch ex As Exception
        End Try
       
    End Sub

    Private Sub Mse_control_Keybinding_action1_Capture_Start(sender As mse_control_keylabel) Handles Mse_control_Keybinding_action1.Capture_Start, Mse_control_Keybinding_wasd1.Capture_Start, Mse_control_Keybinding_debug1.Capture_Start
        Try

        Catch ex As Exception
        End Try
        
    End Sub

    ''' <summary>
    ''' Hands the shared glow list back to the label that just finished capturing a key.
    ''' </summary>
    Private Sub Mse_control_Keybinding_action1_Capture_End(sender As mse_control_keylabel) Handles Mse_control_Keybinding_action1.Capture_End, Mse_control_Keybinding_wasd1.Capture_End, Mse_control_Keybinding_debug1.Capture_End
        Try
            sender._KeyHighlighted = _HighLightedKey
        Catch ex As Exception
        End Try
        
    End Sub

    ''' <summary>
    ''' Copies every key and colour from the three panels into the loaded _mseBF3KeyBinding object,
    ''' then sends that object to the service. Its precondition is that LoadKeybindings has
    ''' succeeded: with Nothing loaded, the first assignment throws, nothing is sent, and the client
    ''' is aborted. Fields not shown in the panels keep the values last fetched.
    ''' </summary>
    Sub SaveKeyBinding()
        Dim _client As MseService.WebServiceSoapClient = Nothing
        Try
            _client = New MseService.WebServiceSoapClient()

            ' Action-panel controls map to the second grenade and knife fields, Grenade_Key2 and
            ' Knife_Key2, not to the ski ones.
            With Mse_control_Keybinding_action1
                _mseBF3KeyBinding.Grenade_Color2 = .grenade_color.numericValue
                _mseBF3KeyBinding.Grenade2_Color_ON = .grenade_color._stateON
                _mseBF3KeyBinding.Grenade_Key2 = .grenade_key.key

                _mseBF3KeyBinding.Knife_Color2 = .knife_color.numericValue
                _mseBF3KeyBinding.Knife2_Color_ON = .knife_color._stateON
                _mseBF3KeyBinding.Knife_Key2 = .knife_key.key

                _mseBF3KeyBinding.Crouch_Color = .crouch_color.numericValue
                _mseBF3KeyBinding.Crouch_Color_ON = .crouch_color._stateON
                _mseBF3KeyBinding.Crouch_Key = .crouch_key.key

                _mseBF3KeyBinding.Prone_Color = .prone_color.numericValue
                _mseBF3KeyBinding.Prone_Color_ON = .prone_color._stateON
                _mseBF3KeyBinding.Prone_Key = .prone_key.key

                _mseBF3KeyBinding.Reload_Color = .reload_color.numericValue
                _mseBF3KeyBinding.Reload_Color_ON = .reload_color._stateON
                _mseBF3KeyBinding.Reload_Key = .reload_key.key

                _mseBF3KeyBinding.FireMode_Color = .firemode_color.numericValue
                _mseBF3KeyBinding.FireMode_Color_ON = .firemode_color._stateON
                _mseBF3KeyBinding.FireMode_Key = .firemode_key.key

                _mseBF3KeyBinding.GasMask_Color = .gasmask_color.numericValue
                _mseBF3KeyBinding.GasMask_Color_ON = .gasmask_color._stateON
                _mseBF3KeyBinding.GasMask_Key = .gasmask_key.key

                _mseBF3KeyBinding.EAction_Color = .actionuse_color.numericValue
                _mseBF3KeyBinding.EAction_Color_ON = .actionuse_color._stateON
                _mseBF3KeyBinding.EAction_Key = .actionuse_key.key

                _mseBF3KeyBinding.ScoreBoard_Color = .scoreboard_color.numericValue
                _mseBF3KeyBinding.Scoreboard_Color_ON = .scoreboard_color._stateON
                _mseBF3KeyBinding.ScoreBoard_Key = .scoreboard_key.key

                _mseBF3KeyBinding.Menu_Color = .menu_color.numericValue
                _mseBF3KeyBinding.Menu_Color_ON = .menu_color._stateON
                _mseBF3KeyBinding.Menu_Key = .menu_key.key

                _mseBF3KeyBinding.MapZoom_Color = .mapzoom_color.numericValue
                _mseBF3KeyBinding.MapZoom_Color_ON = .mapzoom_color._stateON
                _mseBF3KeyBinding.MapZoom_Key = .mapzoom_key.key

                _mseBF3KeyBinding.FullMap_Color = .fullmap_color.numericValue
                _mseBF3KeyBinding.FullMap_Color_ON = .fullmap_color._stateON
                _mseBF3KeyBinding.FullMap_Key = .fullmap_key.key

                _mseBF3KeyBinding.SteadyScope_Color = .steadyscope_color.numericValue
                _mseBF3KeyBinding.SteadyScope_Color_ON = .steadyscope_color._stateON
                _mseBF3KeyBinding.SteadyScope_Key = .steadyscope_key.key

                _mseBF3KeyBinding.Jump_Color = .jump_color.numericValue
                _mseBF3KeyBinding.Jump_Color_ON = .jump_color._stateON
                _mseBF3KeyBinding.Jump_Key = .jump_key.key
            End With

            With Mse_control_Keybinding_debug1
                _mseBF3KeyBinding.Debug_Color = .open_color.numericValue
                _mseBF3KeyBinding.Debug_Color_ON = .open_color._stateON
                _mseBF3KeyBinding.Debug_Key = .open_key.key

                _mseBF3KeyBinding.Debug_Modifier_Color = .modifier_color.numericValue
                _mseBF3KeyBinding.Debug_Modifier_Color_ON = .modifier_color._stateON
                _mseBF3KeyBinding.Debug_Modifier_Key = .modifier_key.key

                _mseBF3KeyBinding.Debug_Close_Color = .close_color.numericValue
                _mseBF3KeyBinding.Debug_Close_Color_ON = .close_color._stateON
                _mseBF3KeyBinding.Debug_Close_Key = .close_key.key
            End With

            With Mse_control_Keybinding_wasd1
                _mseBF3KeyBinding.Foward_Color = .foward_color.numericValue
                _mseBF3KeyBinding.Foward_Color_ON = .foward_color._stateON
                _mseBF3KeyBinding.Foward_Key = .foward_key.key

                _mseBF3KeyBinding.Backward_Color = .backward_color.numericValue
                _mseBF3KeyBinding.Backward_Color_ON = .backward_color._stateON
                _mseBF3KeyBinding.Backward_Key = .backward_key.key

                _mseBF3KeyBinding.StrafeLeft_Color = .left_color.numericValue
                _mseBF3KeyBinding.StrafeLeft_Color_ON = .left_color._stateON
                _mseBF3KeyBinding.StrafeLeft_Key = .left_key.key

                _mseBF3KeyBinding.StrafeRight_Color = .right_color.numericValue
                _mseBF3KeyBinding.StrafeRight_Color_ON = .right_color._stateON
                _mseBF3KeyBinding.StrafeRight_Key = .right_key.key
            End With

            ' On success the pending-edit indicator is hidden. On failure SAVE stays as it was but
            ' reads ERROR, and the click handler ignores clicks until MouseLeave restores the
            ' text.
            If _client.UpdatemseBF3KeyBinding(CType(Me.ParentForm, mse_Main_1024).clientUser, _mseBF3KeyBinding) Then
                button_save.Visible = False
            Else
                button_save.Text = "ERROR"
            End If

            _client.Close()

        Catch ex As Exception
            If _client IsNot Nothing Then _client.Abort()

        End Try
    End Sub


    ''' <summary>
    ''' A colour change only reveals SAVE. Unlike a key change, nothing is saved until the button is
    ''' clicked. Changes raised during a reload are ignored.
    ''' </summary>
    Private Sub control_value_changed(sender As mse_small_colorpicker) Handles Mse_control_Keybinding_wasd1.value_changed,
        Mse_control_Keybinding_action1.value_changed,
        Mse_control_Keybinding_debug1.value_changed

        Try
            If Not _loading Then
                button_save.Visible = True
            End If
        Catch ex As Exception
        End Try
        
    End Sub

    ''' <summary>
    ''' The click sound depends on the first entry of the user's settings, so an empty settings list
    ''' throws and the Catch skips the whole save. The save branch runs only while the caption is
    ''' SAVE, not ERROR. After saving, the panels are parked again and the slide-in replays whether
    ''' or not the save succeeded.
    ''' </summary>
    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Try
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("click", False)

            If button_save.Text.ToUpper = "SAVE" Then
                SaveKeyBinding()
                ' Visible is False only if the service reported success, so the glows are rebuilt
                ' only from data that was stored.
                If Not button_save.Visible Then
                    LoadHighLightedKeys()
                End If
                Mse_control_Keybinding_action1.Left = LeftInitialPosition
                Mse_control_Keybinding_debug1.Left = RightInitialPosition
                Mse_control_Keybinding_wasd1.Left = RightInitialPosition
                PlayAnimationAction()
            End If
        Catch ex As Exception
        End Try
        
    End Sub

    ''' <summary>
    ''' Restores the 18-point font and the SAVE caption. This clears an ERROR caption and re-enables
    ''' the click handler.
    ''' </summary>
    Private Sub button_save_MouseLeave(sender As Object, e As EventArgs) Handles button_save.MouseLeave
        Try
            button_save.Font = New Font(CType(sender, mseLabel).Font.Name, 18)
            button_save.Text = "SAVE"
        Catch ex As Exception
        End Try
        
    End Sub

    ''' <summary>
    ''' Restarts all three slide-ins from whatever positions the panels hold, which callers set to
    ''' the off-screen starts first. Each timer restarts itself until its panel arrives. Each
    ''' panel's children are hidden here and shown again by its timer when that panel lands.
    ''' </summary>
    Sub PlayAnimationAction()
        Try
            ' Set the Interval
            TimerAnimationAction.Interval = 1
            TimerAnimationDebug.Interval = 1
            TimerAnimationWasd.Interval = 1
            _endAnimation1 = False
            _endAnimation2 = False
            _endAnimation3 = False
            ' The first step is 200 px. The tick handlers halve it as the panel nears its target,
            ' which gives an ease-out.
            _speedAnimation1 = 200
            _speedAnimation2 = 200
            _speedAnimation3 = 200

            ' Start the timer
            TimerAnimationAction.Start()
            TimerAnimationWasd.Start()
            TimerAnimationDebug.Start()

            For Each ctrl As Control In Mse_control_Keybinding_action1.Controls
                ctrl.Visible = False
            Next
            For Each ctrl As Control In Mse_control_Keybinding_wasd1.Controls
                ctrl.Visible = False
            Next
            For Each ctrl As Control In Mse_control_Keybinding_debug1.Controls
                ctrl.Visible = False
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Moves the action panel right by one step per tick. The timer is stopped on entry and
    ''' restarted only while the panel is still moving, so ticks never overlap and the timer stays
    ''' off once done. The step is halved while one more step would land within one step of the
    ''' target. Halving an Integer with / rounds to even (12.5 becomes 12, 1.5 becomes 2), and the
    ''' step stops shrinking at 1. From -445 toward 48 the panel visits -245, -145, -95, -45, -20,
    ''' 5, 17, 29, 35, 41, 44, 46 and 47. The next step would reach 48, so it stops at 47 and shows
    ''' its children.
    ''' </summary>
    Private Sub TimerAnimationAction_Tick(sender As Object, e As EventArgs) Handles TimerAnimationAction.Tick
        Try
            TimerAnimationAction.Stop()
            While (Mse_control_Keybinding_action1.Location.X + _speedAnimation1) > (LeftFinalPosition - _speedAnimation1) And Not _speedAnimation1 = 1 And Not _endAnimation1
                _speedAnimation1 /= 2
            End While
            If Mse_control_Keybinding_action1.Location.X + _speedAnimation1 < LeftFinalPosition Then
                Mse_control_Keybinding_action1.Location = New Point(Mse_control_Keybinding_action1.Location.X + _speedAnimation1, Mse_control_Keybinding_action1.Location.Y)
            Else
                For Each ctrl As Control In Mse_control_Keybinding_action1.Controls
                    ctrl.Visible = True
                Next
                _endAnimation1 = True
            End If
            If Not _endAnimation1 Then
                TimerAnimationAction.Start()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the action slide for the WASD panel, moving left toward RightFinalPosition and
    ''' halving _speedAnimation3 as it nears. From 1370 toward 502, the first steps of 200 px take
    ''' it to 1170, 970, 770 and 570. The panel stops where the next step would reach or pass the
    ''' target, then shows its children.
    ''' </summary>
    Private Sub TimerAnimationWasd_Tick(sender As Object, e As EventArgs) Handles TimerAnimationWasd.Tick
        Try
            TimerAnimationWasd.Stop()
            While (Mse_control_Keybinding_wasd1.Left - _speedAnimation3) < (RightFinalPosition + _speedAnimation3) And Not _speedAnimation3 = 1 And Not _endAnimation3
                _speedAnimation3 /= 2
            End While
            If Mse_control_Keybinding_wasd1.Left - _speedAnimation3 > RightFinalPosition Then
                Mse_control_Keybinding_wasd1.Location = New Point(Mse_control_Keybinding_wasd1.Location.X - _speedAnimation3, Mse_control_Keybinding_wasd1.Location.Y)
            Else
                For Each ctrl As Control In Mse_control_Keybinding_wasd1.Controls
                    ctrl.Visible = True
                Next
                _endAnimation3 = True
            End If

            If Not _endAnimation3 Then
                TimerAnimationWasd.Start()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same leftward slide for the debug panel, using _speedAnimation2 and _endAnimation2. It
    ''' shares RightFinalPosition with the WASD panel, so both follow identical X paths.
    ''' </summary>
    Private Sub TimerAnimationDebug_Tick(sender As Object, e As EventArgs) Handles TimerAnimationDebug.Tick
        Try
            TimerAnimationDebug.Stop()
            While (Mse_control_Keybinding_debug1.Left - _speedAnimation2) < (RightFinalPosition + _speedAnimation2) And Not _speedAnimation2 = 1 And Not _endAnimation2
                _speedAnimation2 /= 2
            End While
            If Mse_control_Keybinding_debug1.Left - _speedAnimation2 > RightFinalPosition Then
                Mse_control_Keybinding_debug1.Location = New Point(Mse_control_Keybinding_debug1.Location.X - _speedAnimation2, Mse_control_Keybinding_debug1.Location.Y)
            Else
                For Each ctrl As Control In Mse_control_Keybinding_debug1.Controls
                    ctrl.Visible = True
                Next
                _endAnimation2 = True
            End If

            If Not _endAnimation2 Then
                TimerAnimationDebug.Start()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Plays the hover sound when interface sounds are on in the user's first settings entry. An
    ''' empty settings list only skips the sound.
    ''' </summary>
    Private Sub button_save_MouseEnter(sender As Object, e As EventArgs) Handles button_save.MouseEnter
        Try
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
        Catch ex As Exception
        End Try
        
    End Sub

End Class
