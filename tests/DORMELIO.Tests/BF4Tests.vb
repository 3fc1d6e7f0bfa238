''' <summary>
''' BF4's loadout page, macro page and live window against the service stand-in on the address the
''' program's configuration names (ServiceFixture).
''' </summary>
<Collection("The service on the configured address")>
Public Class BF4Tests
    Implements IClassFixture(Of ServiceFixture)

    Private ReadOnly _service As ServiceFixture

    Public Sub New(service As ServiceFixture)
        _service = service
    End Sub

    ''' <summary>The macro page of the user's first loadout, with the data the loadout page hands it.</summary>
    Private Shared Function OpenMacroPage(main As mse_Main_1024) As mse_submain_Configure_BF4
        Dim client As New MseService.WebServiceSoapClient
        Dim page As New mse_submain_Configure_BF4 With {._loadoutmacro = client.getmseBF4Macro(main.clientUser)(0), ._weapons = client.getmseBF4Weapon(main.clientUser),
                                                       ._selectedclass = client.getmseBF4Class(main.clientUser)(0)}
        client.Close()
        main.Controls.Add(page)
        page.EndMainAnimation()
        Return page
    End Function

    <Fact>
    Public Sub BurstsEditedForBothWeaponsAreSavedTogetherAndComeBack()
        Using main As New mse_Main_1024(Login())
            Dim burst = Function(page As Control) CType(page.Controls.OfType(Of mse_control_bursted_macro_BF4).First().Controls("burst_value"), mse_small_numeric_Horizontal)
            Dim first = OpenMacroPage(main)
            burst(first).numericValue = 7
            ' Picking the secondary weapon keeps the primary's edit in the loadout.
            Click(first.Controls.OfType(Of mse_control_weaponselector_BF4).First().Controls("Secondary_Macro"))
            burst(first).numericValue = 2
            Click(first.Controls("button_save"))

            Dim again = OpenMacroPage(main)
            Assert.Equal(7, again._loadoutmacro.Primary_Normal_BurstValue)
            Assert.Equal(2, again._loadoutmacro.Secondary_Normal_BurstValue)
            Assert.Equal(7, burst(again).numericValue)
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingASecondClassOnTheLoadoutPageShowsItsLoadouts()
        Using main As New mse_Main_1024(Login())
            ' The loadout page as the main window opens it: once slid in, loaded and on its first class.
            Dim page As New mse_main_Configure_BF4
            main.Controls.Find("mse_MainBody_container", True)(0).Controls.Add(page)
            page.EndMainAnimation()
            page.initClass()
            Dim loadout As mse_control_selectedloadout_BF4 = page.Controls("Mse_control_selectedloadout1")
            ' The loadout panel in place, on the first loadout of the profile (its tiles shown before it).
            Dim shown = Function(profile As Integer) Eventually(Function() page.endAnimationShow_loadout AndAlso If(loadout._loadoutmacro?.IdProfile, 0) = profile)
            Assert.True(shown(1))

            ' The Engineer's loadouts take the place of the Assault's, two rows of four, the first in the loadout panel.
            Click(page.Controls("Mse_control_classes1").Controls("lblEngineer"))
            Assert.True(shown(2))
            Assert.Equal(8, page.Controls("Mse_container_loadouts1").Controls.Count)
        End Using
    End Sub

    <Fact>
    Public Sub AColourTurnedOffOnTheLoadoutPageStaysOffWhenTheKeyIsChangedBeforeSaving()
        Using main As New mse_Main_1024(Login())
            Dim page As New mse_main_Configure_BF4
            main.Controls.Find("mse_MainBody_container", True)(0).Controls.Add(page)
            page.EndMainAnimation()
            page.initClass()
            Dim loadout As mse_control_selectedloadout_BF4 = page.Controls("Mse_control_selectedloadout1")
            Dim selectedClass As Control = page.Controls("Mse_control_selectedclass1")
            Click(page.Controls("Mse_control_classes1").Controls("lblSniper"))
            Assert.True(Eventually(Function() page.endAnimationShow_loadout AndAlso If(loadout._loadoutmacro?.IdProfile, 0) = 4))

            ' On the class panel and on the loadout panel the user double-clicks the colour to turn it
            ' off, then picks a new key, which is saved at once.
            Dim doubleClick = Sub(picker As Control) GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(picker, {EventArgs.Empty})
            doubleClick(selectedClass.Controls("lbl_class_color"))
            CObj(selectedClass.Controls("lbl_class_key")).key = Keys.J
            doubleClick(loadout.Controls("lbl_loadout_color"))
            CObj(loadout.Controls("lbl_loadout_key")).key = Keys.K

            Dim client As New MseService.WebServiceSoapClient
            Assert.False(client.getmseBF4Profile(main.clientUser).Single(Function(p) p.Class_Key = Keys.J).Class_Color_ON)
            Assert.False(client.getmseBF4Macro(main.clientUser).Single(Function(m) m.Loadout_Key = Keys.K).Loadout_Primary_Color_ON)
            client.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ARevivesColourTurnedOffShowsGreyOnTheLoadoutPagesKeyboard()
        Using main As New mse_Main_1024(Login())
            Dim client As New MseService.WebServiceSoapClient
            Dim revive As MseService.mseBF4ReviveMacroDto = client.getmseBF4ReviveMacro(main.clientUser)
            revive.Revive_Color_ON = False
            client.UpdatemseBF4ReviveMacro(main.clientUser, revive)
            client.Close()

            Dim page As New mse_main_Configure_BF4
            main.Controls.Find("mse_MainBody_container", True)(0).Controls.Add(page)
            page.EndMainAnimation()
            page.initClass()
            ' The keyboard's highlights, once rebuilt after the loadout panel slides in.
            Dim keyboard As mse_control_Keyboard = page.Controls("Mse_control_Keyboard1")
            Dim reviveKey = Function() keyboard.HighLightedKey?.FirstOrDefault(Function(k) k.msekeyCode = revive.Revive_Key AndAlso k.keyType = enumTypeKey.submacro)
            Assert.True(Eventually(Function() reviveKey() IsNot Nothing))
            Assert.False(reviveKey()._stateON)
        End Using
    End Sub

    <Fact>
    Public Sub TheLiveWindowFollowsTheClassAndLoadoutKeysAndTurnsFireAndControllerIntoInput()
        Using live As New mse_main_Live_BF4(LiveUser())
            ShowLive(live)
            Dim hook As GlobalMouseKeyboardLibrary.GlobalKeyboardHook = Member(live, "_localKeyboardHook")
            Dim bindings = live._mseBF4KeyBinding

            ' The Engineer's class key (F2) shows the class and lights the key on the Razer keyboard.
            Press(hook, Keys.F2)
            Assert.Equal("Engineer", live.Controls("lbl_Class_name").Text)
            Assert.True(RazerLit(Keys.F2, live._mseBF4Profiles(1).Class_Color))

            ' The second loadout's key starts the macro on its primary weapon.
            Press(hook, CType(live._loadoutmacros(1).Loadout_Key, Keys))
            Assert.Equal("enabled", live.Controls("lbl_macro_status").Text)
            Assert.Equal("Engineer Carbine", live.Controls("lbl_weapon_name").Text)

            ' Firing pulls the mouse down by the burst value a shot; past the reload count, letting go reloads.
            Dim mouse As Core.MouseHook = Member(live, "_localMouseHook")
            Dim pulled As String = "Move " & Cursor.Position.X & "," & (Cursor.Position.Y + live._selectedLoadout.Primary_Normal_BurstValue)
            Dim reload As String = "KeyDown " & CType(bindings.Reload_Key, Keys).ToString & " device"
            Dim pulls As Integer = Sent(pulled)
            Dim reloads As Integer = Sent(reload)
            mouse.SendButton(Core.Mouse.MouseKeys.Left, True)
            Assert.True(Eventually(Function() Sent(pulled) - pulls > live._selectedLoadout.Primary_AutoReload_value))
            mouse.SendButton(Core.Mouse.MouseKeys.Left, False)
            Assert.True(Eventually(Function() Sent(reload) > reloads))

            ' The controller's D-pad right is the second gadget's key.
            Dim gadget As String = "KeyDown " & CType(bindings.GadgetTwo_Key, Keys).ToString & " device"
            Dim gadgets As Integer = Sent(gadget)
            CType(Member(live, "_selectedController"), Mse.Net.XInputWrapper.XboxController).SetState(dPadRight:=True)
            Assert.Equal(gadgets + 1, Sent(gadget))
        End Using
    End Sub

    <Fact>
    Public Sub TheControllersXReloadsAgainOnceTheTuningDialogIsClosed()
        Using live As New mse_main_Live_BF4(LiveUser())
            ShowLive(live)
            ' The user cancels the tuning dialog once it is open (it holds the click until closed).
            Dim cancel As New Timer With {.Interval = 200}
            AddHandler cancel.Tick, Sub() Application.OpenForms.OfType(Of mse_anchorTuning).ToList().ForEach(Sub(dialog) Click(dialog.Controls("lbl_Cancel")))
            cancel.Start()
            Click(live.Controls("btnTuning"))
            cancel.Dispose()

            Dim reload As String = "KeyDown " & CType(live._mseBF4KeyBinding.Reload_Key, Keys).ToString & " device"
            Dim reloads As Integer = Sent(reload)
            CType(Member(live, "_selectedController"), Mse.Net.XInputWrapper.XboxController).SetState(x:=True)
            Assert.Equal(reloads + 1, Sent(reload))
        End Using
    End Sub

    ''' <summary>An options save the service answers with no result shows ERROR and leaves the window its options for the retry.</summary>
    <Fact>
    Public Sub AnOptionsSaveTheServiceAnswersWithNothingKeepsTheWindowsOptions()
        Using live As New mse_main_Live_BF4(LiveUser())
            ShowLive(live)
            Assert.Equal("ERROR", AcceptAnsweredWithNothing(_service, live, "primary_led"))
            Assert.NotNull(live._mseBF4UserOptions)
        End Using
    End Sub

    <Fact>
    Public Sub OnTheLogitechKeyboardTheClassKeysLightAndDimAndTheLoadoutKeyLightsWhenTheMacroStarts()
        Dim user As MseService.mseUserDto = LiveUser()
        user.mseUserDevices(0).IdSupportedKeyboard = 4
        Using live As New mse_main_Live_BF4(user)
            ShowLive(live)
            Dim hook As GlobalMouseKeyboardLibrary.GlobalKeyboardHook = Member(live, "_localKeyboardHook")
            ' Whether the key comes to show the hue on the Logitech keyboard stand-in (in percent, as the program hands it).
            Dim logitechLit = Function(key As Integer, hue As Integer) As Boolean
                                  Dim lit As Color = New Mse_LocalDB.mse_SkinProvider().ColorFromHSV(hue, 1, 1)
                                  Dim name As keyboardNames = New mse_core_helper().getLogitechKey(key)
                                  Return Eventually(Function()
                                                        SyncLock mse_core_Logitech.Lighting
                                                            Return mse_core_Logitech.KeyLighting.ContainsKey(name) AndAlso mse_core_Logitech.KeyLighting(name).Equals((lit.R * 100 \ 255, lit.G * 100 \ 255, lit.B * 100 \ 255))
                                                        End SyncLock
                                                    End Function)
                              End Function
            Dim old As MseService.mseBF4ProfileDto = live._selectedprofile

            ' The Engineer's class key (F2) lights, the class key left dims.
            Press(hook, Keys.F2)
            Assert.True(logitechLit(Keys.F2, live._mseBF4Profiles(1).Class_Color + 360))
            Assert.True(logitechLit(old.Class_Key, old.Class_Color + 180))

            ' The second loadout's key starts the macro and lights.
            Dim loadout As MseService.mseBF4MacroDto = live._loadoutmacros(1)
            Press(hook, CType(loadout.Loadout_Key, Keys))
            Assert.True(logitechLit(loadout.Loadout_Key, loadout.Loadout_Primary_Color + 360))
        End Using
    End Sub

    <Fact>
    Public Sub OnTheLogitechKeyboardTheSecondKnifeKeyShowsItsOwnColour()
        Dim user As MseService.mseUserDto = LiveUser()
        user.mseUserDevices(0).IdSupportedKeyboard = 4
        Dim client As New MseService.WebServiceSoapClient
        Dim bindings As MseService.mseBF4KeyBindingDto = client.getmseBF4KeyBinding(user)
        Dim unbound As Integer = bindings.Knife_Key2
        bindings.Knife_Key2 = Keys.K
        client.UpdatemseBF4KeyBinding(user, bindings)
        Try
            Using live As New mse_main_Live_BF4(user)
                ShowLive(live)
                Assert.True(LogitechLit(Keys.K, bindings.Knife_Color2 + 180))
            End Using
        Finally
            bindings.Knife_Key2 = unbound
            client.UpdatemseBF4KeyBinding(user, bindings)
            client.Close()
        End Try
    End Sub

End Class
