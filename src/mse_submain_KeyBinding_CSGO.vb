Imports System.ComponentModel
Imports System.Windows.Forms
Imports Mse_LocalDB
Imports System.ServiceModel

Public Class mse_submain_KeyBinding_CSGO


    Public _loadoutmacros As Object
    Public _mseCSGOProfiles As MseService.ArrayOfMseCSGOProfileDto
    Public _mseCSGOKeyBinding As MseService.mseCSGOKeyBindingDto
    Public _mseCSGOMacros As MseService.ArrayOfMseCSGOMacroDto
    Public _mseCSGOUserOptions As MseService.mseCSGOUserOptionDto
    Public _mseKeyboardLayouts As MseService.ArrayOfMseKeyboardLayoutDto
    Public _mseCSGOBunnyhopMacro As MseService.mseCSGOBunnyHopDto
    Public _mseCSGOTurnMacro As MseService.mseCSGOTurnMacroDto
    Public _HighLightedKey As List(Of mseKeyboard_Key)

    'GLOW
    Private _mse_KeyGlow_Offset_Left As Point = New Point(8, 12)
    Private _mse_KeyGlow_Offset_Right As Point = New Point(8, 12)

    Private _mse_KeyGlow_Left As Image = Nothing
    Private _mse_KeyGlow_Right As Image = Nothing
    Private _mse_KeyGlow_Enter As Image = Nothing
    Private _mse_KeyGlow_LongLeft As Image = Nothing
    Private _mse_KeyGlow_LongRight As Image = Nothing
    Private _SelectionColor As Color = Color.White


    Private LeftInitialPosition As Integer = 0
    Private RightInitialPosition As Integer = 0
    Private LeftFinalPosition As Integer = 0
    Private RightFinalPosition As Integer = 0

    Public _selectedKey As Keys = Keys.None

    Private Const CS_DROPSHADOW As Integer = &H20000

    Private _loading As Boolean = False

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get

            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp

        End Get
    End Property

    Public Sub New()
        InitializeComponent()

        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        Init_mse_main_devices()



    End Sub

    Private Sub Init_mse_main_devices()
        Try
            Me.BackColor = Color.Transparent

            If _HighLightedKey Is Nothing Then
                _HighLightedKey = New List(Of mseKeyboard_Key)
            End If


            For Each _control As Control In Me.Controls
                _control.Visible = False
            Next


        Catch ex As Exception
        End Try


    End Sub

    Private Sub SetSkinImages()
        Try

            Dim _SkinProvider = New Mse_LocalDB.mse_SkinProvider()

            If _mse_KeyGlow_Left Is Nothing Then

                'MAIN KEY Background
                _mse_KeyGlow_Left = _SkinProvider.GetKeyGlow(mse_Orientation.mse_LeftImage, 0)
                _mse_KeyGlow_Right = _SkinProvider.GetKeyGlow(mse_Orientation.mse_RightImage, 0)
                _mse_KeyGlow_Enter = _SkinProvider.GetKeyGlowEnter(0)

                _mse_KeyGlow_LongLeft = _SkinProvider.GetKeyGlowLong(mse_Orientation.mse_LeftImage, 0)
                _mse_KeyGlow_LongRight = _SkinProvider.GetKeyGlowLong(mse_Orientation.mse_RightImage, 0)


            End If

            _SkinProvider.Dispose()

            _SkinProvider = Nothing

            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try

            Try
                Dim gr As Drawing.Graphics = e.Graphics
                gr.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                gr.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed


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

    Public Sub EndMainAnimation()
        Try

            If LeftInitialPosition = 0 Then
                LeftInitialPosition = 0 - Me.Mse_control_Keybinding_action1.Width - 20
                LeftFinalPosition = Me.Mse_control_Keybinding_action1.Left

                RightInitialPosition = Me.Width + Me.Mse_control_Keybinding_debug1.Width + 20
                RightFinalPosition = Me.Mse_control_Keybinding_debug1.Left

            End If

            Me.Mse_control_Keybinding_action1.Left = LeftInitialPosition
            Me.Mse_control_Keybinding_debug1.Left = RightInitialPosition
            Me.Mse_control_Keybinding_wasd1.Left = RightInitialPosition

            For Each _control As Control In Me.Controls
                _control.Visible = True
            Next

            button_save.Visible = False

            SetSkinImages()


            Dim _frame = CType(Me.ParentForm, mse_Main_1024)
            With Mse_control_Keybinding_action1

                ._mse_BottomLeft_Corner = _frame._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = _frame._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = _frame._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = _frame._mse_skin_main_RTCorner

            End With

            With Mse_control_Keybinding_wasd1

                ._mse_BottomLeft_Corner = _frame._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = _frame._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = _frame._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = _frame._mse_skin_main_RTCorner

            End With

            With Mse_control_Keybinding_debug1

                ._mse_BottomLeft_Corner = _frame._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = _frame._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = _frame._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = _frame._mse_skin_main_RTCorner

            End With

            Me.LoadDataBase()

            Me.LoadHighLightedKeys()
            Me.PlayAnimationAction()


        Catch ex As Exception

        End Try
    End Sub

    Private Sub LoadDataBase()
        Dim _proxy As MseService.WebServiceSoapClient = Nothing
        Try
            _proxy = New MseService.WebServiceSoapClient()
            Dim _mainForm = CType(Me.ParentForm, mse_Main_1024)
            Me._mseCSGOProfiles = _proxy.getmseCSGOProfile(_mainForm.clientUser)
            Me._mseCSGOMacros = _proxy.getmseCSGOMacro(_mainForm.clientUser)
            Me._mseCSGOUserOptions = _proxy.getmseCSGOUserOption(_mainForm.clientUser)
            Me._mseCSGOBunnyhopMacro = _proxy.getmseCSGOBunnyHopMacro(_mainForm.clientUser)
            Me._mseCSGOTurnMacro = _proxy.getmseCSGOTurnMacro(_mainForm.clientUser)
            Me._mseKeyboardLayouts = _proxy.getMseKeyboardLayout(_mainForm.clientUser)

            _proxy.Close()

        Catch ex As Exception
            If _proxy IsNot Nothing Then _proxy.Abort()

        End Try
    End Sub

    Private Sub LoadKeybindings()
        Dim _proxy As MseService.WebServiceSoapClient = Nothing
        Try
            _proxy = New MseService.WebServiceSoapClient()
            Dim _mainForm = CType(Me.ParentForm, mse_Main_1024)
            Me._mseCSGOKeyBinding = _proxy.getmseCSGOKeyBinding(_mainForm.clientUser)
            _proxy.Close()
        Catch ex As Exception
            If _proxy IsNot Nothing Then _proxy.Abort()

        End Try
    End Sub

    Private Sub LoadHighLightedKeys()
        Try
            _loading = True

            LoadKeybindings()

            If _HighLightedKey Is Nothing Then
                _HighLightedKey = New List(Of mseKeyboard_Key)
            Else
                _HighLightedKey.Clear()
            End If

            'profiles
            For Each _profile In _mseCSGOProfiles

                Dim _profileKey As New mseKeyboard_Key
                _profileKey.msekeyCode = _profile.Class_Key
                _profileKey.keycolor = _profile.Class_Color
                _profileKey._stateON = _profile.Class_Color_ON
                _profileKey.keyType = enumTypeKey.loadout
                AddHighLightedKey(_profileKey)
            Next

            'profile Macros
            For Each _profile In _mseCSGOMacros

                Dim _macroKey As New mseKeyboard_Key
                _macroKey.msekeyCode = _profile.Loadout_Key
                _macroKey.keycolor = _profile.Loadout_Primary_Color
                _macroKey._stateON = _profile.Loadout_Primary_Color_ON
                _macroKey.keyType = enumTypeKey.macro
                AddHighLightedKey(_macroKey)
            Next

            'KeyBinding main Action
            Dim _KeyWasd As New mseKeyboard_Key
            _KeyWasd.msekeyCode = Me._mseCSGOKeyBinding.Foward_Key
            _KeyWasd.keycolor = Me._mseCSGOKeyBinding.Foward_Color
            _KeyWasd._stateON = Me._mseCSGOKeyBinding.Foward_Color_ON
            _KeyWasd.keyType = enumTypeKey.wasd
            AddHighLightedKey(_KeyWasd)

            _KeyWasd = New mseKeyboard_Key
            _KeyWasd.msekeyCode = Me._mseCSGOKeyBinding.Backward_Key
            _KeyWasd.keycolor = Me._mseCSGOKeyBinding.Backward_Color
            _KeyWasd._stateON = Me._mseCSGOKeyBinding.Backward_Color_ON
            _KeyWasd.keyType = enumTypeKey.wasd
            AddHighLightedKey(_KeyWasd)

            _KeyWasd = New mseKeyboard_Key
            _KeyWasd.msekeyCode = Me._mseCSGOKeyBinding.StrafeLeft_Key
            _KeyWasd.keycolor = Me._mseCSGOKeyBinding.StrafeLeft_Color
            _KeyWasd._stateON = Me._mseCSGOKeyBinding.StrafeLeft_Color_ON
            _KeyWasd.keyType = enumTypeKey.wasd
            AddHighLightedKey(_KeyWasd)

            _KeyWasd = New mseKeyboard_Key
            _KeyWasd.msekeyCode = Me._mseCSGOKeyBinding.StrafeRight_Key
            _KeyWasd.keycolor = Me._mseCSGOKeyBinding.StrafeRight_Color
            _KeyWasd._stateON = Me._mseCSGOKeyBinding.StrafeRight_Color_ON
            _KeyWasd.keyType = enumTypeKey.wasd
            AddHighLightedKey(_KeyWasd)


            'KeyBinding main ski
            Dim _Key As New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOKeyBinding.Primary_Key
            _Key.keycolor = Me._mseCSGOKeyBinding.Primary_Color
            _Key._stateON = Me._mseCSGOKeyBinding.Primary_Color_ON
            _Key.keyType = enumTypeKey.ski
            AddHighLightedKey(_Key)

            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOKeyBinding.Secondary_Key
            _Key.keycolor = Me._mseCSGOKeyBinding.Secondary_Color
            _Key._stateON = Me._mseCSGOKeyBinding.Secondary_Color_ON
            _Key.keyType = enumTypeKey.ski
            AddHighLightedKey(_Key)

            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOKeyBinding.Grenade_Key
            _Key.keycolor = Me._mseCSGOKeyBinding.Grenade_Color
            _Key._stateON = Me._mseCSGOKeyBinding.Grenade_Color_ON
            _Key.keyType = enumTypeKey.ski
            AddHighLightedKey(_Key)

            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOKeyBinding.Knife_Key
            _Key.keycolor = Me._mseCSGOKeyBinding.Knife_Color
            _Key._stateON = Me._mseCSGOKeyBinding.Knife_Color_ON
            _Key.keyType = enumTypeKey.ski
            AddHighLightedKey(_Key)

            'Submacro
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOUserOptions.Macro_Aim_Key
            _Key.keycolor = Me._mseCSGOUserOptions.Macro_Aim_Color
            _Key._stateON = Me._mseCSGOUserOptions.Macro_Aim_Color_ON
            _Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_Key)

            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOUserOptions.Macro_Autoburst1_Key
            _Key.keycolor = Me._mseCSGOUserOptions.Macro_Autoburst1_Color
            _Key._stateON = Me._mseCSGOUserOptions.Macro_Autoburst1_Color_ON
            _Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_Key)

            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOUserOptions.Macro_Autoburst2_Key
            _Key.keycolor = Me._mseCSGOUserOptions.Macro_Autoburst2_Color
            _Key._stateON = Me._mseCSGOUserOptions.Macro_Autoburst2_Color_ON
            _Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_Key)

            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOUserOptions.Macro_Expert_Key
            _Key.keycolor = Me._mseCSGOUserOptions.Macro_Expert_Color
            _Key._stateON = Me._mseCSGOUserOptions.Macro_Expert_Color_ON
            _Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_Key)

            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOUserOptions.Macro_Normal_Key
            _Key.keycolor = Me._mseCSGOUserOptions.Macro_Normal_Color
            _Key._stateON = Me._mseCSGOUserOptions.Macro_Normal_Color_ON
            _Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_Key)

            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOUserOptions.Macro_NormalBurst_Key
            _Key.keycolor = Me._mseCSGOUserOptions.Macro_NormalBurst_Color
            _Key._stateON = Me._mseCSGOUserOptions.Macro_NormalBurst_Color_ON
            _Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_Key)

            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOUserOptions.Macro_OneKeyStart_Key
            _Key.keycolor = Me._mseCSGOUserOptions.Macro_OneKeyStart_Color
            _Key._stateON = Me._mseCSGOUserOptions.Macro_OneKeyStart_Color_ON
            _Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_Key)

            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOUserOptions.Keyboard_FireButton_Key
            _Key.keycolor = Me._mseCSGOUserOptions.Keyboard_FireButton_Color
            _Key._stateON = Me._mseCSGOUserOptions.Keyboard_FireButton_Color_ON
            _Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_Key)

            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOBunnyhopMacro.BunnyHop_Key
            _Key.keycolor = Me._mseCSGOBunnyhopMacro.BunnyHop_Color
            _Key._stateON = Me._mseCSGOBunnyhopMacro.BunnyHop_Color_ON
            _Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_Key)

            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOTurnMacro.Turn_Key
            _Key.keycolor = Me._mseCSGOTurnMacro.Turn_Color
            _Key._stateON = Me._mseCSGOTurnMacro.Turn_Color_ON
            _Key.keyType = enumTypeKey.submacro
            AddHighLightedKey(_Key)


            'KeyBinding main action
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOKeyBinding.Crouch_Key
            _Key.keycolor = Me._mseCSGOKeyBinding.Crouch_Color
            _Key._stateON = Me._mseCSGOKeyBinding.Crouch_Color_ON
            _Key.keyType = enumTypeKey.action
            AddHighLightedKey(_Key)

            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOKeyBinding.Reload_Key
            _Key.keycolor = Me._mseCSGOKeyBinding.Reload_Color
            _Key._stateON = Me._mseCSGOKeyBinding.Reload_Color_ON
            _Key.keyType = enumTypeKey.action
            AddHighLightedKey(_Key)

            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOKeyBinding.EAction_Key
            _Key.keycolor = Me._mseCSGOKeyBinding.EAction_Color
            _Key._stateON = Me._mseCSGOKeyBinding.EAction_Color_ON
            _Key.keyType = enumTypeKey.action
            AddHighLightedKey(_Key)

            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOKeyBinding.ScoreBoard_Key
            _Key.keycolor = Me._mseCSGOKeyBinding.ScoreBoard_Color
            _Key._stateON = Me._mseCSGOKeyBinding.Scoreboard_Color_ON
            _Key.keyType = enumTypeKey.action
            AddHighLightedKey(_Key)

            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOKeyBinding.Menu_Key
            _Key.keycolor = Me._mseCSGOKeyBinding.Menu_Color
            _Key._stateON = Me._mseCSGOKeyBinding.Menu_Color_ON
            _Key.keyType = enumTypeKey.action
            AddHighLightedKey(_Key)

            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOKeyBinding.Switch_Key
            _Key.keycolor = Me._mseCSGOKeyBinding.Switch_Color
            _Key._stateON = Me._mseCSGOKeyBinding.Switch_Color_ON
            _Key.keyType = enumTypeKey.action
            AddHighLightedKey(_Key)

            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOKeyBinding.Walk_Key
            _Key.keycolor = Me._mseCSGOKeyBinding.Walk_Color
            _Key._stateON = Me._mseCSGOKeyBinding.Walk_Color_ON
            _Key.keyType = enumTypeKey.action
            AddHighLightedKey(_Key)

            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOKeyBinding.Jump_Key
            _Key.keycolor = Me._mseCSGOKeyBinding.Jump_Color
            _Key._stateON = Me._mseCSGOKeyBinding.Jump_Color_ON
            _Key.keyType = enumTypeKey.action
            AddHighLightedKey(_Key)


            'DEBUG
            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOKeyBinding.Debug_Key
            _Key.keycolor = Me._mseCSGOKeyBinding.Debug_Color
            _Key._stateON = Me._mseCSGOKeyBinding.Debug_Color_ON
            _Key.keyType = enumTypeKey.debug
            AddHighLightedKey(_Key)

            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOKeyBinding.Debug_Modifier_Key
            _Key.keycolor = Me._mseCSGOKeyBinding.Debug_Modifier_Color
            _Key._stateON = Me._mseCSGOKeyBinding.Debug_Modifier_Color_ON
            _Key.keyType = enumTypeKey.debug
            AddHighLightedKey(_Key)

            _Key = New mseKeyboard_Key
            _Key.msekeyCode = Me._mseCSGOKeyBinding.Debug_Close_Key
            _Key.keycolor = Me._mseCSGOKeyBinding.Debug_Close_Color
            _Key._stateON = Me._mseCSGOKeyBinding.Debug_Close_Color_ON
            _Key.keyType = enumTypeKey.debug
            AddHighLightedKey(_Key)


            With Mse_control_Keybinding_action1

                For Each _control As Control In .Controls
                    If GetType(mse_control_keylabel) Is _control.GetType Then
                        CType(_control, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                    End If
                Next

                .InitClientValues()
            End With

            With Mse_control_Keybinding_wasd1
                For Each _control As Control In .Controls
                    If GetType(mse_control_keylabel) Is _control.GetType Then
                        CType(_control, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                    End If
                Next

                .InitClientValues()
            End With

            With Mse_control_Keybinding_debug1
                For Each _control As Control In .Controls
                    If GetType(mse_control_keylabel) Is _control.GetType Then
                        CType(_control, mse_control_keylabel)._KeyHighlighted = _HighLightedKey
                    End If
                Next

                .InitClientValues()
            End With

            _loading = False

        Catch ex As Exception
        End Try
    End Sub

    Public Sub AddHighLightedKey(_key As mseKeyboard_Key)
        Try

            Dim _layout = _mseKeyboardLayouts.Where(Function(q) q.KeyName = _key.msekeyCode).Select(Function(q) q).FirstOrDefault()

            If Not _layout Is Nothing Then

                Dim _ExistingKey = _HighLightedKey.Where(Function(x) x.msekeyCode = _key.msekeyCode).FirstOrDefault

                If _ExistingKey Is Nothing Then

                    With _key

                        .keyGlowLeft = New Point(_layout.KeyGlowLeft, _layout.KeyGlowY)
                        .keyGlowRight = New Point(_layout.KeyGlowRight, _layout.KeyGlowY)

                        If .msekeyCode = Keys.Add Then 'TASTO +

                            'RECTANGLE
                            .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + 7, .keyGlowLeft.Y), New Size(.keyGlowRight.X - .keyGlowLeft.X + 4, _mse_KeyGlow_LongLeft.Height))

                            'IMage
                            .keyImageLeft = (New mse_SkinProvider).GetKeyGlowLong(mse_Orientation.mse_LeftImage, _key.keycolor)
                            .keyImageLeft_BW = (New BlackWhiteFilter).MakeGrayscale(CType(.keyImageLeft, Bitmap))
                            .keyImageLeftOriginal = .keyImageLeft


                            .keyImageRight = (New mse_SkinProvider).GetKeyGlowLong(mse_Orientation.mse_RightImage, _key.keycolor)
                            .keyImageRight_BW = (New BlackWhiteFilter).MakeGrayscale(CType(.keyImageRight, Bitmap))
                            .keyImageRightOriginal = .keyImageRight

                            _HighLightedKey.Add(_key)

                        ElseIf .msekeyCode = Keys.Return Then 'TASTO Return

                            'RECTANGLE
                            .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + 7, .keyGlowLeft.Y), New Size(.keyGlowRight.X - .keyGlowLeft.X + 4, _mse_KeyGlow_LongLeft.Height))

                            'IMage
                            .keyImageLeft = (New mse_SkinProvider).GetKeyGlowLong(mse_Orientation.mse_LeftImage, _key.keycolor)
                            .keyImageLeft_BW = (New BlackWhiteFilter).MakeGrayscale(CType(.keyImageLeft, Bitmap))
                            .keyImageLeftOriginal = .keyImageLeft


                            .keyImageRight = (New mse_SkinProvider).GetKeyGlowLong(mse_Orientation.mse_RightImage, _key.keycolor)
                            .keyImageRight_BW = (New BlackWhiteFilter).MakeGrayscale(CType(.keyImageRight, Bitmap))
                            .keyImageRightOriginal = .keyImageRight

                            _HighLightedKey.Add(_key)
                            'aggiungo il return sopra
                            Dim _Keyreturn As New mseKeyboard_Key
                            _Keyreturn.msekeyCode = _key.msekeyCode
                            _Keyreturn.keycolor = _key.keycolor
                            _Keyreturn.keyType = _key.keyType

                            Dim _returns = _mseKeyboardLayouts.Where(Function(q) q.KeyName = _key.msekeyCode).Select(Function(q) q).ToList

                            If _returns.Count > 1 Then
                                Dim _retlayout = _returns(1)

                                _Keyreturn.keyGlowLeft = New Point(_retlayout.KeyGlowLeft, _retlayout.KeyGlowY)
                                _Keyreturn.keyGlowRight = New Point(_retlayout.KeyGlowRight, _retlayout.KeyGlowY)

                                _Keyreturn.keyRectangle = New Rectangle(New Point(_Keyreturn.keyGlowLeft.X + 7, _Keyreturn.keyGlowLeft.Y), New Size(_Keyreturn.keyGlowRight.X - _Keyreturn.keyGlowLeft.X + 4, _mse_KeyGlow_LongLeft.Height))

                                'IMage
                                _Keyreturn.keyImageLeft = (New mse_SkinProvider).GetKeyGlowLong(mse_Orientation.mse_LeftImage, _Keyreturn.keycolor)
                                _Keyreturn.keyImageLeft_BW = (New BlackWhiteFilter).MakeGrayscale(CType(_Keyreturn.keyImageLeft, Bitmap))
                                _Keyreturn.keyImageLeftOriginal = _Keyreturn.keyImageLeft


                                _Keyreturn.keyImageRight = (New mse_SkinProvider).GetKeyGlowLong(mse_Orientation.mse_RightImage, _Keyreturn.keycolor)
                                _Keyreturn.keyImageRight_BW = (New BlackWhiteFilter).MakeGrayscale(CType(_Keyreturn.keyImageRight, Bitmap))
                                _Keyreturn.keyImageRightOriginal = _Keyreturn.keyImageRight
                                _Keyreturn._stateON = ._stateON
                                _HighLightedKey.Add(_Keyreturn)

                            End If


                        ElseIf .msekeyCode = Keys.None Then

                            .keyRectangle = New Rectangle(0, 0, 0, 0)

                            'IMage
                            .keyImageLeft = (New mse_SkinProvider).GetKeyGlowLong(mse_Orientation.mse_LeftImage, _key.keycolor)
                            .keyImageLeft_BW = (New BlackWhiteFilter).MakeGrayscale(CType(.keyImageLeft, Bitmap))
                            .keyImageLeftOriginal = .keyImageLeft


                            .keyImageRight = (New mse_SkinProvider).GetKeyGlowLong(mse_Orientation.mse_RightImage, _key.keycolor)
                            .keyImageRight_BW = (New BlackWhiteFilter).MakeGrayscale(CType(.keyImageRight, Bitmap))
                            .keyImageRightOriginal = .keyImageRight

                            _HighLightedKey.Add(_key)

                        Else

                            'RECTANGLE
                            .keyRectangle = New Rectangle(New Point(.keyGlowLeft.X + 7, .keyGlowLeft.Y), New Size(.keyGlowRight.X - .keyGlowLeft.X + 4, _mse_KeyGlow_Left.Height))

                            'IMage

                            .keyImageLeft = (New mse_SkinProvider).GetKeyGlow(mse_Orientation.mse_LeftImage, _key.keycolor)

                            .keyImageLeft_BW = (New BlackWhiteFilter).MakeGrayscale(CType(.keyImageLeft, Bitmap))
                            .keyImageLeftOriginal = .keyImageLeft

                            .keyImageRight = (New mse_SkinProvider).GetKeyGlow(mse_Orientation.mse_RightImage, _key.keycolor)
                            .keyImageRight_BW = (New BlackWhiteFilter).MakeGrayscale(CType(.keyImageRight, Bitmap))
                            .keyImageRightOriginal = .keyImageRight

                            _HighLightedKey.Add(_key)
                        End If


                    End With

                    Me.Invalidate()

                End If
            End If


        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Dim _property As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each _ctrl As Control In Controls
                Try
                    _property.SetValue(_ctrl, True, Nothing)

                Catch ex As Exception
                End Try
            Next


        Catch ex As Exception

        End Try
    End Sub

    Private Sub Mse_control_Keybinding_action1_Key_Changed(_key As Keys) Handles Mse_control_Keybinding_action1.Key_Changed, Mse_control_Keybinding_debug1.Key_Changed, Mse_control_Keybinding_wasd1.Key_Changed
        Try

            If Not _loading Then

                SaveKeyBinding()

                If Not button_save.Visible Then LoadHighLightedKeys()


            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Mse_control_Keybinding_action1_Capture_Start(ByVal sender As mse_control_keylabel) Handles Mse_control_Keybinding_action1.Capture_Start, Mse_control_Keybinding_debug1.Capture_Start, Mse_control_Keybinding_wasd1.Capture_Start
        Try


        Catch ex As Exception

        End Try
    End Sub

    Private Sub Mse_control_Keybinding_action1_Capture_End(ByVal sender As mse_control_keylabel) Handles Mse_control_Keybinding_action1.Capture_End, Mse_control_Keybinding_debug1.Capture_End, Mse_control_Keybinding_wasd1.Capture_End
        Try
            sender._KeyHighlighted = _HighLightedKey
        Catch ex As Exception

        End Try
    End Sub


    Public Sub SaveKeyBinding()
        Dim _proxy As MseService.WebServiceSoapClient = Nothing
        Try

            _proxy = New MseService.WebServiceSoapClient()

            With Mse_control_Keybinding_action1

                _mseCSGOKeyBinding.Crouch_Color = .crouch_color.numericValue
                _mseCSGOKeyBinding.Crouch_Color_ON = .crouch_color._stateON
                _mseCSGOKeyBinding.Crouch_Key = .crouch_key.key

                _mseCSGOKeyBinding.Reload_Color = .reload_color.numericValue
                _mseCSGOKeyBinding.Reload_Color_ON = .reload_color._stateON
                _mseCSGOKeyBinding.Reload_Key = .reload_key.key

                _mseCSGOKeyBinding.EAction_Color = .actionuse_color.numericValue
                _mseCSGOKeyBinding.EAction_Color_ON = .actionuse_color._stateON
                _mseCSGOKeyBinding.EAction_Key = .actionuse_key.key

                _mseCSGOKeyBinding.ScoreBoard_Color = .scoreboard_color.numericValue
                _mseCSGOKeyBinding.Scoreboard_Color_ON = .scoreboard_color._stateON
                _mseCSGOKeyBinding.ScoreBoard_Key = .scoreboard_key.key

                _mseCSGOKeyBinding.Menu_Color = .menu_color.numericValue
                _mseCSGOKeyBinding.Menu_Color_ON = .menu_color._stateON
                _mseCSGOKeyBinding.Menu_Key = .menu_key.key

                _mseCSGOKeyBinding.Switch_Color = .switch_color.numericValue
                _mseCSGOKeyBinding.Switch_Color_ON = .switch_color._stateON
                _mseCSGOKeyBinding.Switch_Key = .switch_key.key

                _mseCSGOKeyBinding.Walk_Color = .walk_color.numericValue
                _mseCSGOKeyBinding.Walk_Color_ON = .walk_color._stateON
                _mseCSGOKeyBinding.Walk_Key = .walk_key.key

                _mseCSGOKeyBinding.Jump_Color = .jump_color.numericValue
                _mseCSGOKeyBinding.Jump_Color_ON = .jump_color._stateON
                _mseCSGOKeyBinding.Jump_Key = .jump_key.key

            End With


            With Mse_control_Keybinding_debug1

                _mseCSGOKeyBinding.Debug_Color = .open_color.numericValue
                _mseCSGOKeyBinding.Debug_Color_ON = .open_color._stateON
                _mseCSGOKeyBinding.Debug_Key = .open_key.key

                _mseCSGOKeyBinding.Debug_Modifier_Color = .modifier_color.numericValue
                _mseCSGOKeyBinding.Debug_Modifier_Color_ON = .modifier_color._stateON
                _mseCSGOKeyBinding.Debug_Modifier_Key = .modifier_key.key

                _mseCSGOKeyBinding.Debug_Close_Color = .close_color.numericValue
                _mseCSGOKeyBinding.Debug_Close_Color_ON = .close_color._stateON
                _mseCSGOKeyBinding.Debug_Close_Key = .close_key.key

            End With


            With Mse_control_Keybinding_wasd1

                _mseCSGOKeyBinding.Foward_Color = .foward_color.numericValue
                _mseCSGOKeyBinding.Foward_Color_ON = .foward_color._stateON
                _mseCSGOKeyBinding.Foward_Key = .foward_key.key

                _mseCSGOKeyBinding.Backward_Color = .backward_color.numericValue
                _mseCSGOKeyBinding.Backward_Color_ON = .backward_color._stateON
                _mseCSGOKeyBinding.Backward_Key = .backward_key.key

                _mseCSGOKeyBinding.StrafeLeft_Color = .left_color.numericValue
                _mseCSGOKeyBinding.StrafeLeft_Color_ON = .left_color._stateON
                _mseCSGOKeyBinding.StrafeLeft_Key = .left_key.key

                _mseCSGOKeyBinding.StrafeRight_Color = .right_color.numericValue
                _mseCSGOKeyBinding.StrafeRight_Color_ON = .right_color._stateON
                _mseCSGOKeyBinding.StrafeRight_Key = .right_key.key

            End With


            If _proxy.UpdatemseCSGOKeyBinding(CType(Me.ParentForm, mse_Main_1024).clientUser, _mseCSGOKeyBinding) Then
                button_save.Visible = False
            Else
                button_save.Text = "ERROR"
            End If

            _proxy.Close()

        Catch ex As Exception
            If _proxy IsNot Nothing Then _proxy.Abort()

        End Try
    End Sub

    Private Sub control_value_changed(ByVal sender As mse_small_colorpicker) Handles Mse_control_Keybinding_action1.value_changed, Mse_control_Keybinding_debug1.value_changed, Mse_control_Keybinding_wasd1.value_changed
        Try

            If Not _loading Then button_save.Visible = True

        Catch ex As Exception

        End Try
    End Sub

    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Try

            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)


            If button_save.Text.ToUpper = "SAVE" Then


                SaveKeyBinding()

                If Not button_save.Visible Then
                    LoadHighLightedKeys()
                End If


                Me.Mse_control_Keybinding_action1.Left = LeftInitialPosition
                Me.Mse_control_Keybinding_debug1.Left = RightInitialPosition
                Me.Mse_control_Keybinding_wasd1.Left = RightInitialPosition

                PlayAnimationAction()

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub button_save_MouseLeave(sender As Object, e As EventArgs) Handles button_save.MouseLeave
        Try

            button_save.Font = New Drawing.Font(CType(sender, mseLabel).Font.Name, 18)
            button_save.Text = "SAVE"

        Catch ex As Exception

        End Try
    End Sub

    Public Sub PlayAnimationAction()
        Try

            TimerAnimationAction.Interval = 1
            TimerAnimationDebug.Interval = 1
            TimerAnimationWasd.Interval = 1

            _endAnimation1 = False
            _endAnimation2 = False
            _endAnimation3 = False

            _speedAnimation1 = 200
            _speedAnimation2 = 200
            _speedAnimation3 = 200

            TimerAnimationAction.Start()
            TimerAnimationWasd.Start()
            TimerAnimationDebug.Start()

            For Each _control As Control In Mse_control_Keybinding_action1.Controls
                _control.Visible = False
            Next

            For Each _control As Control In Mse_control_Keybinding_wasd1.Controls
                _control.Visible = False
            Next

            For Each _control As Control In Mse_control_Keybinding_debug1.Controls
                _control.Visible = False
            Next

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TimerAnimationAction_Tick(sender As Object, e As EventArgs) Handles TimerAnimationAction.Tick
        Try

            TimerAnimationAction.Stop()

            While (Me.Mse_control_Keybinding_action1.Location.X + _speedAnimation1 > LeftFinalPosition - _speedAnimation1) And _speedAnimation1 <> 1 And Not _endAnimation1
                'locazione corrente + velocità
                'locazione finale - velocità

                _speedAnimation1 \= 2

            End While

            If Me.Mse_control_Keybinding_action1.Location.X + _speedAnimation1 < LeftFinalPosition Then

                Me.Mse_control_Keybinding_action1.Location = New Point((Me.Mse_control_Keybinding_action1.Location.X + _speedAnimation1), Me.Mse_control_Keybinding_action1.Location.Y)

            Else

                For Each _control As Control In Mse_control_Keybinding_action1.Controls
                    _control.Visible = True
                Next

                _endAnimation1 = True

            End If

            If Not _endAnimation1 Then TimerAnimationAction.Start()

        Catch ex As Exception

        End Try
    End Sub

    Private _speedAnimation1 As Integer = 20
    Private _endAnimation1 As Boolean = False

    Private Sub TimerAnimationWasd_Tick(sender As Object, e As EventArgs) Handles TimerAnimationWasd.Tick
        Try

            TimerAnimationWasd.Stop()

            While (Me.Mse_control_Keybinding_wasd1.Left - _speedAnimation3 < RightFinalPosition + _speedAnimation3) And _speedAnimation3 <> 1 And Not _endAnimation3
                'locazione corrente + velocità
                'locazione finale - velocità

                _speedAnimation3 \= 2

            End While

            If Me.Mse_control_Keybinding_wasd1.Left - _speedAnimation3 > RightFinalPosition Then

                Me.Mse_control_Keybinding_wasd1.Location = New Point((Me.Mse_control_Keybinding_wasd1.Location.X - _speedAnimation3), Me.Mse_control_Keybinding_wasd1.Location.Y)

            Else

                For Each _control As Control In Mse_control_Keybinding_wasd1.Controls
                    _control.Visible = True
                Next

                _endAnimation3 = True

            End If

            If Not _endAnimation3 Then TimerAnimationWasd.Start()

        Catch ex As Exception

        End Try
    End Sub

    Private _speedAnimation3 As Integer = 20
    Private _endAnimation3 As Boolean = False

    Private Sub TimerAnimationDebug_Tick(sender As Object, e As EventArgs) Handles TimerAnimationDebug.Tick
        Try

            TimerAnimationDebug.Stop()

            While (Me.Mse_control_Keybinding_debug1.Left - _speedAnimation2 < RightFinalPosition + _speedAnimation2) And _speedAnimation2 <> 1 And Not _endAnimation2
                'locazione corrente + velocità
                'locazione finale - velocità

                _speedAnimation2 \= 2

            End While

            If Me.Mse_control_Keybinding_debug1.Left - _speedAnimation2 > RightFinalPosition Then

                Me.Mse_control_Keybinding_debug1.Location = New Point((Me.Mse_control_Keybinding_debug1.Location.X - _speedAnimation2), Me.Mse_control_Keybinding_debug1.Location.Y)

            Else

                For Each _control As Control In Mse_control_Keybinding_debug1.Controls
                    _control.Visible = True
                Next

                _endAnimation2 = True

            End If

            If Not _endAnimation2 Then TimerAnimationDebug.Start()

        Catch ex As Exception

        End Try
    End Sub

    Private _speedAnimation2 As Integer = 20
    Private _endAnimation2 As Boolean = False

    Private Sub button_save_MouseEnter(sender As Object, e As EventArgs) Handles button_save.MouseEnter
        Try

            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            End If


        Catch ex As Exception

        End Try
    End Sub
End Class
