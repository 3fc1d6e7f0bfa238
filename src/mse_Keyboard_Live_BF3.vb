''' <summary>
''' The key window of the BF3 live window: its on-screen keyboard shows the keys the live window
''' answers to (class and loadout keys, weapon slots, sub-macros, the user's macro keys) in their
''' colours, the running loadout's key pulsing. The live window sets the DTO fields and the
''' keyboard's user, then calls InitClientValues; SetLoadoutKey moves the pulse.
''' </summary>
Public Class mse_Keyboard_Live_BF3

    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    Public _mse_TopRight_CornerShadow As Image = Nothing
    Public _mse_TopLeft_CornerShadow As Image = Nothing
    Public _mse_BottomRight_CornerShadow As Image = Nothing
    Public _mse_BottomLeft_CornerShadow As Image = Nothing

    Public _selectedKey As Keys
    Public _selectedLoadout As MseService.mseBF3MacroDto
    Public _loadoutmacros As List(Of MseService.mseBF3MacroDto)
    Public _mseBF3Profiles As MseService.ArrayOfMseBF3ProfileDto
    Public _mseBF3KeyBinding As MseService.mseBF3KeyBindingDto
    Public _mseBF3UserOptions As MseService.mseBF3UserOptionDto
    Public _mseBF3AutoSpotMacro As MseService.mseBF3AutoSpotMacroDto
    Public _mseBF3ReviveMacro As MseService.mseBF3ReviveMacroDto
    Public _mseBF3TurnMacro As MseService.mseBF3TurnMacroDto

    Private _mse_control_Background As Image = Nothing
    Private _cornerSize As Integer = 28
    Private _cornerShadowSize As Integer = 35

    Dim drag As Boolean
    Dim mousex, mousey As Integer

    Public Sub New()
        InitializeComponent()
        Me.Text = mse_DogWatch.RandomString(New System.Random().Next(10), "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789abcdefghijklmnopqrstuvwxyz")
        Me.Mse_control_Keyboard1._mousemove = False
    End Sub

    ''' <summary>
    ''' Loads the background and puts the keys on the keyboard, in the order the live window lights
    ''' them, then pulses the running loadout's key.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            Dim _skinP As New mse_SkinProvider
            _mse_control_Background = _skinP.GetBackGround(mse_BackGround.DarkArmor)
            _skinP.Dispose()

            With Mse_control_Keyboard1
                .skinLightColor = ._clientUser.mseUserSettings(0).Skin_LightColor
                .InitClientValues()
                For Each _profile In _mseBF3Profiles
                    AddKey(_profile, "Class", enumTypeKey.loadout)
                Next
                For Each _macro In _loadoutmacros
                    AddKey(_macro.Loadout_Key, _macro.Loadout_Primary_Color, _macro.Loadout_Primary_Color_ON, enumTypeKey.macro)
                Next
                For Each _slot In {"Primary", "Secondary", "GadgetOne", "GadgetTwo", "Grenade", "Knife", "Reload"}
                    AddKey(_mseBF3KeyBinding, _slot, enumTypeKey.ski)
                Next
                AddKey(_mseBF3AutoSpotMacro, "AutoSpot", enumTypeKey.submacro)
                AddKey(_mseBF3ReviveMacro, "Revive", enumTypeKey.submacro)
                AddKey(_mseBF3TurnMacro, "Turn", enumTypeKey.submacro)
                For Each _option In {"Macro_OneKeyStart", "Keyboard_FireButton", "Macro_Aim", "Macro_Normal", "Macro_NormalBurst", "Macro_Autoburst1", "Macro_Autoburst2", "Macro_Expert"}
                    AddKey(_mseBF3UserOptions, _option, enumTypeKey.action)
                Next
                .PlayAnimationShowKeys()
            End With
            SetLoadoutKey(_selectedKey)
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A key of a DTO by its name: name_Key in the colour name_Color, lit when name_Color_ON.
    ''' </summary>
    Private Sub AddKey(ByVal _dto As Object, ByVal _name As String, ByVal _type As enumTypeKey)
        AddKey(mse_core_LiveMacros.Setting(_dto, _name & "_Key"), mse_core_LiveMacros.Setting(_dto, _name & "_Color"),
               mse_core_LiveMacros.Setting(_dto, _name & "_Color_ON"), _type)
    End Sub

    Private Sub AddKey(ByVal _code As Integer, ByVal _color As Integer, ByVal _on As Boolean, ByVal _type As enumTypeKey)
        Mse_control_Keyboard1.AddHighLightedKey(New mseKeyboard_Key With {.msekeyCode = _code, .keycolor = _color, ._stateON = _on, .keyType = _type})
    End Sub

    ''' <summary>
    ''' The running loadout's key pulses (none when no loadout has this key).
    ''' </summary>
    Public Sub SetLoadoutKey(ByVal _key As Keys)
        Try
            _selectedKey = _key
            Mse_control_Keyboard1._selectedKey = _key
            Mse_control_Keyboard1.PulseKey(Mse_control_Keyboard1.HighLightedKey.FirstOrDefault(Function(k) k.msekeyCode = _key And k.keyType = enumTypeKey.macro))
        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Dim r As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            With e.Graphics
                .DrawImage(_mse_control_Background, r)
                .DrawImage(_mse_TopLeft_CornerShadow, r.Left, r.Top, _cornerShadowSize, _cornerShadowSize)
                .DrawImage(_mse_TopRight_CornerShadow, r.Right - _cornerShadowSize, r.Top, _cornerShadowSize, _cornerShadowSize)
                .DrawImage(_mse_BottomLeft_CornerShadow, r.Left, r.Bottom - _cornerShadowSize, _cornerShadowSize, _cornerShadowSize)
                .DrawImage(_mse_BottomRight_CornerShadow, r.Right - _cornerShadowSize, r.Bottom - _cornerShadowSize, _cornerShadowSize, _cornerShadowSize)
                .DrawImage(_mse_TopLeft_Corner, r.Left, r.Top, _cornerSize, _cornerSize)
                .DrawImage(_mse_TopRight_Corner, r.Right - _cornerSize, r.Top, _cornerSize, _cornerSize)
                .DrawImage(_mse_BottomLeft_Corner, r.Left, r.Bottom - _cornerSize, _cornerSize, _cornerSize)
                .DrawImage(_mse_BottomRight_Corner, r.Right - _cornerSize, r.Bottom - _cornerSize, _cornerSize, _cornerSize)
            End With
        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    Private Sub Form_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    Private Sub Form_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If drag Then
            Me.Top = MousePosition.Y - mousey
            Me.Left = MousePosition.X - mousex
        End If
    End Sub

    Private Sub Form_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        drag = False
    End Sub

    Private Sub Mse_control_CloseButton1_ImageButton_Click(sender As Object, e As EventArgs) Handles Mse_control_CloseButton1.ImageButton_Click
        Me.Close()
    End Sub

End Class
