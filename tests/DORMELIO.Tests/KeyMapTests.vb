Public Class KeyMapTests

    <Fact>
    Public Sub RazerKeyCodesComeFromTheTableAndUnmappedKeysGiveZero()
        Using razer As New mse_core_razer()
            Assert.Equal(770, razer.getRazerKey(Keys.A))
            Assert.Equal(1, razer.getRazerKey(Keys.Escape))
            Assert.Equal(0, razer.getRazerKey(Keys.Play))
        End Using
    End Sub

    <Fact>
    Public Sub OnTheRazerKeyboardEqualsFollowsMinusAndTheClosingBracketFollowsTheOpeningOne()
        Using razer As New mse_core_razer()
            Assert.Equal(razer.getRazerKey(Keys.OemMinus) + 1, razer.getRazerKey(Keys.Oemplus))
            Assert.Equal(razer.getRazerKey(Keys.OemOpenBrackets) + 1, razer.getRazerKey(Keys.Oem6))
        End Using
    End Sub

    <Fact>
    Public Sub OnTheLogitechKeyboardEqualsFollowsMinusAndTheClosingBracketFollowsTheOpeningOne()
        Using logitech As New mse_core_helper()
            Assert.Equal(CInt(logitech.getLogitechKey(Keys.OemMinus)) + 1, CInt(logitech.getLogitechKey(Keys.Oemplus)))
            Assert.Equal(CInt(logitech.getLogitechKey(Keys.OemOpenBrackets)) + 1, CInt(logitech.getLogitechKey(Keys.Oem6)))
        End Using
    End Sub

End Class
