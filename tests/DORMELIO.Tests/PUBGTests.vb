''' <summary>
''' PUBG's key-binding page and live window against the service stand-in (ServiceFixture).
''' </summary>
<Collection("The service on the configured address")>
Public Class PUBGTests
    Implements IClassFixture(Of ServiceFixture)

    Public Sub New(service As ServiceFixture)
    End Sub

    <Fact>
    Public Sub AKeyChangedOnTheKeyBindingPageIsSavedAndShownWhenThePageOpensAgain()
        Using main As New mse_Main_1024(Login())
            Dim body As Control = main.Controls.Find("mse_MainBody_container", True)(0)
            Dim page As New mse_submain_KeyBinding_PUBG
            body.Controls.Add(page)
            page.EndMainAnimation()
            Dim reload As Object = page.Controls.OfType(Of mse_control_Keybinding_action_PUBG).First().Controls("reload_key")
            reload.key = Keys.T

            Dim again As New mse_submain_KeyBinding_PUBG
            body.Controls.Add(again)
            again.EndMainAnimation()
            Assert.Equal(Keys.T, CType(again._msePUBGKeyBinding.Reload_Key, Keys))
            Assert.Equal(Keys.T, CType(again.Controls.OfType(Of mse_control_Keybinding_action_PUBG).First().Controls("reload_key"), Object).key)
        End Using
    End Sub

    ''' <summary>Changing the prone colour shows SAVE, as every other action's colour does, and SAVE keeps it.</summary>
    <Fact>
    Public Sub AProneColourChangedOnTheKeyBindingPageShowsSaveAndIsSaved()
        Using main As New mse_Main_1024(Login())
            main.Show()
            Dim body As Control = main.Controls.Find("mse_MainBody_container", True)(0)
            Dim page As New mse_submain_KeyBinding_PUBG
            body.Controls.Add(page)
            page.EndMainAnimation()
            Dim save As Control = page.Controls("button_save")
            Assert.False(save.Visible)
            CType(page.Controls.OfType(Of mse_control_Keybinding_action_PUBG).First().Controls("prone_color"), mse_small_colorpicker).numericValue = 40
            Assert.True(save.Visible)
            Click(save)

            Dim again As New mse_submain_KeyBinding_PUBG
            body.Controls.Add(again)
            again.EndMainAnimation()
            Assert.Equal(40, again._msePUBGKeyBinding.Prone_Color)
        End Using
    End Sub

    <Fact>
    Public Sub TheLiveWindowLightsTheClassKeyFiresTheKickbackAndSendsTheControllersKeys()
        Using live As New mse_main_Live_PUBG(LiveUser())
            ShowLive(live)
            Dim status As Control = live.Controls("lbl_macro_status")
            Assert.True(Eventually(Function() status.Text = "disabled"))
            Dim hook As GlobalMouseKeyboardLibrary.GlobalKeyboardHook = Member(live, "_localKeyboardHook")
            Dim mouse As Core.MouseHook = Member(live, "_localMouseHook")

            ' The Duo class key (F2): its name shows and its key takes the class colour on the Razer keyboard.
            Threading.Thread.Sleep(1000)
            Press(hook, Keys.F2)
            Assert.Equal("Duo", live.Controls("lbl_Class_name").Text)
            Assert.True(RazerLit(Keys.F2, live._msePUBGProfiles(1).Class_Color))

            ' Its first loadout's key (F7) starts the macros; the fire button then pulls the mouse down.
            Press(hook, Keys.F7)
            Assert.Equal("enabled", status.Text)
            Dim moves As Integer = Sent("Move ")
            mouse.SendButton(Core.Mouse.MouseKeys.Left, True)
            Assert.True(Eventually(Function() Sent("Move ") > moves))
            mouse.SendButton(Core.Mouse.MouseKeys.Left, False)

            ' The controller's X is the reload key.
            Dim reload As String = "KeyDown " & CType(live._msePUBGKeyBinding.Reload_Key, Keys).ToString() & " device"
            Dim reloads As Integer = Sent(reload)
            Dim controller As Mse.Net.XInputWrapper.XboxController = Member(live, "_selectedController")
            controller.SetState(x:=True)
            Assert.True(Sent(reload) > reloads)
        End Using
    End Sub

    <Fact>
    Public Sub ThreeLoadoutsOfAnotherClassTakeThePlaceOfThreeShownOnes()
        Using main As New mse_Main_1024(Login())
            Dim client As New MseService.WebServiceSoapClient
            Dim macros As List(Of MseService.msePUBGMacroDto) = client.getmsePUBGMacro(main.clientUser).ToList()
            Dim loadouts As New mse_container_loadouts_PUBG With {._weapons = client.getmsePUBGWeapon(main.clientUser)}
            client.Close()
            main.Controls.Find("mse_MainBody_container", True)(0).Controls.Add(loadouts)
            ' The cards of a class with three loadouts, all in the top row, once slid in.
            Dim shown = Function(profile As Integer) Eventually(Function() loadouts.endAnimationShow AndAlso loadouts.Controls.Count = 3 AndAlso
                                                                       loadouts.Controls.OfType(Of mse_control_loadout_PUBG).All(Function(card) card._loadoutmacro.IdProfile = profile))
            loadouts._loadoutmacros = macros.Where(Function(m) m.IdProfile = 1).Take(3).ToList()
            loadouts.PlayAnimationLoadouts()
            Assert.True(shown(1))

            ' Another class's three: the shown cards slide out and the new ones in.
            loadouts._loadoutmacros = macros.Where(Function(m) m.IdProfile = 2).Take(3).ToList()
            loadouts.PlayAnimationLoadouts()
            Assert.True(shown(2))
        End Using
    End Sub

End Class
