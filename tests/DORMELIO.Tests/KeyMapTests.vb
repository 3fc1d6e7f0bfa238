Public Class KeyMapTests

    <Fact>
    Public Sub RazerKeyCodesComeFromTheTableAndUnmappedKeysGiveZero()
        Using razer As New mse_core_razer()
            Assert.Equal(770, razer.getRazerKey(Keys.A))
            Assert.Equal(1, razer.getRazerKey(Keys.Escape))
            Assert.Equal(0, razer.getRazerKey(Keys.Play))
        End Using
    End Sub

End Class
