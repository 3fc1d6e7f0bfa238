''' <summary>
''' The key-capture window moving a binding on its on-screen keyboard, and which bound keys the
''' keyboard shows.
''' </summary>
Public Class KeyboardTests

    ' The key-capture window with its key-release handling opened to the tests.
    Private Class KeyCapture
        Inherits mse_Keyboard

        Public ReadOnly Property Keyboard As mse_control_Keyboard
            Get
                Return Controls.OfType(Of mse_control_Keyboard)().First()
            End Get
        End Property

        Public Sub Press(k As Keys)
            OnKeyDown(New KeyEventArgs(k))
        End Sub

        Public Sub Release(k As Keys)
            OnKeyUp(New KeyEventArgs(k))
        End Sub
    End Class

    ' The window as mse_control_keylabel hands it over: the keyboard started, the bound keys
    ' added, the binding to edit selected.
    Private Shared Function Capture(selected As Keys, type As enumTypeKey, ParamArray bound() As mseKeyboard_Key) As KeyCapture
        Dim d As New KeyCapture With {._selectedKey = selected, ._KeyType = type}
        d.Keyboard.InitClientValues()
        For Each k In bound
            d.Keyboard.AddHighLightedKey(k)
        Next
        Return d
    End Function

    Private Shared Function Bound(code As Keys, type As enumTypeKey) As mseKeyboard_Key
        Return New mseKeyboard_Key With {.msekeyCode = code, .keyType = type}
    End Function

    Private Shared Function Codes(d As KeyCapture) As Keys()
        Return d.Keyboard.HighLightedKey.Select(Function(k) k.msekeyCode).ToArray()
    End Function

    <Fact>
    Public Sub PressingAFreeKeyHighlightsItAndDropsTheOldBinding()
        Using d = Capture(Keys.F1, enumTypeKey.macro, Bound(Keys.F1, enumTypeKey.macro), Bound(Keys.W, enumTypeKey.wasd))
            d.Release(Keys.F2)
            Assert.Equal({Keys.W, Keys.F2}, Codes(d))
            Assert.Equal(enumTypeKey.macro, d.capturedKey.keyType)
            Assert.Same(d.capturedKey, d.Keyboard.HighLightedKey.Last())
        End Using
    End Sub

    <Fact>
    Public Sub PressingAKeyHeldByAMacroKeepsTheBindingWhereItWas()
        Using d = Capture(Keys.F1, enumTypeKey.loadout, Bound(Keys.F1, enumTypeKey.loadout), Bound(Keys.F2, enumTypeKey.macro))
            d.Release(Keys.F2)
            Assert.Equal({Keys.F2, Keys.F1}, Codes(d))
            Assert.Equal(Keys.F1, d.capturedKey.msekeyCode)
            Assert.StartsWith("Conflict", d.Controls("lbl_key_pressed").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ShowingKeysHidesMacrosUnlessAskedAndDebugUntilChecked()
        Using d = Capture(Keys.F1, enumTypeKey.macro, Bound(Keys.F1, enumTypeKey.macro), Bound(Keys.F9, enumTypeKey.debug), Bound(Keys.W, enumTypeKey.wasd))
            d.Keyboard.showMacros = False
            d.Keyboard.ShowKeys()
            Assert.Equal({False, False, True}, d.Keyboard.HighLightedKey.Select(Function(k) k.isvisible).ToArray())
            d.Keyboard.showMacros = True
            DirectCast(d.Keyboard.Controls("lbl_Debug"), mseLabel).Checked = True
            d.Keyboard.ShowKeys()
            Assert.Equal({True, True, True}, d.Keyboard.HighLightedKey.Select(Function(k) k.isvisible).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub HoldingEscUnassignsTheBindingAndLeavesNoneOnEsc()
        Using d = Capture(Keys.F1, enumTypeKey.macro, Bound(Keys.F1, enumTypeKey.macro), Bound(Keys.W, enumTypeKey.wasd))
            d.Press(Keys.Escape)
            Threading.Thread.Sleep(600)
            d.Release(Keys.Escape)
            Assert.Equal({Keys.W, Keys.None}, Codes(d))
            Assert.Equal(Keys.None, d.capturedKey.msekeyCode)
        End Using
    End Sub

    <Fact>
    Public Sub AShortEscAfterALongShiftMovesTheBindingToEsc()
        Using d = Capture(Keys.F1, enumTypeKey.macro, Bound(Keys.F1, enumTypeKey.macro))
            d.Press(Keys.ShiftKey)
            Threading.Thread.Sleep(600)
            d.Release(Keys.ShiftKey)
            d.Press(Keys.Escape)
            d.Release(Keys.Escape)
            Assert.Equal({Keys.Escape}, Codes(d))
        End Using
    End Sub

    <Fact>
    Public Sub ShownKeysFadeInFullyBesideAnUnassignedBinding()
        Dim lit As New mseKeyboard_Key With {.msekeyCode = Keys.W, .keyType = enumTypeKey.wasd, .keyImageLeftOriginal = New Bitmap(10, 30), .keyImageRightOriginal = New Bitmap(10, 30)}
        Using d = Capture(Keys.W, enumTypeKey.wasd, lit, Bound(Keys.None, enumTypeKey.wasd))
            d.Keyboard.PlayAnimationShowKeys()
            Assert.True(Eventually(Function() d.Keyboard.endAnimationShowKeys))
            Assert.Equal(1.0F, lit.opacity)
        End Using
    End Sub

End Class
