''' <summary>
''' BF1's macro page and live window against the service stand-in on the address the program's
''' configuration names (ServiceFixture), and the shared macro engine's bursted kickback.
''' </summary>
<Collection("The service on the configured address")>
Public Class BF1Tests
    Implements IClassFixture(Of ServiceFixture)

    Private ReadOnly _service As ServiceFixture

    Public Sub New(service As ServiceFixture)
        _service = service
    End Sub

    <Fact>
    Public Sub ABurstSavedOnTheMacroPageComesBackWhenThePageOpensAgain()
        Dim client As New MseService.WebServiceSoapClient
        Using main As New mse_Main_1024(Login())
            Dim weapons = client.getmseBF1Weapon(main.clientUser)
            Dim assault = client.getmseBF1Class(main.clientUser)(0)
            ' The macro page of the user's first loadout, with the data the loadout page hands it.
            Dim open = Function()
                           Dim page As New mse_submain_Configure_BF1 With {._loadoutmacro = client.getmseBF1Macro(main.clientUser)(0), ._weapons = weapons, ._selectedclass = assault}
                           main.Controls.Add(page)
                           page.EndMainAnimation()
                           Return page
                       End Function
            Dim burst = Function(page As Control) CType(page.Controls("Mse_control_bursted_macro_BF11").Controls("burst_value"), mse_small_numeric_Horizontal)
            Dim first = open()
            burst(first).numericValue = 7
            Click(first.Controls("button_save"))

            Dim again = open()
            Assert.Equal(7, again._loadoutmacro.Primary_Normal_BurstValue)
            Assert.Equal(7, burst(again).numericValue)
        End Using
        client.Close()
    End Sub

    <Fact>
    Public Sub TheLiveWindowSwitchesClassAndLoadoutPullsTheMouseWhileFiringReloadsAndSendsTheControllersKeys()
        Using live As New mse_main_Live_BF1(LiveUser())
            ShowLive(live)
            Dim hook As GlobalMouseKeyboardLibrary.GlobalKeyboardHook = Member(live, "_localKeyboardHook")
            Assert.Equal("Assault", live.Controls("lbl_Class_name").Text)

            ' The Medic's class key (F2) shows the class and lights its key on the Razer keyboard.
            Press(hook, Keys.F2)
            Assert.Equal("Medic", live.Controls("lbl_Class_name").Text)
            Assert.True(RazerLit(Keys.F2, live._mseBF1Profiles(1).Class_Color))

            ' Without one-key start, the loadout's key (F7) starts the macro on its primary weapon.
            Press(hook, Keys.F7)
            Assert.Equal("enabled", live.Controls("lbl_macro_status").Text)
            Assert.Equal("Medic Rifle", live.Controls("lbl_weapon_name").Text)

            ' Firing pulls the mouse 3 pixels down a shot; past 5 shots, letting go reloads (R).
            Dim mouse As Core.MouseHook = Member(live, "_localMouseHook")
            Dim pulled As String = "Move " & Cursor.Position.X & "," & (Cursor.Position.Y + 3)
            Dim pulls As Integer = Sent(pulled)
            Dim reloads As Integer = Sent("KeyDown R device")
            mouse.SendButton(Core.Mouse.MouseKeys.Left, True)
            Assert.True(Eventually(Function() Sent(pulled) - pulls >= 6))
            mouse.SendButton(Core.Mouse.MouseKeys.Left, False)
            Assert.True(Eventually(Function() Sent("KeyDown R device") > reloads))

            ' The controller's D-pad left is the first gadget's key (D3).
            Dim gadgets As Integer = Sent("KeyDown D3 device")
            CType(Member(live, "_selectedController"), Mse.Net.XInputWrapper.XboxController).SetState(dPadLeft:=True)
            Assert.Equal(gadgets + 1, Sent("KeyDown D3 device"))
            mouse.SendButton(Core.Mouse.MouseKeys.Left, True)
        End Using

        ' Closed while firing, the window stops its recoil compensation: the mouse moves no more.
        Threading.Thread.Sleep(100)
        Dim moves As Integer = Sent("Move ")
        Threading.Thread.Sleep(300)
        Assert.Equal(moves, Sent("Move "))
    End Sub

    <Fact>
    Public Sub BurstedKickbackPullsOneBurstThenLetsTheFireButtonGo()
        Dim macros As New mse_core_LiveMacros With {
            .Mode = modeMacro.bursted,
            .Weapon = New MseService.mseBF1WeaponDto With {.FireRate = 600},
            .Macro = New MseService.mseBF1MacroDto With {.Primary_Normal_BurstTime = 200, .Primary_Normal_BurstValue = 4}}
        Dim step2 As String = "Move " & Cursor.Position.X & "," & (Cursor.Position.Y + 2)
        Dim before As Integer = Sent(step2)
        macros.Kickback()
        Assert.Equal(2, Sent(step2) - before)
        Assert.Equal(2, macros.Bullets)
        SyncLock Core.InputLog.Sent
            Assert.Equal("ButtonUp Left device", Core.InputLog.Sent.Last())
        End SyncLock
    End Sub

    ''' <summary>An options save the service answers with no result shows ERROR and leaves the window its options for the retry.</summary>
    <Fact>
    Public Sub AnOptionsSaveTheServiceAnswersWithNothingKeepsTheWindowsOptions()
        Using live As New mse_main_Live_BF1(LiveUser())
            ShowLive(live)
            Assert.Equal("ERROR", AcceptAnsweredWithNothing(_service, live, "primary_led"))
            Assert.NotNull(live._mseBF1UserOptions)
        End Using
    End Sub

    <Fact>
    Public Sub OnTheLogitechKeyboardTheSecondKnifeKeyShowsItsOwnColour()
        Dim user As MseService.mseUserDto = LiveUser()
        user.mseUserDevices(0).IdSupportedKeyboard = 4
        Dim client As New MseService.WebServiceSoapClient
        Dim bindings As MseService.mseBF1KeyBindingDto = client.getmseBF1KeyBinding(user)
        Dim unbound As Integer = bindings.Knife_Key2
        bindings.Knife_Key2 = Keys.K
        client.UpdatemseBF1KeyBinding(user, bindings)
        Try
            Using live As New mse_main_Live_BF1(user)
                ShowLive(live)
                Assert.True(LogitechLit(Keys.K, bindings.Knife_Color2 + 180))
            End Using
        Finally
            bindings.Knife_Key2 = unbound
            client.UpdatemseBF1KeyBinding(user, bindings)
            client.Close()
        End Try
    End Sub

    <Fact>
    Public Sub OnLogitechDevicesTheMouseTakesTheSecondaryColourWhenTheSecondaryKeyIsUnlit()
        Dim user As MseService.mseUserDto = LiveUser()
        user.mseUserDevices(0).IdSupportedKeyboard = 4
        user.mseUserDevices(0).IdSupportedMouse = 4
        user.mseUserDevices(0).Mouse_LightEnabled = True
        Dim client As New MseService.WebServiceSoapClient
        Dim assault As MseService.mseBF1ProfileDto = client.getmseBF1Profile(user)(0)
        Dim bindings As MseService.mseBF1KeyBindingDto = client.getmseBF1KeyBinding(user)
        Dim ski As Boolean = assault.Class_SKI
        Dim secondaryLit As Boolean = bindings.Secondary_Color_ON
        ' The class switches weapons with their keys (SKI); the secondary weapon's key is not lit.
        assault.Class_SKI = True
        bindings.Secondary_Color_ON = False
        client.UpdatemseBF1Profile(user, assault)
        client.UpdatemseBF1KeyBinding(user, bindings)
        Try
            Using live As New mse_main_Live_BF1(user)
                ShowLive(live)
                Dim hook As GlobalMouseKeyboardLibrary.GlobalKeyboardHook = Member(live, "_localKeyboardHook")
                ' The loadout's key starts the macro, then the secondary weapon's key takes that slot
                ' (ShowLive waits each time for the lighting threads).
                Press(hook, CType(live._loadoutmacros(0).Loadout_Key, Keys))
                ShowLive(live)
                Press(hook, CType(bindings.Secondary_Key, Keys))
                ShowLive(live)
                ' The macro runs, so the mouse shows the loadout's secondary colour lit (+360).
                Dim lit As Color = New Mse_LocalDB.mse_SkinProvider().ColorFromHSV(live._selectedLoadout.Loadout_Secondary_Color + 360, 1, 1)
                SyncLock mse_core_Logitech.Lighting
                    Assert.Equal((lit.R * 100 \ 255, lit.G * 100 \ 255, lit.B * 100 \ 255), mse_core_Logitech.Lighting(mse_core_Logitech.LOGI_DEVICETYPE_RGB_ORD))
                End SyncLock
            End Using
        Finally
            assault.Class_SKI = ski
            bindings.Secondary_Color_ON = secondaryLit
            client.UpdatemseBF1Profile(user, assault)
            client.UpdatemseBF1KeyBinding(user, bindings)
            client.Close()
        End Try
    End Sub

End Class
