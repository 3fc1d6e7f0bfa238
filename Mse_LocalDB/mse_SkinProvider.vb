Namespace Mse_LocalDB

    ' The skin images the program paints, and the colour of a hue. The skin art is missing: every
    ' image is a blank placeholder of the size its caller paints it, transparent, or flat in the light
    ' colour where the member takes a hue. A hue is the stored light colour; the program shows it
    ' 180 degrees on around the wheel (ColorFromHSV(hue + 180, 1, 1)), and so do the images.
    Public Class mse_SkinProvider
        Implements IDisposable

        ' The sizes the images are painted at: the designer sizes of the controls and windows.
        Private Shared ReadOnly MainWindow As New Size(1024, 768)
        Private Shared ReadOnly LiveWindow As New Size(360, 360)
        Private Shared ReadOnly Panel As New Size(425, 250)
        Private Shared ReadOnly Selector As New Size(200, 130)
        Private Shared ReadOnly Loadout As New Size(160, 110)
        Private Shared ReadOnly SelectedLoadout As New Size(285, 130)
        Private Shared ReadOnly SelectedClass As New Size(285, 170)
        Private Shared ReadOnly Classes As New Size(185, 230)
        Private Shared ReadOnly Action As New Size(400, 500)
        Private Shared ReadOnly Wasd As New Size(400, 200)
        Private Shared ReadOnly AimMode As New Size(200, 190)
        Private Shared ReadOnly NormalMacro As New Size(200, 240)
        Private Shared ReadOnly Graph As New Size(200, 300)
        Private Shared ReadOnly Anchor As New Size(450, 300)
        Private Shared ReadOnly Login As New Size(269, 175)
        Private Shared ReadOnly Keyboard As New Size(660, 360)
        Private Shared ReadOnly Monitors As New Size(501, 186)
        Private Shared ReadOnly Button As New Size(35, 35)
        Private Shared ReadOnly Arrow As New Size(48, 48)
        Private Shared ReadOnly Corner As New Size(20, 20)
        Private Shared ReadOnly KeyGlow As New Size(10, 30)
        Private Shared ReadOnly KeyGlowLong As New Size(10, 62)
        Private Shared ReadOnly Cover As New Size(100, 150)
        Private Shared ReadOnly CoverShadow As New Size(126, 176)
        Private Shared ReadOnly Palette As New Size(600, 150)
        Private Shared ReadOnly SkinTile As New Size(90, 30)
        Private Shared ReadOnly SkinTitle As New Size(80, 18)

        ' A skin (a preset or a tile of the custom palette) picks the art; the placeholders are the
        ' same for every skin.
        Public Sub New()
        End Sub

        Public Sub New(subscription As mse_Skin_Subscription)
        End Sub

        Public Sub New(subscription As Integer)
        End Sub

        Public Sub New(custom As Point)
        End Sub

        ' hue in degrees (any value, taken round the wheel), saturation and value from 0 to 1.
        Public Function ColorFromHSV(hue As Double, saturation As Double, value As Double) As Color
            Dim h = (((hue Mod 360) + 360) Mod 360) / 60
            Dim sector = Math.Floor(h)
            Dim f = h - sector
            Dim v = value * 255
            Dim p = v * (1 - saturation)
            Dim q = v * (1 - f * saturation)
            Dim t = v * (1 - (1 - f) * saturation)
            Select Case sector
                Case 0 : Return Color.FromArgb(CInt(v), CInt(t), CInt(p))
                Case 1 : Return Color.FromArgb(CInt(q), CInt(v), CInt(p))
                Case 2 : Return Color.FromArgb(CInt(p), CInt(v), CInt(t))
                Case 3 : Return Color.FromArgb(CInt(p), CInt(q), CInt(v))
                Case 4 : Return Color.FromArgb(CInt(t), CInt(p), CInt(v))
                Case Else : Return Color.FromArgb(CInt(v), CInt(p), CInt(q))
            End Select
        End Function

        ' A blank bitmap of the given size, filled with fill (transparent when none is given).
        Private Shared Function Plain(size As Size, Optional fill As Color = Nothing) As Bitmap
            Dim image As New Bitmap(size.Width, size.Height, PixelFormat.Format32bppArgb)
            Using g = Graphics.FromImage(image)
                g.Clear(fill)
            End Using
            Return image
        End Function

        ' The same, flat in the colour the program shows for hue.
        Private Function Lit(size As Size, hue As Integer) As Bitmap
            Return Plain(size, ColorFromHSV(hue + 180, 1, 1))
        End Function

        ' A bar along one side of a window: down the left or right side, else across it.
        Private Shared Function Bar(side As mse_Orientation, window As Size, thickness As Integer) As Size
            If side = mse_Orientation.Left OrElse side = mse_Orientation.Right Then Return New Size(thickness, window.Height)
            Return New Size(window.Width, thickness)
        End Function

        ' A background is painted at its own size: the size of the controls of its group.
        Public Function GetBackGround(background As mse_BackGround) As Image
            Select Case background
                Case mse_BackGround.MainBackGround : Return Plain(MainWindow)
                Case mse_BackGround.mse_Loadout To mse_BackGround.BF4_Loadout : Return Plain(Loadout)
                Case mse_BackGround.bg_selected_class To mse_BackGround.KeyboardControl : Return Plain(SelectedClass)
                Case mse_BackGround._435x100Control_16 To mse_BackGround.MacroControl : Return Plain(Selector)
                Case mse_BackGround.KeyBinding_wasd To mse_BackGround.Background_control_key_binding : Return Plain(Wasd)
                Case mse_BackGround.mse_Loadout_BF3 To mse_BackGround.mainForm : Return Plain(SelectedLoadout)
                Case mse_BackGround.MseBackGroundTransMenu To mse_BackGround.LoadOut_Bg : Return Plain(Action)
                Case mse_BackGround.BF4_Classe To mse_BackGround.e_background_darkblue : Return Plain(Classes)
                Case mse_BackGround.AimModeBF4 To mse_BackGround.Background_Main_aimmode_small_mkI : Return Plain(AimMode)
                Case mse_BackGround.Blue_XL3H To mse_BackGround.Background_Steel_Diagonal : Return Plain(NormalMacro)
                Case mse_BackGround.MSE_control_Background_BFgrid To mse_BackGround.mse_10_Graphic_Backgorund : Return Plain(Graph)
                Case mse_BackGround.anchor_tuning_options_BackGround To mse_BackGround.FORM_ANCHOR_OPTIONS_XL : Return Plain(Anchor)
                Case mse_BackGround.control_content, mse_BackGround.Default_3 : Return Plain(Login)
                Case mse_BackGround.DarkArmor : Return Plain(Keyboard)
                Case Else : Return Plain(Panel)
            End Select
        End Function

        ' The main window's frame. The optional arguments (the custom tile) pick art only.
        Public Function GetSkinCorner(which As mse_CornerOrientation, ParamArray skin() As Object) As Image
            Return Plain(Corner)
        End Function

        Public Function GetCornerShadow(side As mse_Orientation, ParamArray skin() As Object) As Image
            Return Plain(Corner)
        End Function

        Public Function GetSkinMetal(side As mse_Orientation, ParamArray skin() As Object) As Image
            Return Plain(Bar(side, MainWindow, 20))
        End Function

        Public Function GetMetalShadow(side As mse_Orientation, ParamArray skin() As Object) As Image
            Return Plain(Bar(side, MainWindow, 20))
        End Function

        Public Function GetHighLight(side As mse_Orientation, hue As Integer) As Image
            Return Lit(Bar(side, MainWindow, 10), hue)
        End Function

        Public Function GetHighLightmenu(side As mse_Orientation, hue As Integer, size As Size) As Image
            Return Lit(size, hue)
        End Function

        Public Function GetSkinArrow(side As mse_Orientation, ParamArray skin() As Object) As Image
            Return Plain(Arrow)
        End Function

        Public Function GetShadowArrow(side As mse_Orientation) As Image
            Return Plain(Arrow)
        End Function

        Public Function GetLightArrow(side As mse_Orientation, hue As Integer) As Image
            Return Lit(Arrow, hue)
        End Function

        ' The Live windows: a light over the whole window and bars centred on its sides.
        Public Function GetSkin_MainLive_Light(hue As Integer) As Image
            Return Lit(LiveWindow, hue)
        End Function

        Public Function GetSkin_MainLive_Metal_Light(side As mse_Orientation, hue As Integer) As Image
            Return Lit(Bar(side, LiveWindow, 10), hue)
        End Function

        Public Function GetSkin_MainLive_Neon(side As mse_Orientation, hue As Integer) As Image
            Return Lit(Bar(side, LiveWindow, 4), hue)
        End Function

        ' The glows beside a lit key of the on-screen keyboard.
        Public Function GetKeyGlow(side As mse_Orientation, hue As Integer) As Image
            Return Lit(KeyGlow, hue)
        End Function

        Public Function GetKeyGlowLong(side As mse_Orientation, hue As Integer) As Image
            Return Lit(KeyGlowLong, hue)
        End Function

        Public Function GetKeyGlowEnter(hue As Integer) As Image
            Return Lit(KeyGlowLong, hue)
        End Function

        ' Class and weapon pictures, made at the size asked for.
        Public Function GetClassImage(name As String, size As Size) As Image
            Return Plain(size)
        End Function

        Public Function GetClassImageShadow(name As String, hue As Integer, size As Size) As Image
            Return Lit(size, hue)
        End Function

        Public Function GetLoadoutImage(name As String, size As Size) As Image
            Return Plain(size)
        End Function

        ' Each control kind's resting (black) and hover (coloured) shadow, stretched over its
        ' background.
        Public Function GetSkinextra2ShadowBlack() As Image
            Return Plain(Panel)
        End Function

        Public Function GetSkinextra2ShadowColor(hue As Integer) As Image
            Return Lit(Panel, hue)
        End Function

        Public Function GetSkinextraShadowBlack() As Image
            Return Plain(Panel)
        End Function

        Public Function GetSkinextraShadowColor(hue As Integer) As Image
            Return Lit(Panel, hue)
        End Function

        Public Function GetSkinsubmacrosShadowBlack() As Image
            Return Plain(Panel)
        End Function

        Public Function GetSkinsubmacrosShadowColor(hue As Integer) As Image
            Return Lit(Panel, hue)
        End Function

        Public Function GetSkinskiShadowBlack() As Image
            Return Plain(Panel)
        End Function

        Public Function GetSkinskiShadowColor(hue As Integer) As Image
            Return Lit(Panel, hue)
        End Function

        Public Function GetSkinwSelectorShadowBlack() As Image
            Return Plain(Selector)
        End Function

        Public Function GetSkinwSelectorShadowColor(hue As Integer) As Image
            Return Lit(Selector, hue)
        End Function

        Public Function GetSkinSelectedLoadoutShadowBlack() As Image
            Return Plain(SelectedLoadout)
        End Function

        Public Function GetSkinSelectedLoadoutShadowColor(hue As Integer) As Image
            Return Lit(SelectedLoadout, hue)
        End Function

        Public Function GetSkinWeaponLoadoutShadowBlack() As Image
            Return Plain(Loadout)
        End Function

        Public Function GetSkinWeaponLoadoutShadowColor(hue As Integer) As Image
            Return Lit(Loadout, hue)
        End Function

        Public Function GetSkinActionShadowBlack() As Image
            Return Plain(Action)
        End Function

        Public Function GetSkinActionShadowColor(hue As Integer) As Image
            Return Lit(Action, hue)
        End Function

        Public Function GetSkinSelectedClassShadowBlack() As Image
            Return Plain(SelectedClass)
        End Function

        Public Function GetSkinSelectedClassShadowColor(hue As Integer) As Image
            Return Lit(SelectedClass, hue)
        End Function

        Public Function GetSkinAimModeShadowBlack() As Image
            Return Plain(AimMode)
        End Function

        Public Function GetSkinAimModeShadowColor(hue As Integer) As Image
            Return Lit(AimMode, hue)
        End Function

        Public Function GetSkinWasdShadowBlack() As Image
            Return Plain(Wasd)
        End Function

        Public Function GetSkinWasdShadowColor(hue As Integer) As Image
            Return Lit(Wasd, hue)
        End Function

        Public Function GetSkinDebugShadowBlack() As Image
            Return Plain(Wasd)
        End Function

        Public Function GetSkinDebugShadowColor(hue As Integer) As Image
            Return Lit(Wasd, hue)
        End Function

        Public Function GetSkinNormalMacroShadowBlack() As Image
            Return Plain(NormalMacro)
        End Function

        Public Function GetSkinNormalMacroShadowColor(hue As Integer) As Image
            Return Lit(NormalMacro, hue)
        End Function

        ' Logos: the logo controls' size, and the Logitech LCD screens (colour 320x240, mono 160x43).
        Public Function GetLogo(logo As mse_Logo) As Image
            Return Plain(New Size(231, 73))
        End Function

        Public Function GetLogoLCD(logo As mse_Logo_LCD) As Bitmap
            If logo = mse_Logo_LCD.MONO OrElse logo = mse_Logo_LCD.BLACK_MONO OrElse logo = mse_Logo_LCD.BF4_MONO Then Return Plain(New Size(160, 43))
            Return Plain(New Size(320, 240))
        End Function

        ' image tinted in the colour of hue: each pixel's brightness in that colour, alpha kept.
        Public Function GetColorizedImage(image As Image, hue As Integer) As Image
            Return BasicFilter.Redraw(image, image.Size, BasicFilter.LumaTo(ColorFromHSV(hue + 180, 1, 1)))
        End Function

        Public Function GetDevice(name As String) As Image
            Return Plain(New Size(300, 300))
        End Function

        Public Function GetGameCover(name As String, enabled As Boolean) As Image
            Return Plain(Cover)
        End Function

        Public Function GetGameCoverShadow() As Image
            Return Plain(CoverShadow)
        End Function

        Public Function GetGameCoverShadow(hue As Integer) As Image
            Return Lit(CoverShadow, hue)
        End Function

        ' The colour pickers' swatch and the recoil graph's bullet.
        Public Function GetGlowColor(hue As Integer) As Image
            Return Lit(New Size(24, 24), hue)
        End Function

        Public Function GetGridBulletColor(hue As Integer) As Image
            Return Lit(New Size(8, 8), hue)
        End Function

        ' The window buttons; their optional argument (the custom tile) picks art only.
        Public Function GetSoundButtonImage(soundOn As Boolean) As Image
            Return Plain(Button)
        End Function

        Public Function GetSoundButtonImageShadow(soundOn As Boolean, hue As Integer) As Image
            Return Lit(Button, hue)
        End Function

        Public Function GetCloseButtonImage() As Image
            Return Plain(Button)
        End Function

        Public Function GetCloseButtonShadowImage(hue As Integer) As Image
            Return Lit(Button, hue)
        End Function

        Public Function GetMinimizeImage(ParamArray skin() As Object) As Image
            Return Plain(Button)
        End Function

        Public Function GetMinimizeShadowImage(hue As Integer, ParamArray skin() As Object) As Image
            Return Lit(Button, hue)
        End Function

        Public Function GetMultiScreenImage(ParamArray skin() As Object) As Image
            Return Plain(Button)
        End Function

        Public Function GetMultiScreenShadowImage(hue As Integer, ParamArray skin() As Object) As Image
            Return Lit(Button, hue)
        End Function

        ' The monitor pages: the screen picture, the program's and the Live window's thumbnails
        ' (by monitor number) and the notification.
        Public Function GetSinglemonitorBackground() As Image
            Return Plain(Monitors)
        End Function

        Public Function GetMultimonitorBackground() As Image
            Return Plain(Monitors)
        End Function

        Public Function GetMultimonitorMSE(monitor As Integer) As Image
            Return Plain(New Size(120, 70))
        End Function

        Public Function GetMultimonitorLive(monitor As Integer) As Image
            Return Plain(New Size(60, 30))
        End Function

        Public Function GetSinglemonitorNotifyMessage() As Image
            Return Plain(New Size(100, 30))
        End Function

        Public Function GetSinglemonitorNotifyIcon() As Image
            Return Plain(New Size(16, 16))
        End Function

        ' The skin pages: the custom palette (10x10 tiles of 60x15) with the frame round the chosen
        ' tile, and the preset tiles' picture and title.
        Public Function GetSkinSelector() As Image
            Return Plain(Palette)
        End Function

        Public Function GetSkinSelectorShadow() As Image
            Return Plain(Palette)
        End Function

        Public Function GetSkinSelectorShadowColor(hue As Integer) As Image
            Return Lit(New Size(86, 41), hue)
        End Function

        Public Function GetSkinImage(subscription As mse_Skin_Subscription) As Image
            Return Plain(SkinTile)
        End Function

        Public Function GetSkinImageShadow(subscription As mse_Skin_Subscription) As Image
            Return Plain(SkinTile)
        End Function

        Public Function GetSkinImageShadowColor(subscription As mse_Skin_Subscription, hue As Integer) As Image
            Return Lit(SkinTile, hue)
        End Function

        Public Function GetSkinTitle(subscription As mse_Skin_Subscription) As Image
            Return Plain(SkinTitle)
        End Function

        Public Function GetSkinTitleShadow(subscription As mse_Skin_Subscription) As Image
            Return Plain(SkinTitle)
        End Function

        Public Function GetSkinTitleShadowColor(subscription As mse_Skin_Subscription, hue As Integer) As Image
            Return Lit(SkinTitle, hue)
        End Function

        ' The provider holds nothing that needs releasing.
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

End Namespace
