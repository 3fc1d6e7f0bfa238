Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports Mse_LocalDB
Imports DORMELIO.MseService

''' <summary>
''' Hosts four key-binding panels that slide in from both sides, builds the list of glowing keys
''' from the user's stored data, and writes panel edits back to the remote service. EndMainAnimation
''' is the entry point: it loads the skin images, fetches the data, builds the highlights and starts
''' the slide. The hosting form must be mse_Main_1024, because its clientUser and skin corners are
''' read through ParentForm.
''' </summary>
Public Class mse_submain_KeySubMacro_BF4
    Inherits UserControl
    Public _loadoutmacros As Object
  

    ''' <summary>
    ''' Cached copies of the user's data from the service. LoadDataBase fills the profiles, macros
    ''' and layouts, and LoadKeybindings fills the options and the three macro records.
    ''' SaveKeyBinding writes panel values into these same objects before sending them back, so a
    ''' failed send leaves edited values in the cache.
    ''' </summary>
    Public _mseBF4Profiles As ArrayOfMseBF4ProfileDto
    Public _mseBF4KeyBinding As mseBF4KeyBindingDto
    Public _mseBF4Macros As ArrayOfMseBF4MacroDto
    Public _mseBF4UserOptions As mseBF4UserOptionDto
    Public _mseKeyboardLayouts As ArrayOfMseKeyboardLayoutDto
    Public _mseBF4AutoSpotMacro As mseBF4AutoSpotMacroDto
    Public _mseBF4ReviveMacro As mseBF4ReviveMacroDto
    Public _mseBF4TurnMacro As mseBF4TurnMacroDto

    ''' <summary>
    ''' One list shared by reference with every key label in the four panels. It is cleared and
    ''' refilled in place rather than replaced, because a new list here would leave the labels
    ''' holding the old one.
    ''' </summary>
    Public _HighLightedKey As List(Of mseKeyboard_Key)
    Private _mse_KeyGlow_Offset_Left As New Point(8, 12)
    Private _mse_KeyGlow_Offset_Right As New Point(8, 12)
    Private _mse_KeyGlow_Left As Image = Nothing
    Private _mse_KeyGlow_Right As Image = Nothing
    Private _mse_KeyGlow_Enter As Image = Nothing
    Private _mse_KeyGlow_LongLeft As Image = Nothing
    Private _mse_KeyGlow_LongRight As Image = Nothing

    Private _SelectionColor As Color = Color.White
    ''' <summary>
    ''' Zero means not yet measured. EndMainAnimation fills all four on its first run and later runs
    ''' reuse them, so the panels' designer positions are read only once, before any panel has been
    ''' moved.
    ''' </summary>
    Private LeftInitialPosition As Integer = 0
    Private RightInitialPosition As Integer = 0
    Private LeftFinalPosition As Integer = 0
    Private RightFinalPosition As Integer = 0

    Public _selectedKey As Keys = Keys.None
    Private Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' True while LoadHighLightedKeys pushes stored values into the panels, so the change handlers
    ''' neither show the save button nor start a save during loading.
    ''' </summary>
    Private _loading As Boolean = False
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim param As CreateParams = MyBase.CreateParams
            ' Adds the WS_EX_COMPOSITED extended style (&H2000000). Windows then paints this
            ' control and all its children bottom to top in one double-buffered pass, which
            ' reduces flicker while the panels move.
            param.ExStyle = param.ExStyle Or &H2000000
            Return param
        End Get

    End Property
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        Me.UpdateStyles()
        ' Add any initialization after the InitializeComponent() call.
        Init_mse_main_devices()
    End Sub
    Private Sub Init_mse_main_devices()
        Try
            Me.BackColor = Color.Transparent
            ' Created here so AddHighLightedKey has a list to add to even before the first load.
            If _HighLightedKey Is Nothing Then _HighLightedKey = New List(Of mseKeyboard_Key)
            ' Every child, the four panels and the save button, stays hidden until
            ' EndMainAnimation places the panels off-screen and shows them.
            For Each c As Control In Me.Controls
                c.Visible = False
            Next

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Loads the base glow images once, guarded by the left image, with colour index 0.
    ''' AddHighLightedKey reads only their heights, so this must run before any key is added. If it
    ''' has not run, the Height access throws and that key is dropped by AddHighLightedKey's catch.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim _mseSkin As New mse_SkinProvider
            If _mse_KeyGlow_Left Is Nothing Then
                _mse_KeyGlow_Left = _mseSkin.GetKeyGlow(mse_Orientation.LEFT, 0)
                _mse_KeyGlow_Right = _mseSkin.GetKeyGlow(mse_Orientation.RIGHT, 0)
                _mse_KeyGlow_Enter = _mseSkin.GetKeyGlowEnter(0)
                _mse_KeyGlow_LongLeft = _mseSkin.GetKeyGlowLong(mse_Orientation.LEFT, 0)
                _mse_KeyGlow_LongRight = _mseSkin.GetKeyGlowLong(mse_Orientation.RIGHT, 0)
            End If
            _mseSkin.Dispose()
            _mseSkin = Nothing
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Starts the view: it measures the positions, moves the panels off-screen, shows them, copies
    ''' skin corners from the main form, then loads the data, builds the highlights and starts the
    ''' slide. The order matters because AddHighLightedKey needs the skin heights from SetSkinImages
    ''' and the layouts from LoadDataBase. A ParentForm that is not mse_Main_1024 makes the cast
    ''' throw, and the catch then skips every later step.
    ''' </summary>
    Public Sub EndMainAnimation()
        Try
            ' With the designer sizes, the left panels start at -425 - 20 = -445 and end at 47,
            ' and the right panels start at 950 + 425 + 20 = 1395 and end at 478. The ski and
            ' extra2 panels reuse these pairs because each column shares one Left. The final
            ' positions must be read before the lines below move the panels.
            If LeftInitialPosition = 0 Then
                LeftInitialPosition = -Me.Mse_control_Keybinding_submacros1.Width - 20
                LeftFinalPosition = Me.Mse_control_Keybinding_submacros1.Left
                RightInitialPosition = Me.Width + Me.Mse_control_Keybinding_extra1.Width + 20
                RightFinalPosition = Me.Mse_control_Keybinding_extra1.Left


            End If
            Me.Mse_control_Keybinding_submacros1.Left = LeftInitialPosition
            Me.Mse_control_Keybinding_ski1.Left = LeftInitialPosition
            Me.Mse_control_Keybinding_extra1.Left = RightInitialPosition
            Me.Mse_control_Keybinding_extra21.Left = RightInitialPosition
            ' Shows the panels themselves, while PlayAnimationSubMacros later hides their
            ' contents. The save button is hidden again because nothing has been edited yet.
            For Each c As Control In Me.Controls
                c.Visible = True
            Next
            Me.button_save.Visible = False

            SetSkinImages()
            Dim form As mse_Main_1024 = CType(Me.ParentForm, mse_Main_1024)
            ' Each panel gets the same four corner images the main form uses for its own skin.
            With Me.Mse_control_Keybinding_submacros1
                ._mse_BottomLeft_Corner = form._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = form._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = form._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = form._mse_skin_main_RTCorner
            End With
            With Me.Mse_control_Keybinding_ski1
                ._mse_BottomLeft_Corner = form._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = form._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = form._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = form._mse_skin_main_RTCorner
            End With
            With Me.Mse_control_Keybinding_extra1
                ._mse_BottomLeft_Corner = form._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = form._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = form._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = form._mse_skin_main_RTCorner
            End With
            With Me.Mse_control_Keybinding_extra21
                ._mse_BottomLeft_Corner = form._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = form._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = form._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = form._mse_skin_main_RTCorner
            End With


            ' Data must be fetched before the highlights are built, because every key is looked up
            ' in _mseKeyboardLayouts.
            LoadDataBase()
            LoadHighLightedKeys()
            PlayAnimationSubMacros()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fetches the profiles, macros and keyboard layout rows for the current user over one client,
    ''' then closes it. If a call throws, the catch leaves the fields not yet assigned with whatever
    ''' they held before.
    ''' </summary>
    Private Sub LoadDataBase()
        Dim ws As WebServiceSoapClient = Nothing
        Try

            ws = New WebServiceSoapClient
            Dim mform As mse_Main_1024 = CType(Me.ParentForm, mse_Main_1024)

            Me._mseBF4Profiles = ws.getmseBF4Profile(mform.clientUser)
            Me._mseBF4Macros = ws.getmseBF4Macro(mform.clientUser)
            Me._mseKeyboardLayouts = ws.getMseKeyboardLayout(mform.clientUser)
            ws.Close()

        Catch ex As Exception
            If ws IsNot Nothing Then ws.Abort()

        End Try
    End Sub

    ''' <summary>
    ''' Follows the same pattern for the user options, the key bindings and the auto-spot, revive
    ''' and turn macro records. LoadHighLightedKeys calls it first, so each rebuild uses the service's current
    ''' values.
    ''' </summary>
    Private Sub LoadKeybindings()
        Dim ws As WebServiceSoapClient = Nothing
        Try

            ws = New WebServiceSoapClient
            Dim mform As mse_Main_1024 = CType(Me.ParentForm, mse_Main_1024)
            Me._mseBF4UserOptions = ws.getmseBF4UserOption(mform.clientUser)
            Me._mseBF4KeyBinding = ws.getmseBF4KeyBinding(mform.clientUser)
            Me._mseBF4AutoSpotMacro = ws.getmseBF4AutoSpotMacro(mform.clientUser)
            Me._mseBF4ReviveMacro = ws.getmseBF4ReviveMacro(mform.clientUser)
            Me._mseBF4TurnMacro = ws.getmseBF4TurnMacro(mform.clientUser)
            ws.Close()

        Catch ex As Exception
            If ws IsNot Nothing Then ws.Abort()

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the highlight list, then hands it to each panel's key labels and lets each panel
    ''' refresh itself. Entries are added in a fixed order: profile class keys, macro loadout keys,
    ''' then movement, weapon, sub-macro, action and debug bindings, each tagged with an
    ''' enumTypeKey.
    ''' </summary>
    Private Sub LoadHighLightedKeys()
        Try
            ' Set before anything else, so the panel refreshes below do not trigger a save through
            ' the change handlers.
            Me._loading = True
            LoadKeybindings()
            If _HighLightedKey Is Nothing Then
                _HighLightedKey = New List(Of mseKeyboard_Key)
            Else
                ' Cleared in place to keep the reference the key labels already hold.
                _HighLightedKey.Clear()
            End If

            ' Each profile's class key is added with its colour and on-state as a loadout entry.
            For Each profile In _mseBF4Profiles
                Dim k As New mseKeyboard_Key
                k.msekeyCode = profile.Class_Key
                k.keycolor = profile.Class_Color
                k._stateON = profile.Class_Color_ON
                k.keyType = enumTypeKey.loadout
                Me.AddHighLightedKey(k)
            Next
            ' Each macro's loadout key is added with its primary colour and on-state.
            For Each macro In Me._mseBF4Macros
                Dim k As New mseKeyboard_Key
                k.msekeyCode = macro.Loadout_Key
                k.keycolor = macro.Loadout_Primary_Color
                k._stateON = macro.Loadout_Primary_Color_ON
                k.keyType = enumTypeKey.macro

                Me.AddHighLightedKey(k)
            Next
            ' One variable t is replaced with a new key before each binding, so every list entry
            ' is a separate object. Reusing t without New would make several entries point at the
            ' same key.
            Dim t As New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.Foward_Key
            t.keycolor = Me._mseBF4KeyBinding.Foward_Color
            t._stateON = Me._mseBF4KeyBinding.Foward_Color_ON
            t.keyType = enumTypeKey.wasd
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.Backward_Key
            t.keycolor = Me._mseBF4KeyBinding.Backward_Color
            t._stateON = Me._mseBF4KeyBinding.Backward_Color_ON
            t.keyType = enumTypeKey.wasd
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.StrafeLeft_Key
            t.keycolor = Me._mseBF4KeyBinding.StrafeLeft_Color
            t._stateON = Me._mseBF4KeyBinding.StrafeLeft_Color_ON
            t.keyType = enumTypeKey.wasd
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.StrafeRight_Key
            t.keycolor = Me._mseBF4KeyBinding.StrafeRight_Color
            t._stateON = Me._mseBF4KeyBinding.StrafeRight_Color_ON
            t.keyType = enumTypeKey.wasd
            Me.AddHighLightedKey(t)

            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.Primary_Key
            t.keycolor = Me._mseBF4KeyBinding.Primary_Color
            t._stateON = Me._mseBF4KeyBinding.Primary_Color_ON
            t.keyType = enumTypeKey.ski
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.Secondary_Key
            t.keycolor = Me._mseBF4KeyBinding.Secondary_Color
            t._stateON = Me._mseBF4KeyBinding.Secondary_Color_ON
            t.keyType = enumTypeKey.ski
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.GadgetOne_Key
            t.keycolor = Me._mseBF4KeyBinding.GadgetOne_Color
            t._stateON = Me._mseBF4KeyBinding.GadgetOne_Color_ON
            t.keyType = enumTypeKey.ski
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.GadgetTwo_Key
            t.keycolor = Me._mseBF4KeyBinding.GadgetTwo_Color
            t._stateON = Me._mseBF4KeyBinding.GadgetTwo_Color_ON
            t.keyType = enumTypeKey.ski
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.Grenade_Key
            t.keycolor = Me._mseBF4KeyBinding.Grenade_Color
            t._stateON = Me._mseBF4KeyBinding.Grenade_Color_ON
            t.keyType = enumTypeKey.ski
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.Knife_Key
            t.keycolor = Me._mseBF4KeyBinding.Knife_Color
            t._stateON = Me._mseBF4KeyBinding.Knife_Color_ON
            t.keyType = enumTypeKey.ski
            Me.AddHighLightedKey(t)

            ' Sub-macro keys come from three sources: first the user options, then the auto-spot,
            ' revive and turn records.
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4UserOptions.Macro_Aim_Key
            t.keycolor = Me._mseBF4UserOptions.Macro_Aim_Color
            t._stateON = Me._mseBF4UserOptions.Macro_Aim_Color_ON
            t.keyType = enumTypeKey.submacro
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4UserOptions.Macro_Autoburst1_Key
            t.keycolor = Me._mseBF4UserOptions.Macro_Autoburst1_Color
            t._stateON = Me._mseBF4UserOptions.Macro_Autoburst1_Color_ON
            t.keyType = enumTypeKey.submacro
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4UserOptions.Macro_Autoburst2_Key
            t.keycolor = Me._mseBF4UserOptions.Macro_Autoburst2_Color
            t._stateON = Me._mseBF4UserOptions.Macro_Autoburst2_Color_ON
            t.keyType = enumTypeKey.submacro
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4UserOptions.Macro_Expert_Key
            t.keycolor = Me._mseBF4UserOptions.Macro_Expert_Color
            t._stateON = Me._mseBF4UserOptions.Macro_Expert_Color_ON
            t.keyType = enumTypeKey.submacro
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4UserOptions.Macro_Normal_Key
            t.keycolor = Me._mseBF4UserOptions.Macro_Normal_Color
            t._stateON = Me._mseBF4UserOptions.Macro_Normal_Color_ON
            t.keyType = enumTypeKey.submacro
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4UserOptions.Macro_NormalBurst_Key
            t.keycolor = Me._mseBF4UserOptions.Macro_NormalBurst_Color
            t._stateON = Me._mseBF4UserOptions.Macro_NormalBurst_Color_ON
            t.keyType = enumTypeKey.submacro
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4UserOptions.Macro_OneKeyStart_Key
            t.keycolor = Me._mseBF4UserOptions.Macro_OneKeyStart_Color
            t._stateON = Me._mseBF4UserOptions.Macro_OneKeyStart_Color_ON
            t.keyType = enumTypeKey.submacro
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4UserOptions.Keyboard_FireButton_Key
            t.keycolor = Me._mseBF4UserOptions.Keyboard_FireButton_Color
            t._stateON = Me._mseBF4UserOptions.Keyboard_FireButton_Color_ON
            t.keyType = enumTypeKey.submacro
            Me.AddHighLightedKey(t)

            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4AutoSpotMacro.AutoSpot_Key
            t.keycolor = Me._mseBF4AutoSpotMacro.Autospot_Color
            t._stateON = Me._mseBF4AutoSpotMacro.Autospot_Color_ON
            t.keyType = enumTypeKey.submacro
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4ReviveMacro.Revive_Key
            t.keycolor = Me._mseBF4ReviveMacro.Revive_Color
            'note reviev doesn't have ONSTATE color
            t.keyType = enumTypeKey.submacro
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4TurnMacro.Turn_Key
            t.keycolor = Me._mseBF4TurnMacro.Turn_Color
            t._stateON = Me._mseBF4TurnMacro.Turn_Color_ON
            t.keyType = enumTypeKey.submacro
            Me.AddHighLightedKey(t)


            ' The second grenade and knife keys are tagged as actions, like the stance, map and
            ' menu keys that follow.
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.Grenade_Key2
            t.keycolor = Me._mseBF4KeyBinding.Grenade_Color2
            t._stateON = Me._mseBF4KeyBinding.Grenade2_Color_ON
            t.keyType = enumTypeKey.action
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.Knife_Key2
            t.keycolor = Me._mseBF4KeyBinding.Knife_Color2
            t._stateON = Me._mseBF4KeyBinding.Knife2_Color_ON
            t.keyType = enumTypeKey.action
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.Crouch_Key
            t.keycolor = Me._mseBF4KeyBinding.Crouch_Color
            t._stateON = Me._mseBF4KeyBinding.Crouch_Color_ON
            t.keyType = enumTypeKey.action
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.Prone_Key
            t.keycolor = Me._mseBF4KeyBinding.Prone_Color
            t._stateON = Me._mseBF4KeyBinding.Prone_Color_ON
            t.keyType = enumTypeKey.action
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.Reload_Key
            t.keycolor = Me._mseBF4KeyBinding.Reload_Color
            t._stateON = Me._mseBF4KeyBinding.Reload_Color_ON
            t.keyType = enumTypeKey.action
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.FireMode_Key
            t.keycolor = Me._mseBF4KeyBinding.FireMode_Color
            t._stateON = Me._mseBF4KeyBinding.FireMode_Color_ON
            t.keyType = enumTypeKey.action
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.GasMask_Key
            t.keycolor = Me._mseBF4KeyBinding.GasMask_Color
            t._stateON = Me._mseBF4KeyBinding.GasMask_Color_ON
            t.keyType = enumTypeKey.action
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.EAction_Key
            t.keycolor = Me._mseBF4KeyBinding.EAction_Color
            t._stateON = Me._mseBF4KeyBinding.EAction_Color_ON
            t.keyType = enumTypeKey.action
            Me.AddHighLightedKey(t)

            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.ScoreBoard_Key
            t.keycolor = Me._mseBF4KeyBinding.ScoreBoard_Color
            t._stateON = Me._mseBF4KeyBinding.Scoreboard_Color_ON
            t.keyType = enumTypeKey.action
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.Menu_Key
            t.keycolor = Me._mseBF4KeyBinding.Menu_Color
            t._stateON = Me._mseBF4KeyBinding.Menu_Color_ON
            t.keyType = enumTypeKey.action
            Me.AddHighLightedKey(t)

            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.MapZoom_Key
            t.keycolor = Me._mseBF4KeyBinding.MapZoom_Color
            t._stateON = Me._mseBF4KeyBinding.MapZoom_Color_ON
            t.keyType = enumTypeKey.action
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.FullMap_Key
            t.keycolor = Me._mseBF4KeyBinding.FullMap_Color
            t._stateON = Me._mseBF4KeyBinding.FullMap_Color_ON
            t.keyType = enumTypeKey.action
            Me.AddHighLightedKey(t)

            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.SteadyScope_Key
            t.keycolor = Me._mseBF4KeyBinding.SteadyScope_Color
            t._stateON = Me._mseBF4KeyBinding.SteadyScope_Color_ON
            t.keyType = enumTypeKey.action
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.Jump_Key
            t.keycolor = Me._mseBF4KeyBinding.Jump_Color
            t._stateON = Me._mseBF4KeyBinding.Jump_Color_ON
            t.keyType = enumTypeKey.action
            Me.AddHighLightedKey(t)

            ' The debug key, its modifier and the close key are tagged as debug entries.
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.Debug_Key
            t.keycolor = Me._mseBF4KeyBinding.Debug_Color
            t._stateON = Me._mseBF4KeyBinding.Debug_Color_ON
            t.keyType = enumTypeKey.debug
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.Debug_Modifier_Key
            t.keycolor = Me._mseBF4KeyBinding.Debug_Modifier_Color
            t._stateON = Me._mseBF4KeyBinding.Debug_Modifier_Color_ON
            t.keyType = enumTypeKey.debug
            Me.AddHighLightedKey(t)
            t = New mseKeyboard_Key
            t.msekeyCode = Me._mseBF4KeyBinding.Debug_Close_Key
            t.keycolor = Me._mseBF4KeyBinding.Debug_Close_Color
            t._stateON = Me._mseBF4KeyBinding.Debug_Close_Color_ON
            t.keyType = enumTypeKey.debug
            Me.AddHighLightedKey(t)
            

            ' Each panel's labels must receive the list before that panel's InitClientValues runs.
            ' Only direct children whose exact type is mse_control_keylabel get it, so subclasses
            ' and labels nested deeper are skipped.
            For Each c As Control In Me.Mse_control_Keybinding_submacros1.Controls
                If c.GetType() Is GetType(mse_control_keylabel) Then
                    CType(c, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                End If
            Next


            Me.Mse_control_Keybinding_submacros1.InitClientValues()

            For Each c As Control In Me.Mse_control_Keybinding_ski1.Controls
                If c.GetType() Is GetType(mse_control_keylabel) Then
                    CType(c, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                End If
            Next
            Me.Mse_control_Keybinding_ski1.InitClientValues()

            For Each c As Control In Me.Mse_control_Keybinding_extra1.Controls
                If c.GetType() Is GetType(mse_control_keylabel) Then
                    CType(c, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                End If
            Next
            Me.Mse_control_Keybinding_extra1.InitClientValues()
            For Each c As Control In Me.Mse_control_Keybinding_extra21.Controls
                If c.GetType() Is GetType(mse_control_keylabel) Then
                    CType(c, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                End If
            Next
            Me.Mse_control_Keybinding_extra21.InitClientValues()



            ' Reset only when the whole rebuild finishes without an exception.
            Me._loading = False

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Turns a key code, colour and on-state into a drawable highlight. It finds the layout row for
    ''' the key, computes the glow points and rectangle, and attaches tinted and grayscale images.
    ''' Keys with no layout row are ignored silently. Nothing removes an existing entry with the
    ''' same code, so two actions bound to one key both stay in the list.
    ''' </summary>
    Public Sub AddHighLightedKey(ByVal _key As mseKeyboard_Key)
        Try

            ' Layout rows are matched by KeyName against the integer Keys value, and Take 1 means
            ' only the first matching row counts here.
            Dim mKeyQuery = From key As mseKeyboardLayoutDto In Me._mseKeyboardLayouts Where key.KeyName = CInt(_key.msekeyCode) Select key Take 1
            Dim _keymap As mseKeyboardLayoutDto = mKeyQuery.FirstOrDefault

            If _keymap Is Nothing Then Return
            Dim _currenKey = (From key As mseKeyboard_Key In Me._HighLightedKey Where key.msekeyCode = _key.msekeyCode).FirstOrDefault


            With _key
                ' Both glow points share the row's Y. For example, KeyGlowLeft 100, KeyGlowRight
                ' 140 and KeyGlowY 50 give a rectangle at (107, 50) with width 140 - 100 + 4 = 44
                ' and the height of the base glow image.
                .keyGlowLeft = New Point(_keymap.KeyGlowLeft, _keymap.KeyGlowY)
                .keyGlowRight = New Point(_keymap.KeyGlowRight, _keymap.KeyGlowY)
                ' The numpad Add key uses the long glow images and the long image height.
                If .msekeyCode = Keys.Add Then
                    .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + 7, .keyGlowLeft.Y), New Size(.keyGlowRight.X - .keyGlowLeft.X + 4, _mse_KeyGlow_LongLeft.Height))
                    ' Each image comes from a new skin provider tinted by keycolor. The _BW field
                    ' holds a grayscale copy made by BlackWhiteFilter, and the Original field
                    ' refers to the same coloured image.
                    .keyImageLeft = (New mse_SkinProvider).GetKeyGlowLong(mse_Orientation.LEFT, _key.keycolor)
                    .keyImageLeft_BW = (New BlackWhiteFilter).MakeGrayscale(CType(.keyImageLeft, Bitmap))
                    .keyImageLeftOriginal = .keyImageLeft
                    .keyImageRight = (New mse_SkinProvider).GetKeyGlowLong(mse_Orientation.RIGHT, _key.keycolor)
                    .keyImageRight_BW = (New BlackWhiteFilter).MakeGrayscale(CType(.keyImageRight, Bitmap))
                    .keyImageRightOriginal = .keyImageRight
                    Me._HighLightedKey.Add(_key)
                ' The Enter key also uses the long glows.
                ElseIf .msekeyCode = Keys.Enter Then
                    .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + 7, .keyGlowLeft.Y), New Size(.keyGlowRight.X - .keyGlowLeft.X + 4, _mse_KeyGlow_LongLeft.Height))
                    .keyImageLeft = (New mse_SkinProvider).GetKeyGlowLong(mse_Orientation.LEFT, _key.keycolor)
                    .keyImageLeft_BW = (New BlackWhiteFilter).MakeGrayscale(CType(.keyImageLeft, Bitmap))
                    .keyImageLeftOriginal = .keyImageLeft
                    .keyImageRight = (New mse_SkinProvider).GetKeyGlowLong(mse_Orientation.RIGHT, _key.keycolor)
                    .keyImageRight_BW = (New BlackWhiteFilter).MakeGrayscale(CType(.keyImageRight, Bitmap))
                    .keyImageRightOriginal = .keyImageRight
                    Me._HighLightedKey.Add(_key)
                    '''for Enter key Add Delete Key to Highligted keys
                    Dim mkey As New mseKeyboard_Key
                    mkey.msekeyCode = _key.msekeyCode
                    mkey.keycolor = _key.keycolor
                    mkey.keyType = _key.keyType
                    ' Up to two layout rows are read for Enter. When a second row exists it
                    ' becomes its own entry with the same colour, type and on-state, so the key is
                    ' drawn in both places; that entry is added after _key.
                    Dim query = From key As mseKeyboardLayoutDto In Me._mseKeyboardLayouts Where key.KeyName = CInt(_key.msekeyCode) Select key Take 2
                    Dim keys = query.ToList
                    If keys.Count > 1 Then
                        mkey.keyGlowLeft = New Point(keys(1).KeyGlowLeft, keys(1).KeyGlowY)
                        mkey.keyGlowRight = New Point(keys(1).KeyGlowRight, keys(1).KeyGlowY)
                        mkey.keyRectangle = New Rectangle(New Point(mkey.keyGlowLeft.X + 7, mkey.keyGlowLeft.Y), New Size(mkey.keyGlowRight.X - mkey.keyGlowLeft.X + 4, _mse_KeyGlow_LongLeft.Height))
                        mkey.keyImageLeft = (New mse_SkinProvider).GetKeyGlowLong(mse_Orientation.LEFT, mkey.keycolor)
                        mkey.keyImageLeft_BW = (New BlackWhiteFilter).MakeGrayscale(CType(mkey.keyImageLeft, Bitmap))
                        mkey.keyImageLeftOriginal = mkey.keyImageLeft
                        mkey.keyImageRight = (New mse_SkinProvider).GetKeyGlowLong(mse_Orientation.RIGHT, mkey.keycolor)
                        mkey.keyImageRight_BW = (New BlackWhiteFilter).MakeGrayscale(CType(mkey.keyImageRight, Bitmap))
                        mkey.keyImageRightOriginal = mkey.keyImageRight
                        mkey._stateON = _key._stateON
                        Me._HighLightedKey.Add(mkey)
                    End If


                ' Keys.None only reaches here when the layout has a row with KeyName 0. It gets an
                ' empty rectangle but still an entry with images.
                ElseIf .msekeyCode = Keys.None Then

                    .keyRectangle = New Rectangle(0, 0, 0, 0)
                    .keyImageLeft = (New mse_SkinProvider).GetKeyGlowLong(mse_Orientation.LEFT, _key.keycolor)
                    .keyImageLeft_BW = (New BlackWhiteFilter).MakeGrayscale(CType(.keyImageLeft, Bitmap))
                    .keyImageLeftOriginal = .keyImageLeft
                    .keyImageRight = (New mse_SkinProvider).GetKeyGlowLong(mse_Orientation.RIGHT, _key.keycolor)
                    .keyImageRight_BW = (New BlackWhiteFilter).MakeGrayscale(CType(.keyImageRight, Bitmap))
                    .keyImageRightOriginal = .keyImageRight
                    Me._HighLightedKey.Add(_key)
                Else

                    ' All other keys use the standard glow images and the standard image height.
                    .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + 7, .keyGlowLeft.Y), New Size(.keyGlowRight.X - .keyGlowLeft.X + 4, _mse_KeyGlow_Left.Height))
                    .keyImageLeft = (New mse_SkinProvider).GetKeyGlow(mse_Orientation.LEFT, _key.keycolor)
                    .keyImageLeft_BW = (New BlackWhiteFilter).MakeGrayscale(CType(.keyImageLeft, Bitmap))
                    .keyImageLeftOriginal = .keyImageLeft
                    .keyImageRight = (New mse_SkinProvider).GetKeyGlow(mse_Orientation.RIGHT, _key.keycolor)
                    .keyImageRight_BW = (New BlackWhiteFilter).MakeGrayscale(CType(.keyImageRight, Bitmap))
                    .keyImageRightOriginal = .keyImageRight
                    Me._HighLightedKey.Add(_key)
                End If
            End With
            ' Repaints the control after each addition.
            Me.Invalidate()
        Catch ex As Exception

        End Try


    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics

            Try

                ' Inside a Finally block, so base painting and the Paint event still run if
                ' setting these options throws.
                g.SmoothingMode = SmoothingMode.HighQuality
                g.CompositingQuality = CompositingQuality.HighSpeed
            Catch ex As Exception

            End Try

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
    ''' Copies every panel's current keys, colours and on-states into the cached records, then sends
    ''' them in a fixed chain: user options, auto-spot, revive, turn and key binding. Each update
    ''' runs only if the previous one returned True. Only full success hides the save button, and
    ''' callers read that visibility as the result.
    ''' </summary>
    Public Sub SaveKeyBinding()
        Dim ws As WebServiceSoapClient = Nothing
        Try

            ws = New WebServiceSoapClient


            ' The sub-macro panel feeds six user-option macros. numericValue holds the colour
            ' value and _stateON its on flag.
            With Me.Mse_control_Keybinding_submacros1

                Me._mseBF4UserOptions.Macro_Normal_Color = .normal_color.numericValue
                Me._mseBF4UserOptions.Macro_Normal_Color_ON = .normal_color._stateON
                Me._mseBF4UserOptions.Macro_Normal_Key = .normal_key.key
                Me._mseBF4UserOptions.Macro_NormalBurst_Color = .bursted_color.numericValue
                Me._mseBF4UserOptions.Macro_NormalBurst_Color_ON = .bursted_color._stateON
                Me._mseBF4UserOptions.Macro_NormalBurst_Key = .bursted_key.key
                Me._mseBF4UserOptions.Macro_Autoburst1_Color = .Autoburst1_color.numericValue
                Me._mseBF4UserOptions.Macro_Autoburst1_Color_ON = .Autoburst1_color._stateON
                Me._mseBF4UserOptions.Macro_Autoburst1_Key = .Autoburst1_key.key
                Me._mseBF4UserOptions.Macro_Autoburst2_Color = .Autoburst2_color.numericValue
                Me._mseBF4UserOptions.Macro_Autoburst2_Color_ON = .Autoburst2_color._stateON
                Me._mseBF4UserOptions.Macro_Autoburst2_Key = .Autoburst2_key.key
                Me._mseBF4UserOptions.Macro_Expert_Color = .ExpertMacro_Color.numericValue
                Me._mseBF4UserOptions.Macro_Expert_Color_ON = .ExpertMacro_Color._stateON
                Me._mseBF4UserOptions.Macro_Expert_Key = .ExpertMacro_Key.key
                Me._mseBF4UserOptions.Macro_Aim_Color = .AimMacro_Color.numericValue
                Me._mseBF4UserOptions.Macro_Aim_Color_ON = .AimMacro_Color._stateON
                Me._mseBF4UserOptions.Macro_Aim_Key = .AimMacro_Key.key

            End With

            ' The weapon and gadget panel writes into the key-binding record.
            With Me.Mse_control_Keybinding_ski1

                Me._mseBF4KeyBinding.Primary_Color = .primary_color.numericValue
                Me._mseBF4KeyBinding.Primary_Color_ON = .primary_color._stateON
                Me._mseBF4KeyBinding.Primary_Key = .primary_key.key
                Me._mseBF4KeyBinding.Secondary_Color = .secondary_color.numericValue
                Me._mseBF4KeyBinding.Secondary_Color_ON = .secondary_color._stateON
                Me._mseBF4KeyBinding.Secondary_Key = .secondary_key.key
                Me._mseBF4KeyBinding.GadgetOne_Color = .gadget1_color.numericValue
                Me._mseBF4KeyBinding.GadgetOne_Color_ON = .gadget1_color._stateON
                Me._mseBF4KeyBinding.GadgetOne_Key = .gadget1_key.key
                Me._mseBF4KeyBinding.GadgetTwo_Color = .gadget2_color.numericValue
                Me._mseBF4KeyBinding.GadgetTwo_Color_ON = .gadget2_color._stateON
                Me._mseBF4KeyBinding.GadgetTwo_Key = .gadget2_key.key
                Me._mseBF4KeyBinding.Grenade_Color = .grenade_color.numericValue
                Me._mseBF4KeyBinding.Grenade_Color_ON = .grenade_color._stateON
                Me._mseBF4KeyBinding.Grenade_Key = .grenade_key.key
                Me._mseBF4KeyBinding.Knife_Color = .knife_color.numericValue
                Me._mseBF4KeyBinding.Knife_Color_ON = .knife_color._stateON
                Me._mseBF4KeyBinding.Knife_Key = .knife_key.key

            End With

            ' This panel fills three separate macro records, each sent by its own update call.
            With Me.Mse_control_Keybinding_extra1
                Me._mseBF4AutoSpotMacro.Autospot_Color = .autospot_color.numericValue
                Me._mseBF4AutoSpotMacro.Autospot_Color_ON = .autospot_color._stateON
                Me._mseBF4AutoSpotMacro.AutoSpot_Key = .autospot_key.key
                Me._mseBF4ReviveMacro.Revive_Color = .revive_color.numericValue
                Me._mseBF4ReviveMacro.Revive_Color_ON = .revive_color._stateON
                Me._mseBF4ReviveMacro.Revive_Key = .revive_key.key
                Me._mseBF4TurnMacro.Turn_Color = .turn_color.numericValue
                Me._mseBF4TurnMacro.Turn_Color_ON = .turn_color._stateON
                Me._mseBF4TurnMacro.Turn_Key = .turn_key.key


            End With
            With Me.Mse_control_Keybinding_extra21

                Me._mseBF4UserOptions.Keyboard_FireButton_Color = .keyboardfire_color.numericValue
                Me._mseBF4UserOptions.Keyboard_FireButton_Color_ON = .keyboardfire_color._stateON
                ' The fire-button enabled flag always follows that colour picker's on-state; no
                ' separate control sets it.
                Me._mseBF4UserOptions.Keyboard_FireButton_Enabled = .keyboardfire_color._stateON
                Me._mseBF4UserOptions.Keyboard_FireButton_Key = .keyboardfire_key.key

                Me._mseBF4UserOptions.Macro_OneKeyStart_Color = .onekeystart_color.numericValue
                Me._mseBF4UserOptions.Macro_OneKeyStart_Color_ON = .onekeystart_color._stateON
                Me._mseBF4UserOptions.Macro_OneKeyStart_Key = CInt(.onekeystart_key.key)

            End With


            ' Each call reads clientUser from the parent form again. A False result stops the
            ' chain, and records after it are not sent.
            If ws.UpdatemseBF4UserOption(CType(Me.ParentForm, mse_Main_1024).clientUser, Me._mseBF4UserOptions) Then
                If ws.UpdatemseBF4AutoSpotMacro(CType(Me.ParentForm, mse_Main_1024).clientUser, Me._mseBF4AutoSpotMacro) Then
                    If ws.UpdatemseBF4ReviveMacro(CType(Me.ParentForm, mse_Main_1024).clientUser, Me._mseBF4ReviveMacro) Then
                        If ws.UpdatemseBF4TurnMacro(CType(Me.ParentForm, mse_Main_1024).clientUser, Me._mseBF4TurnMacro) Then
                            If ws.UpdatemseBF4KeyBinding(CType(Me.ParentForm, mse_Main_1024).clientUser, Me._mseBF4KeyBinding) Then
                                Me.button_save.Visible = False
                            End If
                        End If
                    End If
                End If
            End If
            ' A failed chain leaves the button visible, so its caption becomes ERROR. Because
            ' Click compares the caption with SAVE, the button does nothing until MouseLeave
            ' restores the caption.
            If Me.button_save.Visible Then
                Me.button_save.Text = "ERROR"
            End If
            ws.Close()

        Catch ex As Exception
            If ws IsNot Nothing Then ws.Abort()

        End Try
    End Sub

#Region "Controls"

    ''' <summary>
    ''' Plays a click sound when the first user setting allows interface sounds. Only the SAVE
    ''' caption saves. After saving, the highlights are rebuilt on success, and the panels are put
    ''' back at their start positions and slid in again either way.
    ''' </summary>
    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Try
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("click", False)
            If Me.button_save.Text.ToUpper = "SAVE" Then
                SaveKeyBinding()
                ' The rebuild runs only when the save succeeded, so failed edits stay visible in
                ' the panels.
                If Not Me.button_save.Visible Then LoadHighLightedKeys()

                Me.Mse_control_Keybinding_submacros1.Left = LeftInitialPosition
                Me.Mse_control_Keybinding_ski1.Left = LeftInitialPosition
                Me.Mse_control_Keybinding_extra1.Left = RightInitialPosition
                Me.Mse_control_Keybinding_extra21.Left = RightInitialPosition


                PlayAnimationSubMacros()
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds an 18-point font from the label's own font family and resets the caption, which
    ''' clears an ERROR shown after a failed save.
    ''' </summary>
    Private Sub button_save_MouseLeave(sender As Object, e As EventArgs) Handles button_save.MouseLeave
        Try
            Me.button_save.Font = New Font(CType(sender, mseLabel).Font.Name, 18)
            Me.button_save.Text = "SAVE"

        Catch ex As Exception

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' A colour change in any panel only reveals the save button; the actual save waits for a
    ''' click.
    ''' </summary>
    Private Sub control_value_changed(sender As mse_small_colorpicker) Handles Mse_control_Keybinding_submacros1.value_changed, _
        Mse_control_Keybinding_ski1.value_changed, Mse_control_Keybinding_extra1.value_changed, Mse_control_Keybinding_extra21.value_changed
        Try
            If Not Me._loading Then Me.button_save.Visible = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A key change in any panel saves at once and, if the save succeeded, rebuilds the highlights
    ''' so the new key glows. Like the colour handler, it ignores events while _loading is True.
    ''' </summary>
    Private Sub Mse_control_Keybinding_submacros1_Key_Changed(_key As Keys) Handles Mse_control_Keybinding_submacros1.Key_Changed, _
                                                                            Mse_control_Keybinding_ski1.Key_Changed, _
                                                                            Mse_control_Keybinding_extra1.Key_Changed, _
                                                                            Mse_control_Keybinding_extra21.Key_Changed
        Try
            If Not Me._loading Then
                SaveKeyBinding()
                If Not Me.button_save.Visible Then LoadHighLightedKeys()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is protected on Control, so it is set through reflection on each
            ' direct child; controls nested inside the panels are not touched. The inner Try keeps
            ' one failing control from stopping the rest.
            Dim aProp = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)

            For Each c As Control In Me.Controls
                Try
                    aProp.SetValue(c, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Restarts all four slides. It resets the finished flags, sets a step of 200 pixels per tick,
    ''' starts the timers and hides each panel's contents so they appear only when the panel
    ''' arrives. Callers must place the panels at their start positions first. An Interval of 1 asks
    ''' for the fastest ticks, but a Windows Forms timer cannot fire faster than the system timer
    ''' resolution.
    ''' </summary>
    Public Sub PlayAnimationSubMacros()
        Try
            Me.TimerAnimationSubMacros.Interval = 1
            Me.TimerAnimationSki.Interval = 1
            Me.TimerAnimationextra.Interval = 1
            Me.TimerAnimationextra2.Interval = 1
            Me._endAnimation1 = False
            Me._endAnimation2 = False
            Me._endAnimation3 = False
            Me._endAnimation4 = False
            Me._speedAnimation1 = 200
            Me._speedAnimation2 = 200
            Me._speedAnimation3 = 200
            Me._speedAnimation4 = 200
            Me.TimerAnimationSubMacros.Start()
            Me.TimerAnimationSki.Start()
            Me.TimerAnimationextra.Start()
            Me.TimerAnimationextra2.Start()

            For Each c As Control In Me.Mse_control_Keybinding_submacros1.Controls
                c.Visible = False
            Next
            For Each c As Control In Me.Mse_control_Keybinding_ski1.Controls
                c.Visible = False
            Next
            For Each c As Control In Me.Mse_control_Keybinding_extra1.Controls
                c.Visible = False
            Next
            For Each c As Control In Me.Mse_control_Keybinding_extra21.Controls
                c.Visible = False
            Next

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The step in pixels and the finished flag for each panel. The initial 20 is always
    ''' overwritten by PlayAnimationSubMacros before any timer starts.
    ''' </summary>
    Private _speedAnimation1 As Integer = 20
    Private _speedAnimation2 As Integer = 20
    Private _speedAnimation3 As Integer = 20
    Private _speedAnimation4 As Integer = 20

    Private _endAnimation1 As Boolean = False
    Private _endAnimation2 As Boolean = False
    Private _endAnimation3 As Boolean = False
    Private _endAnimation4 As Boolean = False

    ''' <summary>
    ''' Stops its own timer while handling the tick, so ticks cannot pile up. It then halves the
    ''' step until one more step plus the step's size no longer passes the target. With Option
    ''' Strict off, halving an Integer rounds half to even, so the step runs 200, 100, 50, 25, 12,
    ''' 6, 3, 2, 1 and never goes below 1. Once the next step would reach LeftFinalPosition, the
    ''' panel stops, its contents appear and the timer stays stopped.
    ''' </summary>
    Private Sub TimerAnimationSubMacros_Tick(sender As Object, e As EventArgs) Handles TimerAnimationSubMacros.Tick
        Try
            TimerAnimationSubMacros.Stop()
            Do While (Me.Mse_control_Keybinding_submacros1.Location.X + _speedAnimation1 > LeftFinalPosition - _speedAnimation1) And _speedAnimation1 <> 1 And Not Me._endAnimation1
                _speedAnimation1 /= 2
            Loop
            If (Me.Mse_control_Keybinding_submacros1.Location.X + _speedAnimation1 < LeftFinalPosition) Then
                Me.Mse_control_Keybinding_submacros1.Location = New Point(Me.Mse_control_Keybinding_submacros1.Location.X + _speedAnimation1, Me.Mse_control_Keybinding_submacros1.Location.Y)
            Else
                For Each s As Control In Me.Mse_control_Keybinding_submacros1.Controls
                    s.Visible = True
                Next
                Me._endAnimation1 = True

            End If
            If Not Me._endAnimation1 Then TimerAnimationSubMacros.Start()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as the sub-macro slide for the ski panel, which shares LeftFinalPosition because both
    ''' left panels end at the same Left.
    ''' </summary>
    Private Sub TimerAnimationSki_Tick(sender As Object, e As EventArgs) Handles TimerAnimationSki.Tick
        Try
            TimerAnimationSki.Stop()
            Do While (Me.Mse_control_Keybinding_ski1.Location.X + _speedAnimation2 > LeftFinalPosition - _speedAnimation2) And _speedAnimation2 <> 1 And Not Me._endAnimation2
                _speedAnimation2 /= 2
            Loop
            If (Me.Mse_control_Keybinding_ski1.Location.X + _speedAnimation2 < LeftFinalPosition) Then
                Me.Mse_control_Keybinding_ski1.Location = New Point(Me.Mse_control_Keybinding_ski1.Location.X + _speedAnimation2, Me.Mse_control_Keybinding_ski1.Location.Y)
            Else
                For Each s As Control In Me.Mse_control_Keybinding_ski1.Controls
                    s.Visible = True
                Next
                Me._endAnimation2 = True

            End If
            If Not Me._endAnimation2 Then TimerAnimationSki.Start()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the left slide for the right column. The panel moves left by the step, and the
    ''' halving test compares its left edge minus one step against RightFinalPosition plus one step.
    ''' The slide ends once the next step would reach 478 or go past it.
    ''' </summary>
    Private Sub TimerAnimationextra_Tick(sender As Object, e As EventArgs) Handles TimerAnimationextra.Tick
        Try
            TimerAnimationextra.Stop()
            Do While (Me.Mse_control_Keybinding_extra1.Left - _speedAnimation3 < RightFinalPosition + _speedAnimation3) And _speedAnimation3 <> 1 And Not Me._endAnimation3
                _speedAnimation3 /= 2
            Loop
            If (Me.Mse_control_Keybinding_extra1.Left - _speedAnimation3 > RightFinalPosition) Then
                Me.Mse_control_Keybinding_extra1.Location = New Point(Me.Mse_control_Keybinding_extra1.Location.X - _speedAnimation3, Me.Mse_control_Keybinding_extra1.Location.Y)
            Else
                For Each s As Control In Me.Mse_control_Keybinding_extra1.Controls
                    s.Visible = True
                Next
                Me._endAnimation3 = True
            End If
            If Not Me._endAnimation3 Then TimerAnimationextra.Start()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as the extra slide for the extra2 panel, using the same RightFinalPosition and its own
    ''' step and flag.
    ''' </summary>
    Private Sub TimerAnimationextra2_Tick(sender As Object, e As EventArgs) Handles TimerAnimationextra2.Tick
        Try
            TimerAnimationextra2.Stop()
            Do While (Me.Mse_control_Keybinding_extra21.Left - _speedAnimation4 < RightFinalPosition + _speedAnimation4) And _speedAnimation4 <> 1 And Not Me._endAnimation4
                _speedAnimation4 /= 2
            Loop
            If (Me.Mse_control_Keybinding_extra21.Left - _speedAnimation4 > RightFinalPosition) Then
                Me.Mse_control_Keybinding_extra21.Location = New Point(Me.Mse_control_Keybinding_extra21.Location.X - _speedAnimation4, Me.Mse_control_Keybinding_extra21.Location.Y)
            Else
                For Each s As Control In Me.Mse_control_Keybinding_extra21.Controls
                    s.Visible = True
                Next
                Me._endAnimation4 = True
            End If
            If Not Me._endAnimation4 Then TimerAnimationextra2.Start()
        Catch ex As Exception

        End Try
    End Sub
End Class
