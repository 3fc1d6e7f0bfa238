Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing

''' <summary>
''' User control that shows four binding panels (sub-macros, ski, extra, extra2). It builds one
''' shared list of highlighted keyboard keys from service data and gives it to those panels, slides
''' the panels in from both sides, and writes their edited values back to the service.
''' </summary>
Public Class mse_submain_KeySubMacro_BF3
    Inherits System.Windows.Forms.UserControl
    Public _loadoutmacros As Object
    Public _mseBF3Profiles As DORMELIO.MseService.ArrayOfMseBF3ProfileDto
    Public _mseBF3KeyBinding As DORMELIO.MseService.mseBF3KeyBindingDto
    Public _mseBF3Macros As DORMELIO.MseService.ArrayOfMseBF3MacroDto
    Public _mseBF3UserOptions As DORMELIO.MseService.mseBF3UserOptionDto
    Public _mseKeyboardLayouts As DORMELIO.MseService.ArrayOfMseKeyboardLayoutDto
    Public _mseBF3AutoSpotMacro As DORMELIO.MseService.mseBF3AutoSpotMacroDto
    Public _mseBF3ReviveMacro As DORMELIO.MseService.mseBF3ReviveMacroDto
    Public _mseBF3TurnMacro As DORMELIO.MseService.mseBF3TurnMacroDto
    ''' <summary>
    ''' Highlighted keys for all bound functions. LoadHighLightedKeys rebuilds it and hands it as
    ''' one shared list to every key label in the four panels.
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
    ''' Start and target Left positions for the slide-in. 0 means not yet computed, and
    ''' EndMainAnimation fills all four on its first run from the positions the panels have in the
    ''' layout.
    ''' </summary>
    Private LeftInitialPosition As Integer = 0
    Private RightInitialPosition As Integer = 0
    Private LeftFinalPosition As Integer = 0
    Private RightFinalPosition As Integer = 0
    Public _selectedKey As Keys = Keys.None
    Private Const CS_DROPSHADOW As Integer = &H20000

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' &H2000000 is the WS_EX_COMPOSITED extended window style. Windows then paints this
            ' control and all its children bottom to top into one off-screen buffer, which reduces
            ' flicker while the child panels move during the slide.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get

    End Property
    ''' <summary>
    ''' Children stay hidden from construction until EndMainAnimation runs. Nothing is loaded from
    ''' the service here, since ParentForm cannot yet supply clientUser while the control is being
    ''' built.
    ''' </summary>
    Sub New()
        'Form-Cntor
        InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.UpdateStyles()
        Init_mse_main_devices()
    End Sub
    Private Sub Init_mse_main_devices()
        Try
            Me.BackColor = Color.Transparent
            ' _HighLightedKey is created once and kept for the life of the control; later loads
            ' clear and refill this same instance instead of replacing it.
            If _HighLightedKey Is Nothing Then _HighLightedKey = New List(Of mseKeyboard_Key)
            ' Only direct children are hidden here. EndMainAnimation shows them again, and
            ' PlayAnimationSubMacros then hides the panels' own children until each slide
            ' finishes.
            For Each C As Control In Me.Controls
                C.Visible = False

            Next

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loads the standard glow images (colour index 0) only once per control, because the Nothing
    ''' check on _mse_KeyGlow_Left guards all five images. AddHighLightedKey reads the heights of
    ''' _mse_KeyGlow_Left and _mse_KeyGlow_LongLeft, so this must run before any highlight is built.
    ''' If loading throws, those images stay Nothing and every later AddHighLightedKey call throws
    ''' and drops its key.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim SkinProvider = New Mse_LocalDB.mse_SkinProvider()
            If _mse_KeyGlow_Left Is Nothing Then
                _mse_KeyGlow_Left = SkinProvider.GetKeyGlow(Mse_LocalDB.mse_Orientation.Left, 0)
                _mse_KeyGlow_Right = SkinProvider.GetKeyGlow(Mse_LocalDB.mse_Orientation.Right, 0)
                _mse_KeyGlow_Enter = SkinProvider.GetKeyGlowEnter(0)

                _mse_KeyGlow_LongLeft = SkinProvider.GetKeyGlowLong(Mse_LocalDB.mse_Orientation.Left, 0)
                _mse_KeyGlow_LongRight = SkinProvider.GetKeyGlowLong(Mse_LocalDB.mse_Orientation.Right, 0)

            End If
            SkinProvider.Dispose()
            SkinProvider = Nothing
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Public entry that prepares and shows the panel each time it is opened. It parks the four
    ''' binding panels off-screen, makes them visible, hides the save button, loads glow images and
    ''' corner skins, fetches service data, builds the highlighted keys and starts the slide-in. An
    ''' exception in any step ends the method silently and skips all later steps.
    ''' </summary>
    Public Sub EndMainAnimation()
        Try
            ' Zero marks positions not yet computed, so this runs on the first call only and must
            ' read the layout Left values before anything moves them. Example: the left panels are
            ' 425 wide at Left 47, so they start at -445 and target 47. The right panels sit at
            ' 478 in a 950-wide control, so they start at 950 + 425 + 20 = 1395 and target 478.
            If LeftInitialPosition = 0 Then
                LeftInitialPosition = (0 - Mse_control_Keybinding_submacros1.Width) - 20
                LeftFinalPosition = Mse_control_Keybinding_submacros1.Left
                RightInitialPosition = Me.Width + Mse_control_Keybinding_extra1.Width + 20
                RightFinalPosition = Mse_control_Keybinding_extra1.Left

            End If
            ' Panels are parked off-screen before being made visible so they never show at their
            ' final spot. The ski panel reuses the sub-macros panel's values and extra2 reuses
            ' extra's, which holds because each pair shares the same Left in the layout.
            Mse_control_Keybinding_submacros1.Left = LeftInitialPosition
            Mse_control_Keybinding_ski1.Left = LeftInitialPosition
            Mse_control_Keybinding_extra1.Left = RightInitialPosition
            Mse_control_Keybinding_extra21.Left = RightInitialPosition
            For Each C As Control In Me.Controls
                C.Visible = True

            Next
            ' The loop above also made button_save visible. It is hidden again so it appears only
            ' after a user edit raises value_changed.
            button_save.Visible = False

            ' Must come before LoadHighLightedKeys, because AddHighLightedKey sizes key rectangles
            ' from the heights of the glow images loaded here.
            SetSkinImages()
            ' The control must sit on an mse_Main_1024 form. Otherwise the cast throws or
            ' OwnerForm is Nothing, the catch ends the method, and no data is loaded.
            Dim OwnerForm As mse_Main_1024 = CType(Me.ParentForm, mse_Main_1024)
            ' Each panel is given the owner form's four corner images, so all panels draw with the
            ' main form's corner skins.
            With Mse_control_Keybinding_submacros1
                ._mse_BottomLeft_Corner = OwnerForm._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = OwnerForm._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = OwnerForm._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = OwnerForm._mse_skin_main_RTCorner
            End With
            With Mse_control_Keybinding_ski1
                ._mse_BottomLeft_Corner = OwnerForm._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = OwnerForm._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = OwnerForm._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = OwnerForm._mse_skin_main_RTCorner
            End With
            With Mse_control_Keybinding_extra1
                ._mse_BottomLeft_Corner = OwnerForm._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = OwnerForm._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = OwnerForm._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = OwnerForm._mse_skin_main_RTCorner
            End With
            With Mse_control_Keybinding_extra21
                ._mse_BottomLeft_Corner = OwnerForm._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = OwnerForm._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = OwnerForm._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = OwnerForm._mse_skin_main_RTCorner
            End With

            ' LoadDataBase supplies profiles, macros and keyboard layouts, and LoadHighLightedKeys
            ' needs all three, so this order is required. PlayAnimationSubMacros comes last, so
            ' panel contents stay hidden while the panels slide in with their values already
            ' filled.
            LoadDataBase()
            LoadHighLightedKeys()
            PlayAnimationSubMacros()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fetches loadout profiles, macros and the keyboard layout table used to place glows. It runs
    ''' once per EndMainAnimation and not on each save, so a save rebuild uses only the bindings
    ''' that LoadKeybindings reads again.
    ''' </summary>
    Private Sub LoadDataBase()
        Dim wcfclient As MseService.WebServiceSoapClient = Nothing
        Try
            REM -> Laden Loadouts

            wcfclient = New MseService.WebServiceSoapClient
            Dim OwnerForm As mse_Main_1024 = CType(Me.ParentForm, mse_Main_1024)

            ' The calls run one after another on one client. If one throws, the fields after it
            ' keep their previous values while the earlier fields are already replaced.
            _mseBF3Profiles = wcfclient.getmseBF3Profile(OwnerForm.clientUser)
            _mseBF3Macros = wcfclient.getmseBF3Macro(OwnerForm.clientUser)
            _mseKeyboardLayouts = wcfclient.getMseKeyboardLayout(OwnerForm.clientUser)
            wcfclient.Close()

        Catch ex As Exception
            If wcfclient IsNot Nothing Then wcfclient.Abort()

        End Try
    End Sub
    ''' <summary>
    ''' Fetches the five editable objects that SaveKeyBinding later writes back: user options, key
    ''' binding, and the auto-spot, revive and turn macros. LoadHighLightedKeys calls this first on
    ''' every rebuild, so highlights follow what the service currently holds rather than unsaved
    ''' panel values.
    ''' </summary>
    Private Sub LoadKeybindings()
        Dim wcfclient As MseService.WebServiceSoapClient = Nothing
        Try
            wcfclient = New MseService.WebServiceSoapClient
            Dim OwnerForm As mse_Main_1024 = CType(Me.ParentForm, mse_Main_1024)

            _mseBF3UserOptions = wcfclient.getmseBF3UserOption(OwnerForm.clientUser)
            _mseBF3KeyBinding = wcfclient.getmseBF3KeyBinding(OwnerForm.clientUser)
            _mseBF3AutoSpotMacro = wcfclient.getmseBF3AutoSpotMacro(OwnerForm.clientUser)
            _mseBF3ReviveMacro = wcfclient.getmseBF3ReviveMacro(OwnerForm.clientUser)
            _mseBF3TurnMacro = wcfclient.getmseBF3TurnMacro(OwnerForm.clientUser)
            wcfclient.Close()


        Catch ex As Exception
            If wcfclient IsNot Nothing Then wcfclient.Abort()

        End Try
    End Sub
    ''' <summary>
    ''' True while LoadHighLightedKeys rebuilds highlights and refreshes the panels. The change
    ''' handlers ignore events during that time, so loading values into the panels neither shows the
    ''' save button nor starts a save.
    ''' </summary>
    Dim _loading As Boolean = False
    ''' <summary>
    ''' Rebuilds _HighLightedKey from fresh service data, one entry per bound function, each tagged
    ''' with a keyType group: loadout, macro, wasd, ski, submacro, action or debug. Each entry
    ''' carries a key code, a colour number and an on/off state, and goes through AddHighLightedKey,
    ''' which keeps it only if the keyboard layout knows the key. The finished list is handed to
    ''' every key label in the four panels, and each panel then refreshes through InitClientValues.
    ''' </summary>
    Private Sub LoadHighLightedKeys()
        Try
            Dim newMseKeyboard_Key As mseKeyboard_Key
            _loading = True
            LoadKeybindings()
            ' Clearing instead of replacing keeps the list object that key labels already hold, so
            ' they see the new contents even before they are reassigned below.
            If _HighLightedKey Is Nothing Then
                _HighLightedKey = New List(Of mseKeyboard_Key)
            Else
                _HighLightedKey.Clear()
            End If
            REM-> Loadouts

            For Each profile As MseService.mseBF3ProfileDto In _mseBF3Profiles
                ' One highlight per profile key. Profiles and macros come from LoadDataBase, so
                ' these loops use whatever that call last fetched.
                newMseKeyboard_Key = New mseKeyboard_Key
                newMseKeyboard_Key.msekeyCode = profile.Class_Key
                newMseKeyboard_Key.keycolor = profile.Class_Color
                newMseKeyboard_Key._stateON = profile.Class_Color_ON
                newMseKeyboard_Key.keyType = enumTypeKey.loadout
                AddHighLightedKey(newMseKeyboard_Key)
            Next
            REM-> Macros
            For Each macro As MseService.mseBF3MacroDto In _mseBF3Macros
                newMseKeyboard_Key = New mseKeyboard_Key
                newMseKeyboard_Key.msekeyCode = macro.Loadout_Key
                newMseKeyboard_Key.keycolor = macro.Loadout_Primary_Color
                newMseKeyboard_Key._stateON = macro.Loadout_Primary_Color_ON
                newMseKeyboard_Key.keyType = enumTypeKey.macro
                AddHighLightedKey(newMseKeyboard_Key)
            Next
            REM-> wasd

            newMseKeyboard_Key = New mseKeyboard_Key
            ' The four movement bindings are added one by one from the key-binding object. Every
            ' block below follows the same pattern: key, colour, on-state, then group.
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.Foward_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.Foward_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.Foward_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.wasd
            AddHighLightedKey(newMseKeyboard_Key)


            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.Backward_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.Backward_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.Backward_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.wasd
            AddHighLightedKey(newMseKeyboard_Key)


            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.StrafeLeft_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.StrafeLeft_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.StrafeLeft_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.wasd
            AddHighLightedKey(newMseKeyboard_Key)


            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.StrafeRight_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.StrafeRight_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.StrafeRight_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.wasd
            AddHighLightedKey(newMseKeyboard_Key)

            REM -> Ski
            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.Primary_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.Primary_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.Primary_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.ski
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.Secondary_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.Secondary_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.Secondary_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.ski
            AddHighLightedKey(newMseKeyboard_Key)


            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.GadgetOne_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.GadgetOne_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.GadgetOne_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.ski
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.GadgetTwo_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.GadgetTwo_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.GadgetTwo_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.ski
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.Grenade_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.Grenade_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.Grenade_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.ski
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.Knife_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.Knife_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.Knife_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.ski
            AddHighLightedKey(newMseKeyboard_Key)


            REM -> Submacros
            REM -> Submacros
            newMseKeyboard_Key = New mseKeyboard_Key
            ' Sub-macro keys come from three sources: the user-options object for the fire macros,
            ' and the separate auto-spot, revive and turn macro objects.
            newMseKeyboard_Key.msekeyCode = _mseBF3UserOptions.Macro_Aim_Key
            newMseKeyboard_Key.keycolor = _mseBF3UserOptions.Macro_Aim_Color
            newMseKeyboard_Key._stateON = _mseBF3UserOptions.Macro_Aim_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3UserOptions.Macro_Autoburst1_Key
            newMseKeyboard_Key.keycolor = _mseBF3UserOptions.Macro_Autoburst1_Color
            newMseKeyboard_Key._stateON = _mseBF3UserOptions.Macro_Autoburst1_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3UserOptions.Macro_Autoburst2_Key
            newMseKeyboard_Key.keycolor = _mseBF3UserOptions.Macro_Autoburst2_Color
            newMseKeyboard_Key._stateON = _mseBF3UserOptions.Macro_Autoburst2_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3UserOptions.Macro_Expert_Key
            newMseKeyboard_Key.keycolor = _mseBF3UserOptions.Macro_Expert_Color
            newMseKeyboard_Key._stateON = _mseBF3UserOptions.Macro_Expert_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3UserOptions.Macro_Normal_Key
            newMseKeyboard_Key.keycolor = _mseBF3UserOptions.Macro_Normal_Color
            newMseKeyboard_Key._stateON = _mseBF3UserOptions.Macro_Normal_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3UserOptions.Macro_NormalBurst_Key
            newMseKeyboard_Key.keycolor = _mseBF3UserOptions.Macro_NormalBurst_Color
            newMseKeyboard_Key._stateON = _mseBF3UserOptions.Macro_NormalBurst_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3UserOptions.Macro_OneKeyStart_Key
            newMseKeyboard_Key.keycolor = _mseBF3UserOptions.Macro_OneKeyStart_Color
            newMseKeyboard_Key._stateON = _mseBF3UserOptions.Macro_OneKeyStart_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(newMseKeyboard_Key)


            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3UserOptions.Keyboard_FireButton_Key
            newMseKeyboard_Key.keycolor = _mseBF3UserOptions.Keyboard_FireButton_Color
            newMseKeyboard_Key._stateON = _mseBF3UserOptions.Keyboard_FireButton_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3AutoSpotMacro.AutoSpot_Key
            newMseKeyboard_Key.keycolor = _mseBF3AutoSpotMacro.Autospot_Color
            newMseKeyboard_Key._stateON = _mseBF3AutoSpotMacro.Autospot_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3ReviveMacro.Revive_Key
            newMseKeyboard_Key.keycolor = _mseBF3ReviveMacro.Revive_Color
            newMseKeyboard_Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3TurnMacro.Turn_Key
            newMseKeyboard_Key.keycolor = _mseBF3TurnMacro.Turn_Color
            newMseKeyboard_Key._stateON = _mseBF3TurnMacro.Turn_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(newMseKeyboard_Key)


            REM -> Actions
            REM -> Actions
            newMseKeyboard_Key = New mseKeyboard_Key
            ' Grenade and knife have second keys stored in fields with a 2 suffix. These join the
            ' action group, not the ski group of their primary keys.
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.Grenade_Key2
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.Grenade_Color2
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.Grenade2_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.action
            AddHighLightedKey(newMseKeyboard_Key)


            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.Knife_Key2
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.Knife_Color2
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.Knife2_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.action
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.Crouch_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.Crouch_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.Crouch_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.action
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.Prone_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.Prone_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.Prone_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.action
            AddHighLightedKey(newMseKeyboard_Key)


            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.Reload_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.Reload_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.Reload_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.action
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.FireMode_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.FireMode_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.FireMode_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.action
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.GasMask_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.GasMask_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.GasMask_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.action
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.EAction_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.EAction_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.EAction_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.action
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.ScoreBoard_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.ScoreBoard_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.Scoreboard_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.action
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.Menu_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.Menu_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.Menu_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.action
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.MapZoom_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.MapZoom_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.MapZoom_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.action
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.FullMap_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.FullMap_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.FullMap_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.action
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.SteadyScope_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.SteadyScope_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.SteadyScope_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.action
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.Jump_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.Jump_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.Jump_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.action
            AddHighLightedKey(newMseKeyboard_Key)

            ' Three debug keys close the list under their own group.
            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.Debug_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.Debug_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.Debug_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.debug
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.Debug_Modifier_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.Debug_Modifier_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.Debug_Modifier_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.debug
            AddHighLightedKey(newMseKeyboard_Key)

            newMseKeyboard_Key = New mseKeyboard_Key
            newMseKeyboard_Key.msekeyCode = _mseBF3KeyBinding.Debug_Close_Key
            newMseKeyboard_Key.keycolor = _mseBF3KeyBinding.Debug_Close_Color
            newMseKeyboard_Key._stateON = _mseBF3KeyBinding.Debug_Close_Color_ON
            newMseKeyboard_Key.keyType = enumTypeKey.debug
            AddHighLightedKey(newMseKeyboard_Key)


            ' Only controls whose exact type is mse_control_keylabel receive the list. Comparing
            ' GetType with Is excludes subclasses, and only the panel's direct Controls are
            ' walked, so labels nested in other containers are skipped.
            With Mse_control_Keybinding_submacros1
                For Each _control As Control In .Controls
                    If GetType(mse_control_keylabel) Is _control.GetType = True Then
                        CType(_control, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                    End If

                Next
                ' InitClientValues runs after the labels have the new list and while _loading is
                ' still True, so any change events raised while the panel refreshes are ignored.
                .InitClientValues()
            End With
            With Mse_control_Keybinding_ski1
                For Each _control As Control In .Controls
                    If GetType(mse_control_keylabel) Is _control.GetType = True Then
                        CType(_control, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                    End If

                Next
                .InitClientValues()
            End With
            With Mse_control_Keybinding_extra1
                For Each _control As Control In .Controls
                    If GetType(mse_control_keylabel) Is _control.GetType = True Then
                        CType(_control, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                    End If

                Next
                .InitClientValues()
            End With
            With Mse_control_Keybinding_extra21
                For Each _control As Control In .Controls
                    If GetType(mse_control_keylabel) Is _control.GetType = True Then
                        CType(_control, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                    End If

                Next
                .InitClientValues()
            End With
            ' Change handling resumes once all four panels have been refreshed.
            _loading = False
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Places one binding on the keyboard picture. It looks up the key in _mseKeyboardLayouts, sets
    ''' glow anchor points and a hit rectangle, builds coloured and grayscale glow images, and
    ''' appends the entry to _HighLightedKey. Keys absent from the layout are dropped without error.
    ''' Numpad Add and Enter use the long glow images, Enter can add a second entry for a second
    ''' layout position, and Keys.None is kept with an empty rectangle. Several bindings on one key
    ''' code each get their own entry.
    ''' </summary>
    Public Sub AddHighLightedKey(_key As mseKeyboard_Key)
        Try


            ' KeyName is converted to Keys for the comparison, and FirstOrDefault gives Nothing
            ' when no layout row matches, which skips the key. If a layout row's KeyName cannot be
            ' converted, this line throws and the catch drops the key.
            Dim mseKeyboardLayoutFirst As MseService.mseKeyboardLayoutDto = (From layoutKey In _mseKeyboardLayouts Where CType(layoutKey.KeyName, Keys) = _key.msekeyCode Select layoutKey).FirstOrDefault
            If mseKeyboardLayoutFirst IsNot Nothing Then
                Dim existingKey As mseKeyboard_Key = (From layoutKey In _HighLightedKey Where CType(layoutKey.msekeyCode, Keys) = _key.msekeyCode).FirstOrDefault
                With _key
                    ' Both glow points share the layout's KeyGlowY; only X differs between the
                    ' left and right glow.
                    .keyGlowLeft = New Point(mseKeyboardLayoutFirst.KeyGlowLeft, mseKeyboardLayoutFirst.KeyGlowY)
                    .keyGlowRight = New Point(mseKeyboardLayoutFirst.KeyGlowRight, mseKeyboardLayoutFirst.KeyGlowY)

                    ' The numpad plus key uses the long glow, so its rectangle height comes from
                    ' _mse_KeyGlow_LongLeft. All branches share the same rectangle rule: start 7
                    ' px right of the left glow and span the glow distance plus 4. Example:
                    ' KeyGlowLeft 100, KeyGlowRight 130 and KeyGlowY 50 give a rectangle at (107,
                    ' 50) that is 34 px wide.
                    If .msekeyCode = Keys.Add Then
                        .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + 7, .keyGlowLeft.Y), New Size(.keyGlowRight.X - .keyGlowLeft.X + 4, _mse_KeyGlow_LongLeft.Height))
                        ' Each image is requested in the binding's own colour number. A grayscale
                        ' copy and the untouched original are stored alongside it, so the entry
                        ' carries all three looks.
                        .keyImageLeft = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.Left, _key.keycolor)

                        .keyImageLeft_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(.keyImageLeft)
                        .keyImageLeftOriginal = .keyImageLeft

                        .keyImageRight = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.Right, _key.keycolor)

                        .keyImageRight_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(.keyImageRight)
                        .keyImageRightOriginal = .keyImageRight

                        _HighLightedKey.Add(_key)
                    ' Enter also uses the long glow. After its first entry is added, a second one
                    ' is built from the next matching layout row.
                    ElseIf .msekeyCode = Keys.Enter Then

                        .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + 7, .keyGlowLeft.Y), New Size(.keyGlowRight.X - .keyGlowLeft.X + 4, _mse_KeyGlow_LongLeft.Height))
                        .keyImageLeft = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.Left, _key.keycolor)

                        .keyImageLeft_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(.keyImageLeft)
                        .keyImageLeftOriginal = .keyImageLeft

                        .keyImageRight = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.Right, _key.keycolor)

                        .keyImageRight_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(.keyImageRight)
                        .keyImageRightOriginal = .keyImageRight

                        _HighLightedKey.Add(_key)

                        ' The second entry copies key code, colour and group here, and its
                        ' on-state inside the With below. Its position comes from layout row index
                        ' 1, so only the first two matching rows are used. With a single row, only
                        ' one Enter entry exists.
                        Dim secondkey As New mseKeyboard_Key
                        secondkey.msekeyCode = _key.msekeyCode
                        secondkey.keycolor = _key.keycolor
                        secondkey.keyType = _key.keyType
                        Dim mseKeyboardLayouts = (From layoutKey In _mseKeyboardLayouts Where CType(layoutKey.KeyName, Keys) = _key.msekeyCode Select layoutKey).ToList
                        If mseKeyboardLayouts.Count > 1 Then
                            With secondkey
                                .keyGlowLeft = New Point(mseKeyboardLayouts(1).KeyGlowLeft, mseKeyboardLayouts(1).KeyGlowY)
                                .keyGlowRight = New Point(mseKeyboardLayouts(1).KeyGlowRight, mseKeyboardLayouts(1).KeyGlowY)
                                .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + 7, .keyGlowLeft.Y), New Size(.keyGlowRight.X - .keyGlowLeft.X + 4, _mse_KeyGlow_LongLeft.Height))
                                .keyImageLeft = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.Left, secondkey.keycolor)
                                .keyImageLeft_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(.keyImageLeft)
                                .keyImageLeftOriginal = .keyImageLeft

                                .keyImageRight = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.Right, secondkey.keycolor)
                                .keyImageRight_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(.keyImageRight)
                                .keyImageRightOriginal = .keyImageRight
                                ._stateON = _key._stateON
                            End With
                            _HighLightedKey.Add(secondkey)
                        End If
                    ' Unassigned bindings still enter the list, with a zero rectangle that covers
                    ' no area but with full colour images. This branch is reached only when the
                    ' layout table has a row whose KeyName converts to Keys.None.
                    ElseIf .msekeyCode = Keys.None Then
                        .keyRectangle = New Rectangle(0, 0, 0, 0)

                        .keyImageLeft = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.Left, _key.keycolor)

                        .keyImageLeft_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(.keyImageLeft)
                        .keyImageLeftOriginal = .keyImageLeft

                        .keyImageRight = New Mse_LocalDB.mse_SkinProvider().GetKeyGlowLong(Mse_LocalDB.mse_Orientation.Right, _key.keycolor)

                        .keyImageRight_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(.keyImageRight)
                        .keyImageRightOriginal = .keyImageRight

                        _HighLightedKey.Add(_key)
                    Else
                        ' Ordinary keys use the short glow images and the height of
                        ' _mse_KeyGlow_Left.
                        .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + 7, .keyGlowLeft.Y), New Size(.keyGlowRight.X - .keyGlowLeft.X + 4, _mse_KeyGlow_Left.Height))
                        .keyImageLeft = New Mse_LocalDB.mse_SkinProvider().GetKeyGlow(Mse_LocalDB.mse_Orientation.Left, _key.keycolor)

                        .keyImageLeft_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(.keyImageLeft)
                        .keyImageLeftOriginal = .keyImageLeft

                        .keyImageRight = New Mse_LocalDB.mse_SkinProvider().GetKeyGlow(Mse_LocalDB.mse_Orientation.Right, _key.keycolor)

                        .keyImageRight_BW = New Mse_LocalDB.BlackWhiteFilter().MakeGrayscale(.keyImageRight)
                        .keyImageRightOriginal = .keyImageRight

                        _HighLightedKey.Add(_key)
                    End If

                End With
            End If
            ' The repaint runs whether or not the key was added.
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sets the smoothing and compositing modes on the Graphics before the base paint. The Finally
    ''' makes sure MyBase.OnPaint, which raises the Paint event, runs even if setting a mode fails.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            Try
                g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
                g.CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighSpeed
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
    ''' Copies every editable value from the four panels into the objects loaded by LoadKeybindings,
    ''' then sends five updates in a fixed order. Each update is sent only if the previous one
    ''' returned True, so the first failure stops the rest. Success is signalled by hiding
    ''' button_save, and callers read button_save.Visible afterwards to decide whether to rebuild
    ''' highlights. If LoadKeybindings never filled these objects, the first assignment throws and
    ''' nothing is sent.
    ''' </summary>
    Public Sub SaveKeyBinding()
        Dim wcfclient As MseService.WebServiceSoapClient = Nothing
        Try
            wcfclient = New MseService.WebServiceSoapClient
            Dim OwnerForm As mse_Main_1024 = CType(Me.ParentForm, mse_Main_1024)

            ' Colour pickers supply numericValue and _stateON, key pickers supply key. The
            ' sub-macros panel fills the fire-macro fields of the user-options object.
            With Mse_control_Keybinding_submacros1
                _mseBF3UserOptions.Macro_Normal_Color = .normal_color.numericValue
                _mseBF3UserOptions.Macro_Normal_Color_ON = .normal_color._stateON
                _mseBF3UserOptions.Macro_Normal_Key = .normal_key.key

                _mseBF3UserOptions.Macro_NormalBurst_Color = .bursted_color.numericValue
                _mseBF3UserOptions.Macro_NormalBurst_Color_ON = .bursted_color._stateON
                _mseBF3UserOptions.Macro_NormalBurst_Key = .bursted_key.key

                _mseBF3UserOptions.Macro_Autoburst1_Color = .Autoburst1_color.numericValue
                _mseBF3UserOptions.Macro_Autoburst1_Color_ON = .Autoburst1_color._stateON
                _mseBF3UserOptions.Macro_Autoburst1_Key = .Autoburst1_key.key

                _mseBF3UserOptions.Macro_Autoburst2_Color = .Autoburst2_color.numericValue
                _mseBF3UserOptions.Macro_Autoburst2_Color_ON = .Autoburst2_color._stateON
                _mseBF3UserOptions.Macro_Autoburst2_Key = .Autoburst2_key.key

                _mseBF3UserOptions.Macro_Expert_Color = .ExpertMacro_Color.numericValue
                _mseBF3UserOptions.Macro_Expert_Color_ON = .ExpertMacro_Color._stateON
                _mseBF3UserOptions.Macro_Expert_Key = .ExpertMacro_Key.key

                _mseBF3UserOptions.Macro_Aim_Color = .AimMacro_Color.numericValue
                _mseBF3UserOptions.Macro_Aim_Color_ON = .AimMacro_Color._stateON
                _mseBF3UserOptions.Macro_Aim_Key = .AimMacro_Key.key

            End With

            With Mse_control_Keybinding_ski1
                _mseBF3KeyBinding.Primary_Color = .primary_color.numericValue
                _mseBF3KeyBinding.Primary_Color_ON = .primary_color._stateON
                ' The key-binding object takes Keys values, so each picker key is cast here. The
                ' other objects take key as it comes.
                _mseBF3KeyBinding.Primary_Key = CType(.primary_key.key, Keys)

                _mseBF3KeyBinding.Secondary_Color = .secondary_color.numericValue
                _mseBF3KeyBinding.Secondary_Color_ON = .secondary_color._stateON
                _mseBF3KeyBinding.Secondary_Key = CType(.secondary_key.key, Keys)

                _mseBF3KeyBinding.GadgetOne_Color = .gadget1_color.numericValue
                _mseBF3KeyBinding.GadgetOne_Color_ON = .gadget1_color._stateON
                _mseBF3KeyBinding.GadgetOne_Key = CType(.gadget1_key.key, Keys)

                _mseBF3KeyBinding.GadgetTwo_Color = .gadget2_color.numericValue
                _mseBF3KeyBinding.GadgetTwo_Color_ON = .gadget2_color._stateON
                _mseBF3KeyBinding.GadgetTwo_Key = CType(.gadget2_key.key, Keys)

                _mseBF3KeyBinding.Grenade_Color = .grenade_color.numericValue
                _mseBF3KeyBinding.Grenade_Color_ON = .grenade_color._stateON
                _mseBF3KeyBinding.Grenade_Key = CType(.grenade_key.key, Keys)

                _mseBF3KeyBinding.Knife_Color = .knife_color.numericValue
                _mseBF3KeyBinding.Knife_Color_ON = .knife_color._stateON
                _mseBF3KeyBinding.Knife_Key = CType(.knife_key.key, Keys)

            End With

            ' The extra panel edits the three single-purpose macro objects, and each one is sent
            ' by its own update call.
            With Mse_control_Keybinding_extra1
                _mseBF3AutoSpotMacro.Autospot_Color = .autospot_color.numericValue
                _mseBF3AutoSpotMacro.Autospot_Color_ON = .autospot_color._stateON
                _mseBF3AutoSpotMacro.AutoSpot_Key = .autospot_key.key

                _mseBF3ReviveMacro.Revive_Color = .revive_color.numericValue
                _mseBF3ReviveMacro.Revive_Color_ON = .revive_color._stateON
                _mseBF3ReviveMacro.Revive_Key = .revive_key.key

                _mseBF3TurnMacro.Turn_Color = .turn_color.numericValue
                _mseBF3TurnMacro.Turn_Color_ON = .turn_color._stateON
                _mseBF3TurnMacro.Turn_Key = .turn_key.key
            End With

            With Mse_control_Keybinding_extra21
                _mseBF3UserOptions.Keyboard_FireButton_Color = .keyboardfire_color.numericValue
                _mseBF3UserOptions.Keyboard_FireButton_Color_ON = .keyboardfire_color._stateON
                ' The fire button's enabled flag follows its colour on-state, so switching that
                ' colour off also disables the keyboard fire button in the saved options.
                _mseBF3UserOptions.Keyboard_FireButton_Enabled = .keyboardfire_color._stateON
                _mseBF3UserOptions.Keyboard_FireButton_Key = .keyboardfire_key.key

                _mseBF3UserOptions.Macro_OneKeyStart_Color = .onekeystart_color.numericValue
                _mseBF3UserOptions.Macro_OneKeyStart_Color_ON = .onekeystart_color._stateON
                _mseBF3UserOptions.Macro_OneKeyStart_Key = .onekeystart_key.key

            End With
            ' Write order is user options, auto-spot, revive, turn, then key binding. Later calls
            ' are skipped after a False, so a failure in the middle leaves earlier objects saved
            ' and later ones unsent.
            If wcfclient.UpdatemseBF3UserOption(OwnerForm.clientUser, _mseBF3UserOptions) = True Then
                If wcfclient.UpdatemseBF3AutoSpotMacro(OwnerForm.clientUser, _mseBF3AutoSpotMacro) = True Then
                    If wcfclient.UpdatemseBF3ReviveMacro(OwnerForm.clientUser, _mseBF3ReviveMacro) = True Then
                        If wcfclient.UpdatemseBF3TurnMacro(OwnerForm.clientUser, _mseBF3TurnMacro) = True Then
                            If wcfclient.UpdatemseBF3KeyBinding(OwnerForm.clientUser, _mseBF3KeyBinding) = True Then
                                button_save.Visible = False
                            End If

                        End If
                    End If
                End If
            End If
            ' A button that is still visible means some update returned False. The label then
            ' reads ERROR, and button_save_Click ignores clicks until MouseLeave restores the text
            ' to SAVE.
            If button_save.Visible = True Then
                button_save.Text = "ERROR"
            End If
            wcfclient.Close()

        Catch ex As Exception
            If wcfclient IsNot Nothing Then wcfclient.Abort()

        End Try
    End Sub


    ''' <summary>
    ''' Saves only while the label reads SAVE in any letter case. After a failed save it reads
    ''' ERROR, so a click does nothing until the pointer has left the button once.
    ''' </summary>
    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Try

            Dim _owner As mse_Main_1024 = CType(Me.ParentForm, mse_Main_1024)
            ' If mseUserSettings is empty, indexing 0 throws and the catch ends the click without
            ' saving.
            If _owner.clientUser.mseUserSettings(0).Sound_Interface = True Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            End If
            If button_save.Text.ToUpper = "SAVE" Then
                SaveKeyBinding()
                ' Highlights are rebuilt only when the save hid the button, meaning all five
                ' updates returned True.
                If button_save.Visible = False Then LoadHighLightedKeys()

                ' The panels go back to the start positions cached by the first EndMainAnimation
                ' and slide in again, whether or not the save succeeded.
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
    ''' Restores an 18-point font in the label's current font family and resets the text. This is
    ''' what turns ERROR back into SAVE so the next click can save again.
    ''' </summary>
    Private Sub button_save_MouseLeave(sender As Object, e As EventArgs) Handles button_save.MouseLeave
        Try

            button_save.Font = New Font(CType(sender, mseLabel).Font.Name, 18.0!)
            button_save.Text = "SAVE"
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' All four panels report colour edits here. A user edit reveals the save button, while edits
    ''' raised during loading are ignored.
    ''' </summary>
    Private Sub control_value_changed(sender As mse_small_colorpicker) Handles Mse_control_Keybinding_submacros1.value_changed, Mse_control_Keybinding_ski1.value_changed, Mse_control_Keybinding_extra1.value_changed, Mse_control_Keybinding_extra21.value_changed

        Try
            If _loading = False Then button_save.Visible = True
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' All four panels' Key_Changed events arrive here. A key change writes every panel value to
    ''' the service at once, without waiting for the save button.
    ''' </summary>
    Private Sub Mse_control_Keybinding_submacros1_Key_Changed(_key As System.Windows.Forms.Keys) Handles Mse_control_Keybinding_ski1.Key_Changed, Mse_control_Keybinding_submacros1.Key_Changed, Mse_control_Keybinding_extra1.Key_Changed, Mse_control_Keybinding_extra21.Key_Changed

        Try
            If _loading = False Then
                ' On success the highlights are rebuilt from service data. That rebuild sets
                ' _loading, so change events raised while the panels refresh do not re-enter this
                ' handler.
                SaveKeyBinding()
                If button_save.Visible = False Then LoadHighLightedKeys()

            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try
            ' DoubleBuffered is protected on Control, so it is reached through reflection with
            ' NonPublic binding to switch it on for each child control.
            Dim doubleBuffered As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)

            For Each c As Control In Me.Controls
                Try
                    ' Each child has its own Try, so a failure on one child does not stop the
                    ' others. Only direct children are covered.
                    doubleBuffered.SetValue(c, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Step size in pixels per tick for each panel: 1 is sub-macros, 2 ski, 3 extra, 4 extra2.
    ''' PlayAnimationSubMacros sets them to 200, and the ticks only halve them, down to 1.
    ''' </summary>
    Private _speedAnimation1 As Integer = 20
    Private _speedAnimation2 As Integer = 20
    Private _speedAnimation3 As Integer = 20
    Private _speedAnimation4 As Integer = 20

    ''' <summary>
    ''' Set when a panel has arrived. Its tick then stops restarting its timer, and the halving loop
    ''' no longer runs.
    ''' </summary>
    Private _endAnimation1 As Boolean = False
    Private _endAnimation2 As Boolean = False
    Private _endAnimation3 As Boolean = False
    Private _endAnimation4 As Boolean = False


    ''' <summary>
    ''' Starts the four slide-ins. It resets the step sizes and end flags, starts one timer per
    ''' panel, and hides each panel's children so only the empty panels move. Callers must set the
    ''' panels' Left to their start positions first. Each tick handler shows its panel's children
    ''' once that panel stops.
    ''' </summary>
    Sub PlayAnimationSubMacros()

        Try

            ' A 1 ms interval asks for ticks as often as the Windows Forms timer allows; the real
            ' rate is limited by the system timer resolution.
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

            ' Windows Forms timers tick on the UI thread, so no tick runs before this method
            ' returns. Hiding the children after Start therefore still happens before any
            ' movement.
            For Each C As Control In Mse_control_Keybinding_submacros1.Controls
                C.Visible = False
            Next
            For Each C As Control In Mse_control_Keybinding_ski1.Controls
                C.Visible = False
            Next
            For Each C As Control In Mse_control_Keybinding_extra1.Controls
                C.Visible = False
            Next
            For Each C As Control In Mse_control_Keybinding_extra21.Controls
                C.Visible = False
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Moves the sub-macros panel right toward LeftFinalPosition by one step per tick. The step
    ''' shrinks as the panel nears the target, so it slows down instead of overshooting.
    ''' </summary>
    Private Sub TimerAnimationSubMacros_Tick(sender As Object, e As EventArgs) Handles TimerAnimationSubMacros.Tick
        Try

            ' The timer is stopped while the step runs and restarted only if the panel has not
            ' arrived, so at most one step is pending. The timer stays stopped for good once the
            ' panel arrives.
            Me.TimerAnimationSubMacros.Stop()
            ' Halves the step while X plus two steps would pass the target. Example, from start
            ' -445 to target 47: step 200 moves the panel to -245. On the next tick -245 + 200 >
            ' 47 - 200, so the step halves to 100. Later ticks cut it through 50, 25, 12, 6, 3, 2
            ' and 1, because /= on an Integer rounds half to even (12.5 becomes 12, 1.5 becomes
            ' 2). The step never grows again within one run.
            Do While ((Mse_control_Keybinding_submacros1.Location.X + Me._speedAnimation1) > (LeftFinalPosition - Me._speedAnimation1)) And Me._speedAnimation1 <> 1 And Me._endAnimation1 = False
                Me._speedAnimation1 /= 2
            Loop
            ' A step is taken only if it keeps the panel left of the target. Once even the current
            ' step would reach or pass the target, the panel stops where it is and its children
            ' are shown.
            If ((Mse_control_Keybinding_submacros1.Location.X + Me._speedAnimation1) < LeftFinalPosition) Then
                Mse_control_Keybinding_submacros1.Location = New Point(Mse_control_Keybinding_submacros1.Location.X + Me._speedAnimation1, Mse_control_Keybinding_submacros1.Location.Y)

            Else
                For Each C As Control In Mse_control_Keybinding_submacros1.Controls
                    C.Visible = True
                Next

                Me._endAnimation1 = True
            End If
            If Me._endAnimation1 = False Then
                TimerAnimationSubMacros.Start()
            End If
        Catch ex As System.Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same algorithm as the sub-macros tick, applied to the ski panel with its own step and end
    ''' flag. It uses the same LeftFinalPosition, which fits because both panels share one Left in
    ''' the layout.
    ''' </summary>
    Private Sub TimerAnimationSki_Tick(sender As Object, e As EventArgs) Handles TimerAnimationSki.Tick
        Try

            Me.TimerAnimationSki.Stop()

            Do While ((Mse_control_Keybinding_ski1.Location.X + Me._speedAnimation2) > (LeftFinalPosition - Me._speedAnimation2)) And Me._speedAnimation2 <> 1 And Me._endAnimation2 = False
                Me._speedAnimation2 /= 2
            Loop

            If (Mse_control_Keybinding_ski1.Location.X + Me._speedAnimation2) < LeftFinalPosition Then
                Mse_control_Keybinding_ski1.Location = New Point(Mse_control_Keybinding_ski1.Location.X + Me._speedAnimation2, Mse_control_Keybinding_ski1.Location.Y)

            Else
                For Each C As Control In Mse_control_Keybinding_ski1.Controls
                    C.Visible = True
                Next
                Me._endAnimation2 = True
            End If
            If Me._endAnimation2 = False Then
                TimerAnimationSki.Start()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Mirror of the left-side ticks for the extra panel: it moves left toward RightFinalPosition,
    ''' halving the step while Left minus two steps would fall below the target. Example: starting
    ''' at 1395 with target 478, step 200 takes it to 1195, 995 and 795. At 795, 795 - 200 &lt; 478
    ''' + 200, so the step halves to 100.
    ''' </summary>
    Private Sub TimerAnimationextra_Tick(sender As Object, e As EventArgs) Handles TimerAnimationextra.Tick
        Try

            Me.TimerAnimationextra.Stop()
            Do While ((Mse_control_Keybinding_extra1.Left - Me._speedAnimation3) < (RightFinalPosition + Me._speedAnimation3)) And Me._speedAnimation3 <> 1 And Me._endAnimation3 = False
                Me._speedAnimation3 /= 2
            Loop
            ' The panel moves only while the step keeps it right of the target. Otherwise the
            ' slide ends and the panel's children become visible.
            If (Mse_control_Keybinding_extra1.Left - Me._speedAnimation3) > RightFinalPosition Then
                Mse_control_Keybinding_extra1.Location = New Point(Mse_control_Keybinding_extra1.Location.X - Me._speedAnimation3, Mse_control_Keybinding_extra1.Location.Y)

            Else
                For Each C As Control In Mse_control_Keybinding_extra1.Controls
                    C.Visible = True
                Next

                Me._endAnimation3 = True
            End If
            If Me._endAnimation3 = False Then
                TimerAnimationextra.Start()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same leftward slide for the extra2 panel, with its own step and end flag and the shared
    ''' RightFinalPosition.
    ''' </summary>
    Private Sub TimerAnimationextra2_Tick(sender As Object, e As EventArgs) Handles TimerAnimationextra2.Tick
        Try

            Me.TimerAnimationextra2.Stop()
            Do While ((Mse_control_Keybinding_extra21.Left - Me._speedAnimation4) < (RightFinalPosition + Me._speedAnimation4)) And Me._speedAnimation4 <> 1 And Me._endAnimation4 = False

                Me._speedAnimation4 /= 2

            Loop
            If (Mse_control_Keybinding_extra21.Left - Me._speedAnimation4) > RightFinalPosition Then
                Mse_control_Keybinding_extra21.Location = New Point(Mse_control_Keybinding_extra21.Location.X - Me._speedAnimation4, Mse_control_Keybinding_extra21.Location.Y)

            Else
                For Each C As Control In Mse_control_Keybinding_extra21.Controls
                    C.Visible = True
                Next
                Me._endAnimation4 = True
            End If
            If Me._endAnimation4 = False Then
                TimerAnimationextra2.Start()
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
