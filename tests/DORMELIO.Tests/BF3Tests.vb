''' <summary>
''' BF3's macro page and live window against the service stand-in on the address the program's
''' configuration names (ServiceFixture).
''' </summary>
<Collection("The service on the configured address")>
Public Class BF3Tests
    Implements IClassFixture(Of ServiceFixture)

    Private ReadOnly _service As ServiceFixture

    Public Sub New(service As ServiceFixture)
        _service = service
    End Sub

    ''' <summary>The macro page of the user's favourite loadout (Id 11), as the main window opens it.</summary>
    Private Shared Function OpenMacroPage(main As mse_Main_1024) As mse_submain_Configure_BF3
        Dim page As New mse_submain_Configure_BF3 With {._selectedLoadout = New MseService.mseBF3MacroDto With {.Id = 11}}
        main.Controls.Add(page)
        page.EndMainAnimation()
        Return page
    End Function

    Private Shared Function Picker(page As Control, control As String, name As String) As mse_small_numeric_Horizontal
        Return page.Controls(control).Controls(name)
    End Function

    <Fact>
    Public Sub AnAutoburstValueSavedOnTheMacroPageComesBackWhenThePageOpensAgain()
        Using main As New mse_Main_1024(Login())
            Dim page = OpenMacroPage(main)
            Picker(page, "Mse_control_Autoburst1_BF31", "x_value").numericValue = 7
            page.SaveMacro()

            Dim again = OpenMacroPage(main)
            Assert.Equal(7, again._selectedLoadout.Primary_Autoburst1_X)
            Assert.Equal(7, Picker(again, "Mse_control_Autoburst1_BF31", "x_value").numericValue)
        End Using
    End Sub

    <Fact>
    Public Sub TheAutoburst2ControlSavesTheSecondaryWeaponsAutoburst2Settings()
        Dim macro As New MseService.mseBF3MacroDto
        Using control As New mse_control_Autoburst2_BF3
            CType(control.Controls("x_value"), mse_small_numeric_Horizontal).numericValue = 4
            CType(control.Controls("stop_value"), mse_small_numeric_Horizontal).numericValue = 12
            mse_submain_Configure_BF3.SaveMacroControl(control, macro, False)
        End Using
        Assert.Equal({4, 12, 0, 0}, {macro.Secondary_Autoburst2_X, macro.Secondary_Autoburst2_Stop, macro.Secondary_Autoburst1_X, macro.Primary_Autoburst2_X})
    End Sub

    <Fact>
    Public Sub TheLiveWindowSwitchesClassAndLoadoutPullsTheMouseWhileFiringAndSendsTheControllersKeys()
        Using live As New mse_main_Live_BF3(LiveUser())
            ShowLive(live)
            Dim hook As GlobalMouseKeyboardLibrary.GlobalKeyboardHook = Member(live, "_localKeyboardHook")
            Assert.Equal("Assault", live.Controls("lbl_Class_name").Text)
            Assert.Equal("disabled", live.Controls("lbl_macro_status").Text)

            ' The Engineer's class key (F2) shows the class and lights its key on the Razer keyboard.
            Press(hook, Keys.F2)
            Assert.Equal("Engineer", live.Controls("lbl_Class_name").Text)
            Assert.True(RazerLit(Keys.F2, live._mseBF3Profiles(1).Class_Color))

            ' Its second loadout's key (F8) starts the macro on that loadout's weapon.
            Press(hook, Keys.F8)
            Assert.Equal("enabled", live.Controls("lbl_macro_status").Text)
            Assert.Equal("Engineer Carbine", live.Controls("lbl_weapon_name").Text)

            ' The fire button pulls the mouse down by the normal macro's 3 pixels a shot.
            Dim mouse As Core.MouseHook = Member(live, "_localMouseHook")
            Dim pulled As String = "Move " & Cursor.Position.X & "," & (Cursor.Position.Y + 3)
            Dim pulls As Integer = Sent(pulled)
            mouse.SendButton(Core.Mouse.MouseKeys.Left, True)
            Assert.True(Eventually(Function() Sent(pulled) - pulls >= 3))
            mouse.SendButton(Core.Mouse.MouseKeys.Left, False)

            ' The controller's X is the reload key (R).
            Dim reloads As Integer = Sent("KeyDown R device")
            CType(Member(live, "_selectedController"), Mse.Net.XInputWrapper.XboxController).SetState(x:=True)
            Assert.True(Sent("KeyDown R device") > reloads)
        End Using
    End Sub

    ''' <summary>An options save the service answers with no result shows ERROR and leaves the window its options for the retry.</summary>
    <Fact>
    Public Sub AnOptionsSaveTheServiceAnswersWithNothingKeepsTheWindowsOptions()
        Using live As New mse_main_Live_BF3(LiveUser())
            ShowLive(live)
            Assert.Equal("ERROR", AcceptAnsweredWithNothing(_service, live, "primary_led"))
            Assert.NotNull(live._mseBF3UserOptions)
        End Using
    End Sub

    <Fact>
    Public Sub OnTheLogitechKeyboardTheSecondKnifeKeyShowsItsOwnColour()
        Dim user As MseService.mseUserDto = LiveUser()
        user.mseUserDevices(0).IdSupportedKeyboard = 4
        Dim client As New MseService.WebServiceSoapClient
        Dim bindings As MseService.mseBF3KeyBindingDto = client.getmseBF3KeyBinding(user)
        Dim unbound As Integer = bindings.Knife_Key2
        bindings.Knife_Key2 = Keys.K
        client.UpdatemseBF3KeyBinding(user, bindings)
        Try
            Using live As New mse_main_Live_BF3(user)
                ShowLive(live)
                Assert.True(LogitechLit(Keys.K, bindings.Knife_Color2 + 180))
            End Using
        Finally
            bindings.Knife_Key2 = unbound
            client.UpdatemseBF3KeyBinding(user, bindings)
            client.Close()
        End Try
    End Sub

End Class
