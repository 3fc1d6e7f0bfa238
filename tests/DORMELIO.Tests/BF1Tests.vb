''' <summary>
''' BF1's macro page and live window against the service stand-in on the address the program's
''' configuration names (ServiceFixture), and the shared macro engine's bursted kickback.
''' </summary>
<Collection("The service on the configured address")>
Public Class BF1Tests
    Implements IClassFixture(Of ServiceFixture)

    Public Sub New(service As ServiceFixture)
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

End Class
