Imports Mse_LocalDB

''' <summary>
''' The key window of the PUBG live window: the on-screen keyboard with every key the user bound
''' for PUBG (class, loadout, movement, slot, sub-macro, action and debug keys) in its colour, the
''' active loadout's key pulsing. The live window copies its DTOs and corners in, sets itself as
''' Owner and calls InitClientValues; it moves the pulse with SetLoadoutKey.
''' </summary>
Public Class mse_Keyboard_Live_PUBG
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
    Public _selectedLoadout As MseService.msePUBGMacroDto
    Public _loadoutmacros As List(Of MseService.msePUBGMacroDto)
    Public _msePUBGClasses As MseService.ArrayOfMsePUBGClassDto
    Public _msePUBGProfiles As MseService.ArrayOfMsePUBGProfileDto
    Public _msePUBGKeyBinding As MseService.msePUBGKeyBindingDto
    Public _msePUBGUserOptions As MseService.msePUBGUserOptionDto
    Public _msePUBGBunnyHop As MseService.msePUBGBunnyHopDto
    Public _msePUBGTurnMacro As MseService.msePUBGTurnMacroDto

    Friend WithEvents Mse_control_Keyboard1 As New mse_control_Keyboard With {.Location = New Point(30, 33), .Size = New Size(600, 269),
                                                                              .LayoutKeyboard = Keyboard_Layout.UK, .Manufacturer = "Generic", ._mousemove = True}
    Friend WithEvents Mse_control_CloseButton1 As New mse_control_CloseButton With {.Location = New Point(631, 3), .Size = New Size(28, 28), .Cursor = Cursors.Hand,
                                                                                   .PressedButton = True, .ShadowEnabled = True, .ShadowIntensity = 3}
    Private _mse_control_Background As Image

    Public Sub New()
        Controls.AddRange({Mse_control_Keyboard1, Mse_control_CloseButton1})
        ClientSize = New Size(660, 360)
        BackColor = SystemColors.ControlDarkDark
        DoubleBuffered = True
        FormBorderStyle = FormBorderStyle.None
        ShowInTaskbar = False
        StartPosition = FormStartPosition.Manual
        Name = "mse_Keyboard_Live_PUBG"
        Text = mse_DogWatch.RandomString(New System.Random().Next(10), "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789abcdefghijklmnopqrstuvwxyz")
    End Sub

    ''' <summary>
    ''' The skin of the live window (Owner), the user's keys on the keyboard and the pulse on the
    ''' active loadout's key.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            Dim _skinP As New mse_SkinProvider
            _mse_control_Background = _skinP.GetBackGround(mse_BackGround.DarkArmor)
            _skinP.Dispose()

            Dim _live As mse_main_Live_PUBG = DirectCast(Owner, mse_main_Live_PUBG)
            With Mse_control_CloseButton1
                .mse_skin_type = _live.mse_skin_type
                .mse_skin_subscription = _live.mse_skin_subscription
                .mse_skin_Custom = _live.mse_skin_Custom
                .mse_light_color = _live.mse_light_color
            End With
            Mse_control_Keyboard1.skinLightColor = _live.mse_light_color
            Mse_control_Keyboard1.InitClientValues()
            mse_main_Configure_PUBG.AddHighLightedKeys(Mse_control_Keyboard1, _msePUBGProfiles, _loadoutmacros, _msePUBGKeyBinding, _msePUBGUserOptions, _msePUBGBunnyHop, _msePUBGTurnMacro)
            Mse_control_Keyboard1.PlayAnimationShowKeys()
            SetLoadoutKey(_selectedKey)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Pulses the key of the loadout now active instead of the one before.
    ''' </summary>
    Public Sub SetLoadoutKey(ByVal _key As Keys)
        Try
            With Mse_control_Keyboard1
                _selectedKey = _key
                ._selectedKey = _key
                .PulseKey(.HighLightedKey.FirstOrDefault(Function(k) k.msekeyCode = _key And k.keyType = enumTypeKey.macro))
            End With
        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Dim r As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            e.Graphics.DrawImage(_mse_control_Background, r)
            For Each _corner In {(_mse_TopLeft_CornerShadow, _mse_TopLeft_Corner, 0, 0), (_mse_TopRight_CornerShadow, _mse_TopRight_Corner, 1, 0),
                                 (_mse_BottomLeft_CornerShadow, _mse_BottomLeft_Corner, 0, 1), (_mse_BottomRight_CornerShadow, _mse_BottomRight_Corner, 1, 1)}
                e.Graphics.DrawImage(_corner.Item1, _corner.Item3 * (r.Width - 35), _corner.Item4 * (r.Height - 35), 35, 35)
                e.Graphics.DrawImage(_corner.Item2, _corner.Item3 * (r.Width - 28), _corner.Item4 * (r.Height - 28), 28, 28)
            Next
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
