Imports Mse_LocalDB

''' <summary>
''' The key window the CSGO live window opens over its keyboard picture: the on-screen keyboard
''' with every key the user bound for CSGO in its colour, the active loadout's key pulsing. The
''' live window copies its data and corners in, becomes the Owner and calls InitClientValues; it
''' moves the pulse with SetLoadoutKey when the loadout changes.
''' </summary>
Public Class mse_Keyboard_Live_CSGO
    Inherits System.Windows.Forms.Form

    Public _mse_TopRight_Corner, _mse_TopLeft_Corner, _mse_BottomRight_Corner, _mse_BottomLeft_Corner As Image
    Public _mse_TopRight_CornerShadow, _mse_TopLeft_CornerShadow, _mse_BottomRight_CornerShadow, _mse_BottomLeft_CornerShadow As Image

    Public _selectedKey As Keys
    Public _selectedLoadout As MseService.mseCSGOMacroDto
    Public _loadoutmacros As List(Of MseService.mseCSGOMacroDto)
    Public _mseCSGOClasses As MseService.ArrayOfMseCSGOClassDto
    Public _mseCSGOProfiles As MseService.ArrayOfMseCSGOProfileDto
    Public _mseCSGOKeyBinding As MseService.mseCSGOKeyBindingDto
    Public _mseCSGOUserOptions As MseService.mseCSGOUserOptionDto
    Public _mseCSGOBunnyHop As MseService.mseCSGOBunnyHopDto
    Public _mseCSGOTurnMacro As MseService.mseCSGOTurnMacroDto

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
        Name = "mse_Keyboard_Live_CSGO"
        Text = mse_DogWatch.RandomString(New Random().Next(10), "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789abcdefghijklmnopqrstuvwxyz")
    End Sub

    ''' <summary>
    ''' The live window's skin, the user's keys on the keyboard (the class keys of every profile and
    ''' the active class's loadout keys among them) and the pulse on the active loadout's key.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            Dim _skin As New mse_SkinProvider
            _mse_control_Background = _skin.GetBackGround(mse_BackGround.DarkArmor)
            _skin.Dispose()
            Dim _live As mse_main_Live_CSGO = CType(Owner, mse_main_Live_CSGO)
            Mse_control_CloseButton1.mse_skin_type = _live.mse_skin_type
            Mse_control_CloseButton1.mse_skin_subscription = _live.mse_skin_subscription
            Mse_control_CloseButton1.mse_skin_Custom = _live.mse_skin_Custom
            Mse_control_CloseButton1.mse_light_color = _live.mse_light_color
            Mse_control_Keyboard1.skinLightColor = _live.mse_light_color

            Mse_control_Keyboard1.InitClientValues()
            mse_main_Configure_CSGO.AddHighLightedKeys(Mse_control_Keyboard1, _mseCSGOProfiles, _loadoutmacros, _mseCSGOKeyBinding, _mseCSGOUserOptions, _mseCSGOBunnyHop, _mseCSGOTurnMacro)
            Mse_control_Keyboard1.PlayAnimationShowKeys()
            SetLoadoutKey(_selectedKey)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The pulse moves to the key of the loadout now active.</summary>
    Public Sub SetLoadoutKey(ByVal _key As Keys)
        Try
            _selectedKey = _key
            Mse_control_Keyboard1._selectedKey = _key
            Mse_control_Keyboard1.PulseKey(Mse_control_Keyboard1.HighLightedKey.FirstOrDefault(Function(k) k.msekeyCode = _key And k.keyType = enumTypeKey.macro))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The background, the corner shadows and the corners over them.</summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            e.Graphics.DrawImage(_mse_control_Background, 0, 0, Width, Height)
            DrawCorners(e.Graphics, 35, _mse_TopLeft_CornerShadow, _mse_TopRight_CornerShadow, _mse_BottomLeft_CornerShadow, _mse_BottomRight_CornerShadow)
            DrawCorners(e.Graphics, 28, _mse_TopLeft_Corner, _mse_TopRight_Corner, _mse_BottomLeft_Corner, _mse_BottomRight_Corner)
        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    Private Sub DrawCorners(ByVal g As Graphics, ByVal size As Integer, ByVal topLeft As Image, ByVal topRight As Image, ByVal bottomLeft As Image, ByVal bottomRight As Image)
        g.DrawImage(topLeft, 0, 0, size, size)
        g.DrawImage(topRight, Width - size, 0, size, size)
        g.DrawImage(bottomLeft, 0, Height - size, size, size)
        g.DrawImage(bottomRight, Width - size, Height - size, size, size)
    End Sub

    Private Sub Mse_control_CloseButton1_ImageButton_Click(sender As Object, e As EventArgs) Handles Mse_control_CloseButton1.ImageButton_Click
        Try
            Close()
        Catch ex As Exception
        End Try
    End Sub

End Class
