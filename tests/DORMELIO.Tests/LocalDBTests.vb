''' <summary>
''' The program's library Mse_LocalDB: colours of a hue, the skin placeholders' sizes and fill, the
''' image filters, the ini reader, the login text check and the interface sounds.
''' </summary>
Public Class LocalDBTests

    <Theory>
    <InlineData(0, 1, 1, 255, 0, 0)>
    <InlineData(120, 1, 1, 0, 255, 0)>
    <InlineData(240, 1, 1, 0, 0, 255)>
    <InlineData(390, 1, 1, 255, 128, 0)>
    <InlineData(-180, 1, 1, 0, 255, 255)>
    <InlineData(60, 0.5, 0.5, 128, 128, 64)>
    Public Sub ColorFromHSVTurnsHueDegreesRoundTheWheelIntoRgb(hue As Double, s As Double, v As Double, r As Integer, g As Integer, b As Integer)
        Using skin As New Mse_LocalDB.mse_SkinProvider
            Dim c = skin.ColorFromHSV(hue, s, v)
            Assert.Equal({r, g, b}, {CInt(c.R), CInt(c.G), CInt(c.B)})
        End Using
    End Sub

    ' Callers pass bare values as well as names; each background is the size of the controls that
    ' draw it.
    <Theory>
    <InlineData(4, 160, 110)>
    <InlineData(7, 285, 170)>
    <InlineData(15, 425, 250)>
    <InlineData(16, 200, 130)>
    <InlineData(CInt(Mse_LocalDB.mse_BackGround.MainBackGround), 1024, 768)>
    <InlineData(CInt(Mse_LocalDB.mse_BackGround.DarkArmor), 660, 360)>
    <InlineData(CInt(Mse_LocalDB.mse_BackGround.control_content), 269, 175)>
    Public Sub BackgroundsAreTheSizeOfTheirControls(background As Integer, width As Integer, height As Integer)
        Using skin As New Mse_LocalDB.mse_SkinProvider
            Assert.Equal(New Size(width, height), skin.GetBackGround(CType(background, Mse_LocalDB.mse_BackGround)).Size)
        End Using
    End Sub

    <Fact>
    Public Sub ImagesTakingAHueAreFilledWithTheColourTheProgramShowsForIt()
        Using skin As New Mse_LocalDB.mse_SkinProvider
            Dim glow = CType(skin.GetGlowColor(0), Bitmap)
            Assert.Equal(skin.ColorFromHSV(180, 1, 1).ToArgb, glow.GetPixel(5, 5).ToArgb)
            Assert.Equal(0, CType(skin.GetSkinextra2ShadowBlack, Bitmap).GetPixel(5, 5).A)
            Dim side = skin.GetSkin_MainLive_Neon(Mse_LocalDB.mse_Orientation.LeftSide, 0)
            Assert.Equal(360, side.Height)
        End Using
    End Sub

    ' A 2x1 bitmap: an opaque red pixel and a half-transparent white one.
    Private Shared Function Sample() As Bitmap
        Dim image As New Bitmap(2, 1, Imaging.PixelFormat.Format32bppArgb)
        image.SetPixel(0, 0, Color.FromArgb(255, 255, 0, 0))
        image.SetPixel(1, 0, Color.FromArgb(128, 255, 255, 255))
        Return image
    End Function

    <Fact>
    Public Sub FiltersReturnAFilteredCopyAndLeaveTheOriginal()
        Dim original = Sample()
        Using opacity As New Mse_LocalDB.OpacityFilter With {.opacityvalue = 0.5F},
              gray As New Mse_LocalDB.BlackWhiteFilter,
              resize As New Mse_LocalDB.ResizeFilter With {.Width = 6, .Height = 3},
              skin As New Mse_LocalDB.mse_SkinProvider
            Dim faded = CType(opacity.ExecuteFilter(original), Bitmap)
            Assert.InRange(faded.GetPixel(0, 0).A, 126, 128)
            Assert.InRange(faded.GetPixel(1, 0).A, 63, 65)

            Dim grayed = gray.MakeGrayscale(original)
            Dim red = grayed.GetPixel(0, 0)
            Assert.InRange(CInt(red.R), 75, 77)
            Assert.True(red.R = red.G AndAlso red.G = red.B)
            Assert.Equal(128, CInt(grayed.GetPixel(1, 0).A))

            Assert.Equal(New Size(6, 3), resize.ExecuteFilter(original).Size)

            ' Tinting keeps a pixel's brightness and alpha: white turns the hue's colour.
            Dim tinted = CType(skin.GetColorizedImage(original, 0), Bitmap).GetPixel(1, 0)
            Assert.Equal(128, CInt(tinted.A))
            Assert.True(tinted.R < 2 AndAlso tinted.G > 253 AndAlso tinted.B > 253)
        End Using
        Assert.Equal(Color.FromArgb(255, 255, 0, 0).ToArgb, original.GetPixel(0, 0).ToArgb)
    End Sub

    <Fact>
    Public Sub IniReaderFindsKeysUnderTheirSection()
        Dim path = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(path, {"[other]", "UserName=wrong", "; UserPwd=commented", "", "[MSE_LOGIN]", " UserName = bob ", "UserPwd=p=ss"})
        Using ini As New Mse_LocalDB.mse_iniSettingsProvider
            ini.Load(path)
            Assert.Equal("bob", ini.GetKeyValue(Mse_LocalDB.mse_iniSections.mse_login.ToString, Mse_LocalDB.mse_iniKeys.UserName.ToString))
            Assert.Equal("p=ss", ini.GetKeyValue("mse_login", "userpwd"))
            Assert.Null(ini.GetKeyValue("other", "UserPwd"))
        End Using
        IO.File.Delete(path)
    End Sub

    <Theory>
    <InlineData("bob@example.com", True)>
    <InlineData("bob", False)>
    <InlineData("bob@example", False)>
    <InlineData("bob smith@example.com", False)>
    Public Sub LoginTextIsAnEmailOnlyWithUserAtDomain(text As String, expected As Boolean)
        Using fingerprint As New Mse_LocalDB.mse_FingerPrint
            Assert.Equal(expected, fingerprint.isEmail(text))
        End Using
    End Sub

    <Fact>
    Public Sub RandomTitlesHaveTheLengthAskedAndOnlyTheCharsGiven()
        Dim title = Mse_LocalDB.mse_DogWatch.RandomString(9, "ab")
        Assert.Equal(9, title.Length)
        Assert.True(title.All(Function(c) c = "a"c OrElse c = "b"c))
    End Sub

    ' Every sound the program names is in the library, and playing it (or, with no sound device, not) stops nothing.
    <Fact>
    Public Sub EverySoundTheProgramNamesIsThereAndPlays()
        For Each name In {"hover", "click", "LiveStartLOW", "LiveShutdownLOW", "MenuHighlightFXLOW", "ArrowClickFXLow", "MainFXLOW"}
            Assert.NotNull(GetType(Mse_LocalDB.AudioProvider.Sound).Assembly.GetManifestResourceStream(name & ".wav"))
            Mse_LocalDB.AudioProvider.Sound.PlayResource(name, False, True)
        Next
    End Sub

End Class
