''' <summary>
''' What the key windows of the five live windows share: the on-screen keyboard with the keys the
''' user bound for the game (each game's window puts them on in AddKeys) in their colours, the
''' active loadout's key pulsing, over the skin's background with the live window's corners. The
''' live window copies its DTOs and corners in, sets itself as Owner and calls InitClientValues;
''' it moves the pulse with SetLoadoutKey.
''' </summary>
Public MustInherit Class mse_Keyboard_Live
    Inherits System.Windows.Forms.Form

    Public _mse_TopRight_Corner, _mse_TopLeft_Corner, _mse_BottomRight_Corner, _mse_BottomLeft_Corner As Image
    Public _mse_TopRight_CornerShadow, _mse_TopLeft_CornerShadow, _mse_BottomRight_CornerShadow, _mse_BottomLeft_CornerShadow As Image
    Public _selectedKey As Keys

    Friend WithEvents Mse_control_Keyboard1 As New mse_control_Keyboard With {.Location = New Point(30, 33), .Size = New Size(600, 269),
                                                                           .LayoutKeyboard = Keyboard_Layout.UK, .Manufacturer = "Generic"}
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
        Name = [GetType]().Name
        Text = Mse_LocalDB.mse_DogWatch.RandomString(New Random().Next(10), "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789abcdefghijklmnopqrstuvwxyz")
    End Sub

    ''' <summary>The skin and light colour of the live window (Owner), the user's keys, and the pulse on the loadout key.</summary>
    Public Sub InitClientValues()
        Try
            Dim skin As New Mse_LocalDB.mse_SkinProvider
            _mse_control_Background = skin.GetBackGround(Mse_LocalDB.mse_BackGround.DarkArmor)
            skin.Dispose()

            Dim live As mse_interface_common_form = DirectCast(Owner, mse_interface_common_form)
            With Mse_control_CloseButton1
                .mse_skin_type = live.mse_skin_type
                .mse_skin_subscription = live.mse_skin_subscription
                .mse_skin_Custom = live.mse_skin_Custom
                .mse_light_color = live.mse_light_color
            End With
            Mse_control_Keyboard1.skinLightColor = live.mse_light_color
            Mse_control_Keyboard1.InitClientValues()
            AddKeys()
            Mse_control_Keyboard1.PlayAnimationShowKeys()
            SetLoadoutKey(_selectedKey)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Puts the keys the user bound for the game on Mse_control_Keyboard1.</summary>
    Protected MustOverride Sub AddKeys()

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
                For Each pass In {(Size:=35, Images:=New Image() {_mse_TopLeft_CornerShadow, _mse_TopRight_CornerShadow, _mse_BottomLeft_CornerShadow, _mse_BottomRight_CornerShadow}),
                                  (Size:=28, Images:=New Image() {_mse_TopLeft_Corner, _mse_TopRight_Corner, _mse_BottomLeft_Corner, _mse_BottomRight_Corner})}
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
