Imports Mse_LocalDB

''' <summary>
''' The key window of the BF4 live window: the on-screen keyboard with every key the user bound
''' for BF4 (class, loadout, movement, slot, sub-macro, action and debug keys) in its colour, the
''' active loadout's key pulsing. The live window copies its DTOs and corners in, sets itself as
''' Owner and calls InitClientValues; it moves the pulse with SetLoadoutKey.
''' </summary>
Public Class mse_Keyboard_Live_BF4
    Inherits System.Windows.Forms.Form

    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    Public _mse_TopRight_CornerShadow As Image = Nothing
    Public _mse_TopLeft_CornerShadow As Image = Nothing
    Public _mse_BottomRight_CornerShadow As Image = Nothing
    Public _mse_BottomLeft_CornerShadow As Image = Nothing

    Public _selectedKey As Keys
    Public _selectedLoadout As MseService.mseBF4MacroDto
    Public _loadoutmacros As List(Of MseService.mseBF4MacroDto)
    Public _mseBF4Classes As MseService.ArrayOfMseBF4ClassDto
    Public _mseBF4Profiles As MseService.ArrayOfMseBF4ProfileDto
    Public _mseBF4KeyBinding As MseService.mseBF4KeyBindingDto
    Public _mseBF4UserOptions As MseService.mseBF4UserOptionDto
    Public _mseBF4AutoSpotMacro As MseService.mseBF4AutoSpotMacroDto
    Public _mseBF4ReviveMacro As MseService.mseBF4ReviveMacroDto
    Public _mseBF4TurnMacro As MseService.mseBF4TurnMacroDto

    Friend WithEvents Mse_control_Keyboard1 As New mse_control_Keyboard
    Friend WithEvents Mse_control_CloseButton1 As New mse_control_CloseButton
    Private _mse_control_Background As Image
    Private _cornerSize As Integer = 28
    Private _cornerShadowSize As Integer = 35

    Public Sub New()
        With Mse_control_Keyboard1
            .Location = New Point(30, 33)
            .Size = New Size(600, 269)
            .LayoutKeyboard = Keyboard_Layout.UK
            .Manufacturer = "Generic"
            ._mousemove = True
        End With
        With Mse_control_CloseButton1
            .Location = New Point(631, 3)
            .Size = New Size(28, 28)
            .Cursor = Cursors.Hand
            .PressedButton = True
            .ShadowEnabled = True
            .ShadowIntensity = 3
        End With
        Controls.AddRange({Mse_control_Keyboard1, Mse_control_CloseButton1})
        ClientSize = New Size(660, 360)
        BackColor = SystemColors.ControlDarkDark
        DoubleBuffered = True
        FormBorderStyle = FormBorderStyle.None
        ShowInTaskbar = False
        StartPosition = FormStartPosition.Manual
        Name = "mse_Keyboard_Live_BF4"
        Text = mse_DogWatch.RandomString(New System.Random().Next(10), "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789abcdefghijklmnopqrstuvwxyz")
    End Sub

    ''' <summary>
    ''' The skin from the live window (Owner), the user's keys on the keyboard and the pulse on the
    ''' active loadout's key.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            Dim _skinP As New mse_SkinProvider
            _mse_control_Background = _skinP.GetBackGround(mse_BackGround.DarkArmor)
            _skinP.Dispose()

            Dim _live As mse_main_Live_BF4 = DirectCast(Owner, mse_main_Live_BF4)
            With Mse_control_CloseButton1
                .mse_skin_type = _live.mse_skin_type
                .mse_skin_subscription = _live.mse_skin_subscription
                .mse_skin_Custom = _live.mse_skin_Custom
                .mse_light_color = _live.mse_light_color
            End With
            Mse_control_Keyboard1.skinLightColor = _live.mse_light_color

            Mse_control_Keyboard1.InitClientValues()
            mse_main_Configure_BF4.AddHighLightedKeys(Mse_control_Keyboard1, _mseBF4Profiles, _loadoutmacros, _mseBF4KeyBinding, _mseBF4UserOptions,
                                                      _mseBF4AutoSpotMacro, _mseBF4ReviveMacro, _mseBF4TurnMacro)
            Mse_control_Keyboard1.PlayAnimationShowKeys()
            SetLoadoutKey(_selectedKey)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Pulses the key of the loadout now active.
    ''' </summary>
    Public Sub SetLoadoutKey(ByVal _key As Keys)
        Try
            _selectedKey = _key
            Mse_control_Keyboard1._selectedKey = _key
            Mse_control_Keyboard1.PulseKey((From k In Mse_control_Keyboard1.HighLightedKey Where k.msekeyCode = _key And k.keyType = enumTypeKey.macro).FirstOrDefault)
        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Dim G As Graphics = e.Graphics
            Dim r As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            G.DrawImage(_mse_control_Background, r)
            G.DrawImage(_mse_TopLeft_CornerShadow, r.Left, r.Top, _cornerShadowSize, _cornerShadowSize)
            G.DrawImage(_mse_TopRight_CornerShadow, r.Right - _cornerShadowSize, r.Top, _cornerShadowSize, _cornerShadowSize)
            G.DrawImage(_mse_BottomLeft_CornerShadow, r.Left, r.Bottom - _cornerShadowSize, _cornerShadowSize, _cornerShadowSize)
            G.DrawImage(_mse_BottomRight_CornerShadow, r.Right - _cornerShadowSize, r.Bottom - _cornerShadowSize, _cornerShadowSize, _cornerShadowSize)
            G.DrawImage(_mse_TopLeft_Corner, r.Left, r.Top, _cornerSize, _cornerSize)
            G.DrawImage(_mse_TopRight_Corner, r.Right - _cornerSize, r.Top, _cornerSize, _cornerSize)
            G.DrawImage(_mse_BottomLeft_Corner, r.Left, r.Bottom - _cornerSize, _cornerSize, _cornerSize)
            G.DrawImage(_mse_BottomRight_Corner, r.Right - _cornerSize, r.Bottom - _cornerSize, _cornerSize, _cornerSize)
        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    Private Sub Mse_control_CloseButton1_ImageButton_Click(sender As Object, e As EventArgs) Handles Mse_control_CloseButton1.ImageButton_Click
        Try
            Close()
        Catch ex As Exception
        End Try
    End Sub

End Class
