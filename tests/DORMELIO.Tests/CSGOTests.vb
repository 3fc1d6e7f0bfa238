''' <summary>
''' CSGO: keys saved on the Sub Macros and Key Bindings pages, and the live window turning the keys,
''' the mouse and the controller into the macro's input and lights, against the service stand-in (ServiceFixture).
''' </summary>
<Collection("The service on the configured address")>
Public Class CSGOTests
    Implements IClassFixture(Of ServiceFixture)

    Private ReadOnly _user As MseService.mseUserDto = Login()
    Private ReadOnly _service As ServiceFixture

    Public Sub New(service As ServiceFixture)
        _service = service
    End Sub

    ''' <summary>The page as the main window opens it.</summary>
    Private Function Open(Of T As {UserControl, New})() As T
        Dim page As New T
        Dim main As New mse_Main_1024(_user)
        main.Controls.Add(page)
        CObj(page).EndMainAnimation()
        Return page
    End Function

    <Fact>
    Public Sub ABunnyHopKeyChangedOnTheSubMacrosPageIsThereWhenThePageOpensAgain()
        Dim page = Open(Of mse_submain_KeySubMacro_CSGO)()
        Dim extra As Control = page.Controls("Mse_control_Keybinding_extra1")
        Assert.Equal(Keys.Multiply, CType(page._mseCSGOBunnyHopMacro.BunnyHop_Key, Keys))

        CObj(extra.Controls("bunnyhop_key")).key = Keys.J

        Dim again = Open(Of mse_submain_KeySubMacro_CSGO)()
        Assert.Equal(Keys.J, CType(again._mseCSGOBunnyHopMacro.BunnyHop_Key, Keys))
        Assert.Equal(Keys.J, CObj(again.Controls("Mse_control_Keybinding_extra1").Controls("bunnyhop_key")).key)
    End Sub

    <Fact>
    Public Sub ASwitchKeyChangedOnTheKeyBindingsPageIsThereWhenThePageOpensAgain()
        CObj(Open(Of mse_submain_KeyBinding_CSGO)().Controls("Mse_control_Keybinding_action1").Controls("switch_key")).key = Keys.X

        Dim again = Open(Of mse_submain_KeyBinding_CSGO)()
        Assert.Equal(Keys.X, CType(again._mseCSGOKeyBinding.Switch_Key, Keys))
        Assert.Equal(Keys.X, CObj(again.Controls("Mse_control_Keybinding_action1").Controls("switch_key")).key)
    End Sub

    <Fact>
    Public Sub TheLiveWindowTurnsKeysMouseAndControllerIntoTheMacrosInputAndLights()
        Using live As New mse_main_Live_CSGO(LiveUser())
            ShowLive(live)
            Dim keyboard As GlobalMouseKeyboardLibrary.GlobalKeyboardHook = Member(live, "_localKeyboardHook")
            Dim mouse As Core.MouseHook = Member(live, "_localMouseHook")

            ' F2, the class key of the second profile: its class, and its key lit on the Razer keyboard.
            keyboard.SendKeyDown(Keys.F2)
            Assert.Equal("Terrorist 2", live.Controls("lbl_Class_name").Text)
            Assert.True(RazerLit(Keys.F2, live._mseCSGOProfiles(1).Class_Color))

            ' F7, its first loadout: the macro starts; the fire button held pulls the mouse down by
            ' the loadout's burst (6 pixels over 300 ms, a third of it a shot of 100 ms).
            keyboard.SendKeyDown(Keys.F7)
            Assert.Equal("enabled", live.Controls("lbl_macro_status").Text)
            Dim pulled As String = "Move " & Cursor.Position.X & "," & (Cursor.Position.Y + 2)
            Dim pulls As Integer = Sent(pulled)
            mouse.SendButton(Core.Mouse.MouseKeys.Left, True)
            Threading.Thread.Sleep(250)
            mouse.SendButton(Core.Mouse.MouseKeys.Left, False)
            Assert.True(Sent(pulled) > pulls)

            ' The controller's X is the reload key.
            Dim reloads As Integer = Sent("KeyDown R device")
            Dim pad As Mse.Net.XInputWrapper.XboxController = Member(live, "_selectedController")
            pad.SetState(x:=True)
            Assert.True(Sent("KeyDown R device") > reloads)
            live.Close()
        End Using
    End Sub

    ''' <summary>An options or turn macro save the service answers with no result shows ERROR and leaves the window its objects for the retry.</summary>
    <Fact>
    Public Sub ASaveTheServiceAnswersWithNothingKeepsTheWindowsOptionsAndTurnMacro()
        Using live As New mse_main_Live_CSGO(LiveUser())
            ShowLive(live)
            Assert.Equal("ERROR", AcceptAnsweredWithNothing(_service, live, "primary_led"))
            Assert.NotNull(live._mseCSGOUserOptions)
            Assert.Equal("ERROR", AcceptAnsweredWithNothing(_service, live, "turnmacro_led"))
            Assert.NotNull(live._mseCSGOTurnMacro)
            Assert.NotNull(live._mseCSGOUserOptions)
        End Using
    End Sub

    <Fact>
    Public Sub ThreeLoadoutsOfAnotherRoleTakeThePlaceOfThreeShownOnes()
        Using main As New mse_Main_1024(_user)
            Dim client As New MseService.WebServiceSoapClient
            Dim macros As List(Of MseService.mseCSGOMacroDto) = client.getmseCSGOMacro(_user).ToList()
            Dim loadouts As New mse_container_loadouts_CSGO With {._weapons = client.getmseCSGOWeapon(_user)}
            client.Close()
            main.Controls.Find("mse_MainBody_container", True)(0).Controls.Add(loadouts)
            ' The tiles of a role with three loadouts, all in the top row, once slid in.
            Dim shown = Function(profile As Integer) Eventually(Function() loadouts.endAnimationShow AndAlso loadouts.Controls.Count = 3 AndAlso
                                                                       loadouts.Controls.OfType(Of mse_control_loadout_CSGO).All(Function(tile) tile._loadoutmacro.IdProfile = profile))
            loadouts._loadoutmacros = macros.Where(Function(m) m.IdProfile = 1).Take(3).ToList()
            loadouts.PlayAnimationLoadouts()
            Assert.True(shown(1))

            ' Another role's three: the shown tiles slide out and the new ones in.
            loadouts._loadoutmacros = macros.Where(Function(m) m.IdProfile = 2).Take(3).ToList()
            loadouts.PlayAnimationLoadouts()
            Assert.True(shown(2))
        End Using
    End Sub

End Class
