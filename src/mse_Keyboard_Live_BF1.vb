''' <summary>
''' The key window of the BF1 live window: the on-screen keyboard with every key the user bound for
''' BF1 (class, loadout, movement, slot, sub-macro, action and debug keys) in its colour, and the key
''' of the loadout in use pulsing. The live window copies its DTOs and corners in, sets itself as
''' Owner and calls InitClientValues; SetLoadoutKey moves the pulse.
''' </summary>
Public Class mse_Keyboard_Live_BF1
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
    Public _selectedLoadout As MseService.mseBF1MacroDto
    Public _loadoutmacros As List(Of MseService.mseBF1MacroDto)
    Public _mseBF1Classes As MseService.ArrayOfMseBF1ClassDto
    Public _mseBF1Profiles As MseService.ArrayOfMseBF1ProfileDto
    Public _mseBF1KeyBinding As MseService.mseBF1KeyBindingDto
    Public _mseBF1UserOptions As MseService.mseBF1UserOptionDto
    Public _mseBF1AutoSpotMacro As MseService.mseBF1AutoSpotMacroDto
    Public _mseBF1ReviveMacro As MseService.mseBF1ReviveMacroDto
    Public _mseBF1TurnMacro As MseService.mseBF1TurnMacroDto

    Friend WithEvents Mse_control_Keyboard1 As New mse_control_Keyboard
    Friend WithEvents Mse_control_CloseButton1 As New mse_control_CloseButton
    Private _mse_control_Background As Image
    Private ReadOnly _cornerSize As Integer = 28
    Private ReadOnly _cornerShadowSize As Integer = 35

    Public Sub New()
        With Mse_control_Keyboard1
            .SetBounds(30, 33, 600, 269)
            .LayoutKeyboard = Keyboard_Layout.UK
            .Manufacturer = "Generic"
        End With
        With Mse_control_CloseButton1
            .SetBounds(631, 3, 28, 28)
            .Cursor = Cursors.Hand
            .PressedButton = True
            .ShadowEnabled = True
            .ShadowIntensity = 3
        End With
        Controls.AddRange(New Control() {Mse_control_Keyboard1, Mse_control_CloseButton1})
        ClientSize = New Size(660, 360)
        BackColor = SystemColors.ControlDarkDark
        DoubleBuffered = True
        FormBorderStyle = FormBorderStyle.None
        ShowInTaskbar = False
        StartPosition = FormStartPosition.Manual
        Name = "mse_Keyboard_Live_BF1"
        Text = Mse_LocalDB.mse_DogWatch.RandomString(New Random().Next(10), "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789abcdefghijklmnopqrstuvwxyz")
    End Sub

    ''' <summary>The skin and light colour of the live window (Owner), the user's keys, and the pulse on the loadout key.</summary>
    Public Sub InitClientValues()
        Try
            Dim skin As New Mse_LocalDB.mse_SkinProvider
            _mse_control_Background = skin.GetBackGround(Mse_LocalDB.mse_BackGround.DarkArmor)
            skin.Dispose()

            Dim live As mse_main_Live_BF1 = DirectCast(Owner, mse_main_Live_BF1)
            With Mse_control_CloseButton1
                .mse_skin_type = live.mse_skin_type
                .mse_skin_subscription = live.mse_skin_subscription
                .mse_skin_Custom = live.mse_skin_Custom
                .mse_light_color = live.mse_light_color
            End With
            Mse_control_Keyboard1.skinLightColor = live.mse_light_color
            Mse_control_Keyboard1.InitClientValues()
            mse_main_Configure_BF1.AddHighLightedKeys(Mse_control_Keyboard1, _mseBF1Profiles, _loadoutmacros, _mseBF1KeyBinding, _mseBF1UserOptions,
                                                      _mseBF1AutoSpotMacro, _mseBF1ReviveMacro, _mseBF1TurnMacro)
            Mse_control_Keyboard1.PlayAnimationShowKeys()
            SetLoadoutKey(_selectedKey)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Pulses the key of the loadout now in use.</summary>
    Public Sub SetLoadoutKey(ByVal _key As Keys)
        Try
            _selectedKey = _key
            Mse_control_Keyboard1._selectedKey = _key
            Mse_control_Keyboard1.PulseKey(Mse_control_Keyboard1.HighLightedKey.FirstOrDefault(Function(k) k.msekeyCode = _key AndAlso k.keyType = enumTypeKey.macro))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The background at its own size, then the corner shadows and the corners over it.</summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Dim r As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            With e.Graphics
                .DrawImage(_mse_control_Background, r)
                For Each pass In {(Size:=_cornerShadowSize, Images:=New Image() {_mse_TopLeft_CornerShadow, _mse_TopRight_CornerShadow, _mse_BottomLeft_CornerShadow, _mse_BottomRight_CornerShadow}),
                                  (Size:=_cornerSize, Images:=New Image() {_mse_TopLeft_Corner, _mse_TopRight_Corner, _mse_BottomLeft_Corner, _mse_BottomRight_Corner})}
                    .DrawImage(pass.Images(0), r.Left, r.Top, pass.Size, pass.Size)
                    .DrawImage(pass.Images(1), r.Right - pass.Size, r.Top, pass.Size, pass.Size)
                    .DrawImage(pass.Images(2), r.Left, r.Bottom - pass.Size, pass.Size, pass.Size)
                    .DrawImage(pass.Images(3), r.Right - pass.Size, r.Bottom - pass.Size, pass.Size, pass.Size)
                Next
            End With
        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    Private Sub Mse_control_CloseButton1_ImageButton_Click(sender As Object, e As EventArgs) Handles Mse_control_CloseButton1.ImageButton_Click
        Close()
    End Sub

End Class
