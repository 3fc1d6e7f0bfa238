Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports Mse_LocalDB
Imports DORMELIO.MseService

''' <summary>
''' Hosts four key-binding panels and a hidden Save button, loads the user's profiles, macros,
''' keyboard layout and bindings from the web service, and turns every bound key into a highlight
''' entry whose glow images and rectangle come from its layout row. EndMainAnimation is the entry
''' point: it measures slide positions, loads glow images and data, builds the highlights and starts
''' the slide-in, in that order, because building highlights needs both the layout rows and the glow
''' images. Colour edits only reveal Save, while key edits save at once; a save copies every panel
''' value into the cached DTOs, sends them one after another and rebuilds the highlights when it
''' succeeds. The _loading flag keeps change events raised while the panels are refilled from
''' causing saves. Four timers slide the panels in, halving their step as each nears its resting X.
''' </summary>
Public Class mse_submain_KeySubMacro_PUBG
    Public _loadoutmacros As Object
    ''' <summary>
    ''' Service data cached between calls: the profile, macro and layout arrays come from
    ''' LoadDataBase, the remaining DTOs from LoadKeybindings, and SaveKeyBinding edits those DTOs
    ''' in place before sending them back.
    ''' </summary>
    Public _msePUBGProfiles As ArrayOfMsePUBGProfileDto
    Public _msePUBGKeyBinding As msePUBGKeyBindingDto
    Public _msePUBGMacros As ArrayOfMsePUBGMacroDto
    Public _msePUBGUserOptions As msePUBGUserOptionDto
    Public _mseKeyboardLayouts As ArrayOfMseKeyboardLayoutDto
    Public _msePUBGBunnyHopMacro As msePUBGBunnyHopDto
    Public _msePUBGTurnMacro As msePUBGTurnMacroDto

    ''' <summary>
    ''' Highlight entries, handed by reference to every mse_control_keylabel in the four panels;
    ''' LoadHighLightedKeys clears and refills it on each load.
    ''' </summary>
    Public _HighLightedKey As List(Of mseKeyboard_Key)
    Private _mse_KeyGlow_Offset_Left As Point = New Point(8, 12)
    Private _mse_KeyGlow_Offset_Right As Point = New Point(8, 12)

    ''' <summary>
    ''' Base glow images loaded once by SetSkinImages with colour index 0; AddHighLightedKey stores
    ''' them as each key's original image and takes rectangle heights from them, so they must be
    ''' loaded before any key is added.
    ''' </summary>
    Private _mse_KeyGlow_Left As Image = Nothing
    Private _mse_KeyGlow_Right As Image = Nothing
    Private _mse_KeyGlow_Enter As Image = Nothing
    Private _mse_KeyGlow_LongLeft As Image = Nothing
    Private _mse_KeyGlow_LongRight As Image = Nothing

    Dim _SelectionColor As Color = Color.White

    Dim LeftInitialPosition As Integer = 0
    Dim RightInitialPosition As Integer = 0
    Dim LeftFinalPosition As Integer = 0
    Dim RightFinalPosition As Integer = 0

    Public _selectedKey As Keys = Keys.None

    Const CS_DROPSHADOW = &H20000

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            ' The extended style bit is ORed in here because CreateParams is read when the window
            ' handle is created, so it only affects handles created after this property is in
            ' place.
            Dim p As CreateParams = MyBase.CreateParams
            p.ExStyle = p.ExStyle Or &H2000000
            Return p
        End Get

    End Property

    ''' <summary>
    ''' Builds the designer controls and then hides them; nothing is shown or loaded from the
    ''' service until EndMainAnimation runs.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.SupportsTransparentBackColor, True)
        UpdateStyles()

        ' Hiding the children here keeps the panels from appearing at their designed spots before
        ' the slide-in starts.
        Init_mse_main_devices()
    End Sub

    ''' <summary>
    ''' Puts the control into a transparent, empty state: makes sure the highlight list exists and
    ''' hides every direct child, so the panels and Save stay hidden until EndMainAnimation shows
    ''' them.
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

    ''' <summary>
    ''' Fetches the base glow images from a short-lived mse_SkinProvider, disposes the provider and
    ''' requests a repaint.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim skinProvider As New mse_SkinProvider()

            ' The left image doubles as the loaded flag; all five are set together, so later calls
            ' keep the first images.
            If _mse_KeyGlow_Left Is Nothing Then
                _mse_KeyGlow_Left = skinProvider.GetKeyGlow(Mse_Orientation.Left, 0)
                _mse_KeyGlow_Right = skinProvider.GetKeyGlow(Mse_Orientation.Right, 0)
                _mse_KeyGlow_Enter = skinProvider.GetKeyGlowEnter(0)
                _mse_KeyGlow_LongLeft = skinProvider.GetKeyGlowLong(Mse_Orientation.Left, 0)
                _mse_KeyGlow_LongRight = skinProvider.GetKeyGlowLong(Mse_Orientation.Right, 0)
            End If

            skinProvider.Dispose()
            skinProvider = Nothing

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub EndMainAnimation()
        Try
            ' Zero marks positions not yet measured, so they are taken from the designed layout
            ' only on the first call, when the panels are still where the designer put them. With
            ' the designed sizes LeftInitialPosition is -425-20 = -445 and LeftFinalPosition 47;
            ' RightInitialPosition is 950+425+20 = 1395 and RightFinalPosition 478.
            If LeftInitialPosition = 0 Then
                LeftInitialPosition = -Mse_control_Keybinding_submacros1.Width - 20
                LeftFinalPosition = Mse_control_Keybinding_submacros1.Left
                RightInitialPosition = Me.Width + Mse_control_Keybinding_extra1.Width + 20
                RightFinalPosition = Mse_control_Keybinding_extra1.Left
            End If

            ' Both left panels share one start and end X, as do both right panels, since each pair
            ' is laid out in the same column.
            Mse_control_Keybinding_submacros1.Left = LeftInitialPosition
            Mse_control_Keybinding_ski1.Left = LeftInitialPosition
            Mse_control_Keybinding_extra1.Left = RightInitialPosition
            Mse_control_Keybinding_extra21.Left = RightInitialPosition

            ' Every direct child is shown, then Save is hidden again, since only an unsaved colour
            ' change reveals it.
            For Each ctrl As Control In Me.Controls
                ctrl.Visible = True
            Next

            button_save.Visible = False

            SetSkinImages()
            ' ParentForm must be an mse_Main_1024; otherwise the cast throws, the catch swallows
            ' it, and no skin corners, data, highlights or animation are applied.
            Dim mainForm As mse_Main_1024 = CType(Me.ParentForm, mse_Main_1024)

            With Mse_control_Keybinding_submacros1
                ._mse_BottomLeft_Corner = mainForm._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = mainForm._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = mainForm._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = mainForm._mse_skin_main_RTCorner
            End With

            With Mse_control_Keybinding_ski1
                ._mse_BottomLeft_Corner = mainForm._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = mainForm._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = mainForm._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = mainForm._mse_skin_main_RTCorner
            End With

            With Mse_control_Keybinding_extra1
                ._mse_BottomLeft_Corner = mainForm._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = mainForm._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = mainForm._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = mainForm._mse_skin_main_RTCorner
            End With

            With Mse_control_Keybinding_extra21
                ._mse_BottomLeft_Corner = mainForm._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = mainForm._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = mainForm._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = mainForm._mse_skin_main_RTCorner
            End With

            ' Order matters: LoadDataBase fills the layout array that AddHighLightedKey searches,
            ' SetSkinImages above supplies the glow images whose heights size the rectangles, and
            ' the animation hides panel contents that the timers show on arrival.
            LoadDataBase()
            LoadHighLightedKeys()
            PlayAnimationSubMacros()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Loads the profile, macro and keyboard-layout arrays for the current client user; a failing
    ''' call is swallowed and leaves the earlier values, or Nothing on the first call.
    ''' </summary>
    Private Sub LoadDataBase()
        Dim ws As MseService.WebServiceSoapClient = Nothing
        Try
            ws = New MseService.WebServiceSoapClient
            Dim mainForm As mse_Main_1024 = CType(Me.ParentForm, mse_Main_1024)
            ' clientUser on the main form identifies the account in every service call made by
            ' this control.
            _msePUBGProfiles = ws.getmsePUBGProfile(mainForm.clientUser)
            _msePUBGMacros = ws.getmsePUBGMacro(mainForm.clientUser)
            _mseKeyboardLayouts = ws.getMseKeyboardLayout(mainForm.clientUser)
            ws.Close()
        Catch ex As Exception
            If ws IsNot Nothing Then ws.Abort()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the four single-record DTOs that SaveKeyBinding edits and sends back; it runs at the
    ''' start of every highlight rebuild, so a rebuild after a save uses what the service returns
    ''' then.
    ''' </summary>
    Private Sub LoadKeybindings()
        Dim ws As MseService.WebServiceSoapClient = Nothing
        Try
            ws = New MseService.WebServiceSoapClient
            Dim mainForm As mse_Main_1024 = CType(Me.ParentForm, mse_Main_1024)
            _msePUBGUserOptions = ws.getmsePUBGUserOption(mainForm.clientUser)
            _msePUBGKeyBinding = ws.getmsePUBGKeyBinding(mainForm.clientUser)
            _msePUBGBunnyHopMacro = ws.getmsePUBGBunnyHopMacro(mainForm.clientUser)
            _msePUBGTurnMacro = ws.getmsePUBGTurnMacro(mainForm.clientUser)
            ws.Close()
        Catch ex As Exception
            If ws IsNot Nothing Then ws.Abort()
        End Try
    End Sub

    Dim _loading As Boolean = False

    ''' <summary>
    ''' Rebuilds the whole highlight list from service data and hands it to all four panels. Each
    ''' binding becomes one mseKeyboard_Key holding key code, colour index, on-state and a keyType
    ''' group (loadout, macro, wasd, ski, submacro, action or debug).
    ''' </summary>
    Private Sub LoadHighLightedKeys()
        Try
            ' _loading stays True while the panels are refilled below, so value_changed and
            ' Key_Changed events raised meanwhile neither show Save nor start another save.
            _loading = True

            Dim _key As mseKeyboard_Key

            LoadKeybindings()

            ' Clearing keeps the same list instance that the panels' labels already reference.
            If _HighLightedKey Is Nothing Then
                _HighLightedKey = New List(Of mseKeyboard_Key)
            Else
                _HighLightedKey.Clear()
            End If

            ' One entry per profile and one per macro; an empty array adds none, while a Nothing
            ' array throws and ends the rebuild in the catch.
            For Each profile As MseService.msePUBGProfileDto In _msePUBGProfiles
                _key = New mseKeyboard_Key
                _key.msekeyCode = profile.Class_Key
                _key.keycolor = profile.Class_Color
                _key._stateON = profile.Class_Color_ON
                _key.keyType = enumTypeKey.loadout

                AddHighLightedKey(_key)

            Next

            For Each macro As MseService.msePUBGMacroDto In _msePUBGMacros
                _key = New mseKeyboard_Key
                _key.msekeyCode = macro.Loadout_Key
                _key.keycolor = macro.Loadout_Primary_Color
                _key._stateON = macro.Loadout_Primary_Color_ON
                _key.keyType = enumTypeKey.macro

                AddHighLightedKey(_key)
            Next

            ' The fixed bindings follow in groups; entries with the same key code are not merged,
            ' so two bindings on one key add two highlight entries.
            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGKeyBinding.Foward_Key
            _key.keycolor = _msePUBGKeyBinding.Foward_Color
            _key._stateON = _msePUBGKeyBinding.Foward_Color_ON
            _key.keyType = enumTypeKey.wasd

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGKeyBinding.Backward_Key
            _key.keycolor = _msePUBGKeyBinding.Backward_Color
            _key._stateON = _msePUBGKeyBinding.Backward_Color_ON
            _key.keyType = enumTypeKey.wasd

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGKeyBinding.StrafeLeft_Key
            _key.keycolor = _msePUBGKeyBinding.StrafeLeft_Color
            _key._stateON = _msePUBGKeyBinding.StrafeLeft_Color_ON
            _key.keyType = enumTypeKey.wasd

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGKeyBinding.StrafeRight_Key
            _key.keycolor = _msePUBGKeyBinding.StrafeRight_Color
            _key._stateON = _msePUBGKeyBinding.StrafeRight_Color_ON
            _key.keyType = enumTypeKey.wasd

            AddHighLightedKey(_key)


            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGKeyBinding.Primary_Key
            _key.keycolor = _msePUBGKeyBinding.Primary_Color
            _key._stateON = _msePUBGKeyBinding.Primary_Color_ON
            _key.keyType = enumTypeKey.ski

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGKeyBinding.Secondary_Key
            _key.keycolor = _msePUBGKeyBinding.Secondary_Color
            _key._stateON = _msePUBGKeyBinding.Secondary_Color_ON
            _key.keyType = enumTypeKey.ski

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGKeyBinding.SideArm_Key
            _key.keycolor = _msePUBGKeyBinding.SideArm_Color
            _key._stateON = _msePUBGKeyBinding.SideArm_Color_ON
            _key.keyType = enumTypeKey.ski

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGKeyBinding.Knife_Key
            _key.keycolor = _msePUBGKeyBinding.Knife_Color
            _key._stateON = _msePUBGKeyBinding.Knife_Color_ON
            _key.keyType = enumTypeKey.ski

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGKeyBinding.Grenade_Key
            _key.keycolor = _msePUBGKeyBinding.Grenade_Color
            _key._stateON = _msePUBGKeyBinding.Grenade_Color_ON
            _key.keyType = enumTypeKey.ski

            AddHighLightedKey(_key)


            ' The submacro group draws from three DTOs: user options, the bunny-hop record and the
            ' turn record.
            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGUserOptions.Macro_Aim_Key
            _key.keycolor = _msePUBGUserOptions.Macro_Aim_Color
            _key._stateON = _msePUBGUserOptions.Macro_Aim_Color_ON
            _key.keyType = enumTypeKey.submacro

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGUserOptions.Macro_Autoburst1_Key
            _key.keycolor = _msePUBGUserOptions.Macro_Autoburst1_Color
            _key._stateON = _msePUBGUserOptions.Macro_Autoburst1_Color_ON
            _key.keyType = enumTypeKey.submacro

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGUserOptions.Macro_Autoburst2_Key
            _key.keycolor = _msePUBGUserOptions.Macro_Autoburst2_Color
            _key._stateON = _msePUBGUserOptions.Macro_Autoburst2_Color_ON
            _key.keyType = enumTypeKey.submacro

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGUserOptions.Macro_Expert_Key
            _key.keycolor = _msePUBGUserOptions.Macro_Expert_Color
            _key._stateON = _msePUBGUserOptions.Macro_Expert_Color_ON
            _key.keyType = enumTypeKey.submacro

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGUserOptions.Macro_Normal_Key
            _key.keycolor = _msePUBGUserOptions.Macro_Normal_Color
            _key._stateON = _msePUBGUserOptions.Macro_Normal_Color_ON
            _key.keyType = enumTypeKey.submacro

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGUserOptions.Macro_NormalBurst_Key
            _key.keycolor = _msePUBGUserOptions.Macro_NormalBurst_Color
            _key._stateON = _msePUBGUserOptions.Macro_NormalBurst_Color_ON
            _key.keyType = enumTypeKey.submacro

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGUserOptions.Macro_OneKeyStart_Key
            _key.keycolor = _msePUBGUserOptions.Macro_OneKeyStart_Color
            _key._stateON = _msePUBGUserOptions.Macro_OneKeyStart_Color_ON
            _key.keyType = enumTypeKey.submacro

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGUserOptions.Keyboard_FireButton_Key
            _key.keycolor = _msePUBGUserOptions.Keyboard_FireButton_Color
            _key._stateON = _msePUBGUserOptions.Keyboard_FireButton_Color_ON
            _key.keyType = enumTypeKey.submacro

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGBunnyHopMacro.BunnyHop_Key
            _key.keycolor = _msePUBGBunnyHopMacro.BunnyHop_Color
            _key._stateON = _msePUBGBunnyHopMacro.BunnyHop_Color_ON
            _key.keyType = enumTypeKey.submacro

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGTurnMacro.Turn_Key
            _key.keycolor = _msePUBGTurnMacro.Turn_Color
            _key._stateON = _msePUBGTurnMacro.Turn_Color_ON
            _key.keyType = enumTypeKey.submacro

            AddHighLightedKey(_key)


            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGKeyBinding.Crouch_Key
            _key.keycolor = _msePUBGKeyBinding.Crouch_Color
            _key._stateON = _msePUBGKeyBinding.Crouch_Color_ON
            _key.keyType = enumTypeKey.action

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGKeyBinding.Prone_Key
            _key.keycolor = _msePUBGKeyBinding.Prone_Color
            _key._stateON = _msePUBGKeyBinding.Prone_Color_ON
            _key.keyType = enumTypeKey.action

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGKeyBinding.Reload_Key
            _key.keycolor = _msePUBGKeyBinding.Reload_Color
            _key._stateON = _msePUBGKeyBinding.Reload_Color_ON
            _key.keyType = enumTypeKey.action

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGKeyBinding.EAction_Key
            _key.keycolor = _msePUBGKeyBinding.EAction_Color
            _key._stateON = _msePUBGKeyBinding.EAction_Color_ON
            _key.keyType = enumTypeKey.action

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGKeyBinding.ScoreBoard_Key
            _key.keycolor = _msePUBGKeyBinding.ScoreBoard_Color
            _key._stateON = _msePUBGKeyBinding.Scoreboard_Color_ON
            _key.keyType = enumTypeKey.action

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGKeyBinding.Menu_Key
            _key.keycolor = _msePUBGKeyBinding.Menu_Color
            _key._stateON = _msePUBGKeyBinding.Menu_Color_ON
            _key.keyType = enumTypeKey.action

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGKeyBinding.FireMode_Key
            _key.keycolor = _msePUBGKeyBinding.FireMode_Color
            _key._stateON = _msePUBGKeyBinding.FireMode_Color_ON
            _key.keyType = enumTypeKey.action

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGKeyBinding.Walk_Key
            _key.keycolor = _msePUBGKeyBinding.Walk_Color
            _key._stateON = _msePUBGKeyBinding.Walk_Color_ON
            _key.keyType = enumTypeKey.action

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGKeyBinding.Jump_Key
            _key.keycolor = _msePUBGKeyBinding.Jump_Color
            _key._stateON = _msePUBGKeyBinding.Jump_Color_ON
            _key.keyType = enumTypeKey.action

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGKeyBinding.Debug_Key
            _key.keycolor = _msePUBGKeyBinding.Debug_Color
            _key._stateON = _msePUBGKeyBinding.Debug_Color_ON
            _key.keyType = enumTypeKey.debug

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGKeyBinding.Debug_Modifier_Key
            _key.keycolor = _msePUBGKeyBinding.Debug_Modifier_Color
            _key._stateON = _msePUBGKeyBinding.Debug_Modifier_Color_ON
            _key.keyType = enumTypeKey.debug

            AddHighLightedKey(_key)

            _key = New mseKeyboard_Key
            _key.msekeyCode = _msePUBGKeyBinding.Debug_Close_Key
            _key.keycolor = _msePUBGKeyBinding.Debug_Close_Color
            _key._stateON = _msePUBGKeyBinding.Debug_Close_Color_ON
            _key.keyType = enumTypeKey.debug

            AddHighLightedKey(_key)


            ' Only direct children whose type is exactly mse_control_keylabel receive the list;
            ' subclasses and labels nested inside other containers are not reached.
            With Mse_control_Keybinding_submacros1()
                For Each ctrl As Control In .Controls
                    If GetType(mse_control_keylabel) Is ctrl.GetType Then
                        CType(ctrl, mse_control_keylabel)._KeyHighlighted = _HighLightedKey

                    End If
                Next

                .InitClientValues()
            End With

            With Mse_control_Keybinding_ski1()
                For Each ctrl As Control In .Controls
                    If GetType(mse_control_keylabel) Is ctrl.GetType Then
                        CType(ctrl, mse_control_keylabel)._KeyHighlighted = _HighLightedKey

                    End If
                Next

                .InitClientValues()
            End With

            With Mse_control_Keybinding_extra1()
                For Each ctrl As Control In .Controls
                    If GetType(mse_control_keylabel) Is ctrl.GetType Then
                        CType(ctrl, mse_control_keylabel)._KeyHighlighted = _HighLightedKey

                    End If
                Next

                .InitClientValues()
            End With

            With Mse_control_Keybinding_extra21()
                For Each ctrl As Control In .Controls
                    If GetType(mse_control_keylabel) Is ctrl.GetType Then
                        CType(ctrl, mse_control_keylabel)._KeyHighlighted = _HighLightedKey

                    End If
                Next

                .InitClientValues()
            End With

            _loading = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Completes a highlight entry from its keyboard-layout row and appends it to _HighLightedKey;
    ''' a key with no layout row is dropped without notice. Every branch asks mse_SkinProvider for
    ''' glow images in the key's colour, keeps grayscale copies as the left and right images, and
    ''' stores the shared base glows as the originals.
    ''' </summary>
    Public Sub AddHighLightedKey(_key As mseKeyboard_Key)
        Try
            ' Takes the first layout row whose KeyName equals the key code; if _mseKeyboardLayouts
            ' is Nothing this throws and the catch drops the key.
            Dim _keyLayout As MseService.mseKeyboardLayoutDto = _mseKeyboardLayouts.Where(Function(q) q.KeyName = _key.msekeyCode).Select(Function(q) q).FirstOrDefault

            If _keyLayout Is Nothing Then
                Exit Sub
            End If

            Dim _key2 As mseKeyboard_Key = _HighLightedKey.Where(Function(x) x.msekeyCode = _key.msekeyCode).FirstOrDefault

            ' Both glow points share the row's Y. The rectangle starts 7 px right of the left glow
            ' and spans the glow distance plus 4: for KeyGlowLeft 100, KeyGlowRight 130 and
            ' KeyGlowY 50 it sits at (107, 50) with width 130-100+4 = 34, its height taken from a
            ' base glow image.
            With _key
                .keyGlowLeft = New Point(_keyLayout.KeyGlowLeft, _keyLayout.KeyGlowY)
                .keyGlowRight = New Point(_keyLayout.KeyGlowRight, _keyLayout.KeyGlowY)

                ' Keys.Add uses the long glow images and the long glow's height instead of the
                ' short ones.
                If (.msekeyCode = Keys.Add) Then
                    .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + 7, .keyGlowLeft.Y), New Size(.keyGlowRight.X - .keyGlowLeft.X + 4, _mse_KeyGlow_LongLeft.Height))

                    Dim colorGlowLeft = New mse_SkinProvider().GetKeyGlowLong(Mse_Orientation.Left, _key.keycolor)
                    .keyImageLeft = New BlackWhiteFilter().MakeGrayscale(colorGlowLeft)
                    .keyImageLeftOriginal = _mse_KeyGlow_LongLeft

                    Dim colorGlowRight = New mse_SkinProvider().GetKeyGlowLong(Mse_Orientation.Right, _key.keycolor)
                    .keyImageRight = New BlackWhiteFilter().MakeGrayscale(colorGlowRight)
                    .keyImageRightOriginal = _mse_KeyGlow_LongRight

                    _HighLightedKey.Add(_key)

                ElseIf (.msekeyCode = Keys.Enter) Then
                    ' Enter also uses the long glows, and gets a second entry with the same code,
                    ' colour and on-state, positioned from the second layout row whose KeyName is
                    ' Keys.NumPad0.
                    .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + 7, .keyGlowLeft.Y), New Size(.keyGlowRight.X - .keyGlowLeft.X + 4, _mse_KeyGlow_LongLeft.Height))

                    Dim colorGlowLeft = New mse_SkinProvider().GetKeyGlowLong(Mse_Orientation.Left, _key.keycolor)
                    .keyImageLeft = New BlackWhiteFilter().MakeGrayscale(colorGlowLeft)
                    .keyImageLeftOriginal = _mse_KeyGlow_LongLeft

                    Dim colorGlowRight = New mse_SkinProvider().GetKeyGlowLong(Mse_Orientation.Right, _key.keycolor)
                    .keyImageRight = New BlackWhiteFilter().MakeGrayscale(colorGlowRight)
                    .keyImageRightOriginal = _mse_KeyGlow_LongRight

                    _HighLightedKey.Add(_key)

                    Dim key2 As New mseKeyboard_Key

                    key2.msekeyCode = _key.msekeyCode
                    key2.keycolor = _key.keycolor
                    key2.keyType = _key.keyType

                    Dim _keyLayouts As List(Of mseKeyboardLayoutDto) = _mseKeyboardLayouts.Where(Function(q) q.KeyName = Keys.NumPad0).Select(Function(q) q).ToList

                    ' The extra entry is added only when at least two such rows exist; the first
                    ' such row is never used here.
                    If _keyLayouts.Count > 1 Then


                        key2.keyGlowLeft = New Point(_keyLayouts(1).KeyGlowLeft, _keyLayouts(1).KeyGlowY)
                        key2.keyGlowRight = New Point(_keyLayouts(1).KeyGlowRight, _keyLayouts(1).KeyGlowY)
                        key2.keyRectangle = New Rectangle(New Point(key2.keyGlowLeft.X + 7, key2.keyGlowLeft.Y), New Size(key2.keyGlowRight.X - key2.keyGlowLeft.X + 4, _mse_KeyGlow_LongLeft.Height))

                        Dim colorGlowLeft2 = New mse_SkinProvider().GetKeyGlowLong(Mse_Orientation.Left, key2.keycolor)
                        key2.keyImageLeft = New BlackWhiteFilter().MakeGrayscale(colorGlowLeft2)
                        key2.keyImageLeftOriginal = _mse_KeyGlow_LongLeft

                        Dim colorGlowRight2 = New mse_SkinProvider().GetKeyGlowLong(Mse_Orientation.Right, key2.keycolor)
                        key2.keyImageRight = New BlackWhiteFilter().MakeGrayscale(colorGlowRight2)
                        key2.keyImageRightOriginal = _mse_KeyGlow_LongRight

                        key2._stateON = _key._stateON

                        _HighLightedKey.Add(key2)

                    End If
                ElseIf (.msekeyCode = Keys.None) Then
                    ' A None key reaches this branch only if the layout has a row for it; it is
                    ' kept with an empty rectangle, so it is listed but covers no area.
                    .keyRectangle = New Rectangle(0, 0, 0, 0)


                    Dim colorGlowLeft = New mse_SkinProvider().GetKeyGlowLong(Mse_Orientation.Left, _key.keycolor)
                    .keyImageLeft = New BlackWhiteFilter().MakeGrayscale(colorGlowLeft)
                    .keyImageLeftOriginal = _mse_KeyGlow_LongLeft

                    Dim colorGlowRight = New mse_SkinProvider().GetKeyGlowLong(Mse_Orientation.Right, _key.keycolor)
                    .keyImageRight = New BlackWhiteFilter().MakeGrayscale(colorGlowRight)
                    .keyImageRightOriginal = _mse_KeyGlow_LongRight

                    _HighLightedKey.Add(_key)
                Else
                    ' Ordinary keys use the short glows, with the rectangle height from the short
                    ' base glow.
                    .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + 7, .keyGlowLeft.Y), New Size(.keyGlowRight.X - .keyGlowLeft.X + 4, _mse_KeyGlow_Left.Height))

                    Dim colorGlowLeft = New mse_SkinProvider().GetKeyGlow(Mse_Orientation.Left, _key.keycolor)
                    .keyImageLeft = New BlackWhiteFilter().MakeGrayscale(colorGlowLeft)
                    .keyImageLeftOriginal = _mse_KeyGlow_Left

                    Dim colorGlowRight = New mse_SkinProvider().GetKeyGlow(Mse_Orientation.Right, _key.keycolor)
                    .keyImageRight = New BlackWhiteFilter().MakeGrayscale(colorGlowRight)
                    .keyImageRightOriginal = _mse_KeyGlow_Right

                    _HighLightedKey.Add(_key)
                End If


            End With

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only sets smoothing and compositing quality before the base paint; the Finally makes sure
    ''' the base OnPaint runs even if setting them throws.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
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

        End Try
    End Sub

    ''' <summary>
    ''' Copies each panel's colour value, on-state and key into the cached DTOs, then sends them to
    ''' the service. Save's visibility carries the result: a fully successful send hides it,
    ''' otherwise it keeps whatever visibility it had.
    ''' </summary>
    Public Sub SaveKeyBinding()
        Dim mseWS As MseService.WebServiceSoapClient = Nothing
        Try
            mseWS = New MseService.WebServiceSoapClient

            ' If any cached DTO is Nothing, the first assignment into it throws before any update
            ' is sent, and the catch ends the save silently.
            With Mse_control_Keybinding_submacros1
                _msePUBGUserOptions.Macro_Normal_Color = .normal_color.numericValue
                _msePUBGUserOptions.Macro_Normal_Color_ON = .normal_color._stateON
                _msePUBGUserOptions.Macro_Normal_Key = .normal_key.key

                _msePUBGUserOptions.Macro_NormalBurst_Color = .bursted_color.numericValue
                _msePUBGUserOptions.Macro_NormalBurst_Color_ON = .bursted_color._stateON
                _msePUBGUserOptions.Macro_NormalBurst_Key = .bursted_key.key

                _msePUBGUserOptions.Macro_Autoburst1_Color = .Autoburst1_color.numericValue
                _msePUBGUserOptions.Macro_Autoburst1_Color_ON = .Autoburst1_color._stateON
                _msePUBGUserOptions.Macro_Autoburst1_Key = .Autoburst1_key.key
                _msePUBGUserOptions.Macro_Autoburst2_Color = .Autoburst2_color.numericValue
                _msePUBGUserOptions.Macro_Autoburst2_Color_ON = .Autoburst2_color._stateON
                _msePUBGUserOptions.Macro_Autoburst2_Key = .Autoburst2_key.key

                _msePUBGUserOptions.Macro_Expert_Color = .ExpertMacro_Color.numericValue
                _msePUBGUserOptions.Macro_Expert_Color_ON = .ExpertMacro_Color._stateON
                _msePUBGUserOptions.Macro_Expert_Key = .ExpertMacro_Key.key


                _msePUBGUserOptions.Macro_Aim_Color = .AimMacro_Color.numericValue
                _msePUBGUserOptions.Macro_Aim_Color_ON = .AimMacro_Color._stateON
                _msePUBGUserOptions.Macro_Aim_Key = .AimMacro_Key.key
            End With

            With Mse_control_Keybinding_ski1()
                _msePUBGKeyBinding.Primary_Color = .primary_color.numericValue
                _msePUBGKeyBinding.Primary_Color_ON = .primary_color._stateON
                _msePUBGKeyBinding.Primary_Key = .primary_key.key
                _msePUBGKeyBinding.Secondary_Color = .secondary_color.numericValue
                _msePUBGKeyBinding.Secondary_Color_ON = .secondary_color._stateON
                _msePUBGKeyBinding.Secondary_Key = .secondary_key.key
                _msePUBGKeyBinding.SideArm_Color = .sidearm_color.numericValue
                _msePUBGKeyBinding.SideArm_Color_ON = .sidearm_color._stateON
                _msePUBGKeyBinding.SideArm_Key = .sidearm_key.key
                _msePUBGKeyBinding.Knife_Color = .knife_color.numericValue
                _msePUBGKeyBinding.Knife_Color_ON = .knife_color._stateON
                _msePUBGKeyBinding.Knife_Key = .knife_key.key
                _msePUBGKeyBinding.Grenade_Color = .grenade_color.numericValue
                _msePUBGKeyBinding.Grenade_Color_ON = .grenade_color._stateON
                _msePUBGKeyBinding.Grenade_Key = .grenade_key.key

            End With

            With Mse_control_Keybinding_extra1()
                _msePUBGBunnyHopMacro.BunnyHop_Color = .bunnyhop_color.numericValue
                _msePUBGBunnyHopMacro.BunnyHop_Color_ON = .bunnyhop_color._stateON
                _msePUBGBunnyHopMacro.BunnyHop_Key = .bunnyhop_key.key

                _msePUBGTurnMacro.Turn_Color = .turn_color.numericValue
                _msePUBGTurnMacro.Turn_Color_ON = .turn_color._stateON
                _msePUBGTurnMacro.Turn_Key = .turn_key.key

            End With

            With Mse_control_Keybinding_extra21()
                _msePUBGUserOptions.Keyboard_FireButton_Color = .keyboardfire_color.numericValue
                _msePUBGUserOptions.Keyboard_FireButton_Color_ON = .keyboardfire_color._stateON
                ' The fire-button enabled flag follows the colour's on-state, so switching that
                ' colour off also sets the binding's enabled flag to False.
                _msePUBGUserOptions.Keyboard_FireButton_Enabled = .keyboardfire_color._stateON
                _msePUBGUserOptions.Keyboard_FireButton_Key = .keyboardfire_key.key
                _msePUBGUserOptions.Macro_OneKeyStart_Color = .onekeystart_color.numericValue
                _msePUBGUserOptions.Macro_OneKeyStart_Color_ON = .onekeystart_color._stateON
                _msePUBGUserOptions.Macro_OneKeyStart_Key = .onekeystart_key.key
            End With

            ' Updates run in a fixed sequence (options, bunny hop, turn, key binding) and stop at
            ' the first one that returns False; only when all four return True is Save hidden.
            If mseWS.UpdatemsePUBGUserOption(CType(Me.ParentForm, mse_Main_1024).clientUser, _msePUBGUserOptions) Then
                If mseWS.UpdatemsePUBGBunnyHop(CType(Me.ParentForm, mse_Main_1024).clientUser, _msePUBGBunnyHopMacro) Then
                    If mseWS.UpdatemsePUBGTurnMacro(CType(Me.ParentForm, mse_Main_1024).clientUser, _msePUBGTurnMacro) Then
                        If mseWS.UpdatemsePUBGKeyBinding(CType(Me.ParentForm, mse_Main_1024).clientUser, _msePUBGKeyBinding) Then
                            button_save.Visible = False
                        End If
                    End If
                End If
            End If

            ' Still visible means a save did not complete, so the caption becomes ERROR; the click
            ' handler ignores that caption until MouseLeave puts SAVE back.
            If button_save.Visible Then
                button_save.Text = "ERROR"
            End If

            mseWS.Close()

        Catch ex As Exception
            If mseWS IsNot Nothing Then mseWS.Abort()


        End Try
    End Sub

    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Try
            ' The click sound plays only when the first user-settings entry has interface sound
            ' on; an empty settings list throws here and the whole click is ignored.
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("click", False)
            End If

            ' Clicks act only while the caption reads SAVE in any letter case; after a failure it
            ' reads ERROR and clicks do nothing.
            If button_save.Text.ToUpper = "SAVE" Then
                SaveKeyBinding()

                ' Hidden means the save went through, so the highlights are rebuilt from fresh
                ' service data; after a failure the old highlights stay.
                If button_save.Visible = False Then
                    LoadHighLightedKeys()
                End If

                ' The panels are put back at their off-screen starts and slid in again whether or
                ' not the save worked.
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
    ''' Restores the caption and an 18-point font of the same face once the pointer leaves, which
    ''' also clears an ERROR caption.
    ''' </summary>
    Private Sub button_save_MouseLeave(sender As Object, e As EventArgs) Handles button_save.MouseLeave
        Try
            button_save.Font = New Font(CType(sender, mseLabel).Font.Name, 18)
            button_save.Text = "SAVE"
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Any colour change in any panel outside a load reveals Save; colours are only sent when Save
    ''' is clicked or a key change triggers a save.
    ''' </summary>
    Private Sub control_value_changed(sender As mse_small_colorpicker) Handles Mse_control_Keybinding_submacros1.value_changed,
    Mse_control_Keybinding_extra21.value_changed, Mse_control_Keybinding_extra1.value_changed, Mse_control_Keybinding_ski1.value_changed
        Try
            If _loading = False Then
                button_save.Visible = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Key changes save at once instead of waiting for Save, and pending colour edits in every
    ''' panel are sent with them because SaveKeyBinding reads all panels.
    ''' </summary>
    Private Sub Mse_control_Keybinding_submacros1_Key_Changed(_key As Keys) Handles Mse_control_Keybinding_submacros1.Key_Changed,
        Mse_control_Keybinding_extra21.Key_Changed, Mse_control_Keybinding_extra1.Key_Changed, Mse_control_Keybinding_ski1.Key_Changed
        Try
            If _loading = False Then
                SaveKeyBinding()

                ' The rebuild follows whenever Save ends hidden: after a full success, or when it
                ' was never shown because no colour edit was pending.
                If button_save.Visible = False Then
                    LoadHighLightedKeys()
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Turns on each direct child's DoubleBuffered property through reflection, because that
    ''' property is protected and cannot be set from outside; nested controls are not reached, and a
    ''' child that rejects it is skipped.
    ''' </summary>
    Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim dbProp = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each ctrl As Control In Me.Controls
                Try
                    dbProp.SetValue(ctrl, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Step size in pixels and finished flag for each of the four slides; PlayAnimationSubMacros
    ''' resets them to 200 and False before every run.
    ''' </summary>
    Dim _speedAnimation1 As Integer = 20
    Dim _speedAnimation2 As Integer = 20
    Dim _speedAnimation3 As Integer = 20
    Dim _speedAnimation4 As Integer = 20
    Dim _endAnimation1 As Boolean = False
    Dim _endAnimation2 As Boolean = False
    Dim _endAnimation3 As Boolean = False
    Dim _endAnimation4 As Boolean = False


    ''' <summary>
    ''' Starts all four slides together from wherever the panels currently are. Panel contents are
    ''' hidden during the slide and each tick handler shows its panel's controls when it arrives;
    ''' the timers tick on the UI thread, so no tick can run before this method returns and the
    ''' hiding is done.
    ''' </summary>
    Public Sub PlayAnimationSubMacros()
        Try
            ' A 1 ms interval asks for ticks as often as the timer allows.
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

            For Each ctrl As Control In Mse_control_Keybinding_submacros1.Controls
                ctrl.Visible = False
            Next

            For Each ctrl As Control In Mse_control_Keybinding_ski1.Controls
                ctrl.Visible = False
            Next

            For Each ctrl As Control In Mse_control_Keybinding_extra1.Controls
                ctrl.Visible = False
            Next

            For Each ctrl As Control In Mse_control_Keybinding_extra21.Controls
                ctrl.Visible = False
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Slides the upper left panel rightwards toward LeftFinalPosition. The timer is stopped on
    ''' entry and restarted only while the panel is still moving, so it ends itself once the panel
    ''' arrives.
    ''' </summary>
    Private Sub TimerAnimationSubMacros_Tick(sender As Object, e As EventArgs) Handles TimerAnimationSubMacros.Tick
        Try
            TimerAnimationSubMacros.Stop()

            ' Halves the step while one more step would land within one step of the target, so the
            ' panel slows as it nears it. Integer /= 2 divides as Double and rounds back, so 25
            ' becomes 12. From -445 toward 47 with step 200: -445+200 = -245 is not above 47-200 =
            ' -153, so the panel moves to -245; next tick -45 is above -153, so the step drops to
            ' 100.
            While (((Mse_control_Keybinding_submacros1.Location.X + _speedAnimation1) > (LeftFinalPosition - _speedAnimation1)) And _speedAnimation1 <> 1 And _endAnimation1 = False)
                _speedAnimation1 /= 2
            End While

            ' The panel moves only while the stepped X stays below the target; once a step would
            ' reach or pass it, the panel rests at its current X and its controls are shown.
            If ((Mse_control_Keybinding_submacros1.Location.X + _speedAnimation1) < LeftFinalPosition) Then
                Mse_control_Keybinding_submacros1.Location = New Point(Mse_control_Keybinding_submacros1.Location.X + _speedAnimation1, Mse_control_Keybinding_submacros1.Location.Y)
            Else
                For Each ctrl As Control In Mse_control_Keybinding_submacros1.Controls
                    ctrl.Visible = True
                Next

                _endAnimation1 = True
            End If

            If _endAnimation1 = False Then
                TimerAnimationSubMacros.Start()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same slide for the lower left panel, with its own step and flag but the same
    ''' LeftFinalPosition.
    ''' </summary>
    Private Sub TimerAnimationSki_Tick(sender As Object, e As EventArgs) Handles TimerAnimationSki.Tick
        Try
            TimerAnimationSki.Stop()

            While (((Mse_control_Keybinding_ski1.Location.X + _speedAnimation2) > (LeftFinalPosition - _speedAnimation2)) And _speedAnimation2 <> 1 And _endAnimation2 = False)
                _speedAnimation2 /= 2
            End While

            If ((Mse_control_Keybinding_ski1.Location.X + _speedAnimation2) < LeftFinalPosition) Then
                Mse_control_Keybinding_ski1.Location = New Point(Mse_control_Keybinding_ski1.Location.X + _speedAnimation2, Mse_control_Keybinding_ski1.Location.Y)
            Else
                For Each ctrl As Control In Mse_control_Keybinding_ski1.Controls
                    ctrl.Visible = True
                Next

                _endAnimation2 = True
            End If

            If _endAnimation2 = False Then
                TimerAnimationSki.Start()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the left slides: moves the upper right panel leftwards from RightInitialPosition
    ''' toward RightFinalPosition.
    ''' </summary>
    Private Sub TimerAnimationextra_Tick(sender As Object, e As EventArgs) Handles TimerAnimationextra.Tick
        Try
            TimerAnimationextra.Stop()

            ' Halves the step while one more step left would come within one step of
            ' RightFinalPosition; from 1395 with step 200, 1195 is not below 478+200 = 678, so the
            ' panel moves to 1195.
            While (((Mse_control_Keybinding_extra1.Left - _speedAnimation3) < (RightFinalPosition + _speedAnimation3)) And _speedAnimation3 <> 1 And _endAnimation3 = False)
                _speedAnimation3 /= 2
            End While

            ' Moves only while the stepped X stays above the target; otherwise the panel stops and
            ' its controls are shown.
            If ((Mse_control_Keybinding_extra1.Left - _speedAnimation3) > RightFinalPosition) Then
                Mse_control_Keybinding_extra1.Location = New Point(Mse_control_Keybinding_extra1.Location.X - _speedAnimation3, Mse_control_Keybinding_extra1.Location.Y)
            Else
                For Each ctrl As Control In Mse_control_Keybinding_extra1.Controls
                    ctrl.Visible = True
                Next

                _endAnimation3 = True
            End If

            If _endAnimation3 = False Then
                TimerAnimationextra.Start()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lower right panel, following the same rules and RightFinalPosition as the upper right one.
    ''' </summary>
    Private Sub TimerAnimationextra2_Tick(sender As Object, e As EventArgs) Handles TimerAnimationextra2.Tick
        Try
            TimerAnimationextra2.Stop()

            While (((Mse_control_Keybinding_extra21.Left - _speedAnimation4) < (RightFinalPosition + _speedAnimation4)) And _speedAnimation4 <> 1 And _endAnimation4 = False)
                _speedAnimation4 /= 2
            End While

            If ((Mse_control_Keybinding_extra21.Left - _speedAnimation4) > RightFinalPosition) Then
                Mse_control_Keybinding_extra21.Location = New Point(Mse_control_Keybinding_extra21.Location.X - _speedAnimation4, Mse_control_Keybinding_extra21.Location.Y)
            Else
                For Each ctrl As Control In Mse_control_Keybinding_extra21.Controls
                    ctrl.Visible = True
                Next

                _endAnimation4 = True
            End If

            If _endAnimation4 = False Then
                TimerAnimationextra2.Start()
            End If

        Catch ex As Exception

        End Try
    End Sub

End Class
