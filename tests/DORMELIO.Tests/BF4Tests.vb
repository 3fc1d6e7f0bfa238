''' <summary>
''' BF4's macro page and live window against the service stand-in on the address the program's
''' configuration names, over the data copy of PUBGTests.Service (its RGB keyboard is a Razer one).
''' </summary>
<Collection("The service on the configured address")>
Public Class BF4Tests
    Implements IClassFixture(Of PUBGTests.Service)

    Public Sub New(service As PUBGTests.Service)
    End Sub

    Private Shared Function Login() As MseService.mseUserDto
        Dim client As New MseService.WebServiceSoapClient
        Login = client.Login(New MseService.mseUserDto With {.UserName = "demo", .Email = "", .UserPassword = "demo1234"})
        client.Close()
    End Function

    ''' <summary>The macro page of the user's first loadout, with the data the loadout page hands it.</summary>
    Private Shared Function OpenMacroPage(main As mse_Main_1024) As mse_submain_Configure_BF4
        Dim client As New MseService.WebServiceSoapClient
        Dim page As New mse_submain_Configure_BF4 With {._loadoutmacro = client.getmseBF4Macro(main.clientUser)(0), ._mseBF4Weapons = client.getmseBF4Weapon(main.clientUser),
                                                       ._selectedclass = client.getmseBF4Class(main.clientUser)(0)}
        client.Close()
        main.Controls.Add(page)
        page.EndMainAnimation()
        Return page
    End Function

    Private Shared Sub Click(target As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, {EventArgs.Empty})
    End Sub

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

    ''' <summary>Lets the window's threads and messages run until the condition holds or 3 s pass.</summary>
    Private Shared Function Eventually(condition As Func(Of Boolean)) As Boolean
        Dim until As Date = Now.AddSeconds(3)
        Do Until condition() OrElse Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return condition()
    End Function

    Private Shared Function Sent(line As String) As Integer
        SyncLock Core.InputLog.Sent
            Return Core.InputLog.Sent.Where(Function(s) s = line).Count
        End SyncLock
    End Function

    <Fact>
    Public Sub TheLiveWindowFollowsTheClassAndLoadoutKeysAndTurnsFireAndControllerIntoInput()
        Dim user = Login()
        With user.mseUserDevices(0)
            .IdSupportedKeyboard = 2
            .Keyboard_LightEnabled = True
            .Controller_isEnabled = True
        End With
        Mse.Net.XInputWrapper.XboxController.Polling = True
        Using live As New mse_main_Live_BF4(user)
            live.Show()
            Dim member = Function(name As String) GetType(mse_main_Live_BF4).GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(live)
            Dim hook As GlobalMouseKeyboardLibrary.GlobalKeyboardHook = member("_localKeyboardHook")
            Dim bindings = live._mseBF4KeyBinding

            ' The Engineer's class key (F2) shows the class and lights the key on the Razer keyboard.
            hook.SendKeyDown(Keys.F2)
            hook.SendKeyUp(Keys.F2)
            Assert.Equal("Engineer", live.Controls("lbl_Class_name").Text)
            Dim lit As Color = New Mse_LocalDB.mse_SkinProvider().ColorFromHSV(live._mseBF4Profiles(1).Class_Color + 360, 1, 1)
            Dim key As Corale.Colore.Razer.Keyboard.Key = New mse_core_razer().getRazerKey(Keys.F2)
            Assert.True(Eventually(Function() Corale.Colore.Core.Keyboard.Instance(key).R = lit.R AndAlso Corale.Colore.Core.Keyboard.Instance(key).B = lit.B))

            ' The second loadout's key starts the macro on its primary weapon.
            hook.SendKeyDown(CType(live._loadoutmacros(1).Loadout_Key, Keys))
            Assert.Equal("enabled", live.Controls("lbl_macro_status").Text)
            Assert.Equal("Assault Carbine", live.Controls("lbl_weapon_name").Text)

            ' Firing pulls the mouse down by the burst value a shot; past the reload count, letting go reloads.
            Dim mouse As Core.MouseHook = member("_localMouseHook")
            Dim pulled As String = "Move " & Cursor.Position.X & "," & (Cursor.Position.Y + live._selectedLoadout.Primary_Normal_BurstValue)
            Dim reload As String = "KeyDown " & CType(bindings.Reload_Key, Keys).ToString & " device"
            Dim pulls As Integer = Sent(pulled)
            Dim reloads As Integer = Sent(reload)
            mouse.SendButton(Core.Mouse.MouseKeys.Left, True)
            Assert.True(Eventually(Function() Sent(pulled) - pulls > live._selectedLoadout.Primary_AutoReload_value))
            mouse.SendButton(Core.Mouse.MouseKeys.Left, False)
            Assert.True(Eventually(Function() Sent(reload) > reloads))

            ' The controller's D-pad right is the second gadget's key.
            CType(member("_selectedController"), Mse.Net.XInputWrapper.XboxController).SetState(dPadRight:=True)
            Assert.Equal(1, Sent("KeyDown " & CType(bindings.GadgetTwo_Key, Keys).ToString & " device"))
        End Using
    End Sub

End Class
