''' <summary>
''' CSGO: a key saved on the Sub Macros page, and the live window turning the keys, the mouse and
''' the controller into the macro's input and lights, against the service stand-in hosted in this
''' process where the program's configuration sends its calls, over a copy of its data.
''' </summary>
Public Class CSGOTests
    Implements IDisposable

    Private ReadOnly _data As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly _host As ServiceModel.ServiceHost
    Private ReadOnly _user As MseService.mseUserDto

    Public Sub New()
        Dim here As String = AppDomain.CurrentDomain.BaseDirectory
        Microsoft.VisualBasic.FileIO.FileSystem.CopyDirectory(IO.Path.Combine(here, "data"), _data)
        Dim client As New MseService.WebServiceSoapClient()
        Dim server As Type = Reflection.Assembly.LoadFrom(IO.Path.Combine(here, "MseServer.exe")).GetType("DORMELIO.MseServer.WebService")
        _host = server.GetMethod("Start").Invoke(Nothing, {client.Endpoint.Address.Uri, _data})
        _user = client.Login(New MseService.mseUserDto With {.UserName = "demo", .Email = "", .UserPassword = "demo1234"})
        client.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _host.Close()
        IO.Directory.Delete(_data, True)
    End Sub

    ''' <summary>The Sub Macros page as the main window opens it.</summary>
    Private Function OpenSubMacros() As mse_submain_KeySubMacro_CSGO
        Dim page As New mse_submain_KeySubMacro_CSGO
        Dim main As New mse_Main_1024(_user)
        main.Controls.Add(page)
        page.EndMainAnimation()
        Return page
    End Function

    <Fact>
    Public Sub ABunnyHopKeyChangedOnTheSubMacrosPageIsThereWhenThePageOpensAgain()
        Dim page = OpenSubMacros()
        Dim extra As Control = page.Controls("Mse_control_Keybinding_extra1")
        Assert.Equal(Keys.Multiply, CType(page._mseCSGOBunnyHopMacro.BunnyHop_Key, Keys))

        CObj(extra.Controls("bunnyhop_key")).key = Keys.J

        Dim again = OpenSubMacros()
        Assert.Equal(Keys.J, CType(again._mseCSGOBunnyHopMacro.BunnyHop_Key, Keys))
        Assert.Equal(Keys.J, CObj(again.Controls("Mse_control_Keybinding_extra1").Controls("bunnyhop_key")).key)
    End Sub

    ''' <summary>A field of the window's that the pieces declare Friend (the hooks, the controller).</summary>
    Private Shared Function Part(live As mse_main_Live_CSGO, name As String) As Object
        Return GetType(mse_main_Live_CSGO).GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(live)
    End Function

    Private Shared Function Sent(what As String) As String()
        SyncLock Core.InputLog.Sent
            Return Core.InputLog.Sent.Where(Function(s) s.StartsWith(what)).ToArray()
        End SyncLock
    End Function

    <Fact>
    Public Sub TheLiveWindowTurnsKeysMouseAndControllerIntoTheMacrosInputAndLights()
        With _user.mseUserDevices(0)
            .IdSupportedKeyboard = 3
            .Keyboard_LightEnabled = True
            .Controller_isEnabled = True
        End With
        Mse.Net.XInputWrapper.XboxController.Polling = True
        Using live As New mse_main_Live_CSGO(_user)
            live.Show()
            Dim keyboard As GlobalMouseKeyboardLibrary.GlobalKeyboardHook = Part(live, "_localKeyboardHook")
            Dim mouse As Core.MouseHook = Part(live, "_localMouseHook")

            ' F2, the class key of the second profile: its class, and its key lit on the Razer keyboard.
            keyboard.SendKeyDown(Keys.F2)
            Assert.Equal("Terrorist 2", live.Controls("lbl_Class_name").Text)
            Dim hue As Color = New Mse_LocalDB.mse_SkinProvider().ColorFromHSV(-133 + 360, 1, 1)
            Dim key As Corale.Colore.Razer.Keyboard.Key = New mse_core_razer().getRazerKey(Keys.F2)
            Assert.Equal(CUInt(hue.R * 65536 + hue.G * 256 + hue.B), CUInt(Corale.Colore.Core.Keyboard.Instance(key)))

            ' F7, its first loadout: the macro starts; the fire button held pulls the mouse down by
            ' the loadout's burst (6 pixels over 300 ms, a third of it a shot of 100 ms).
            keyboard.SendKeyDown(Keys.F7)
            Assert.Equal("enabled", live.Controls("lbl_macro_status").Text)
            Dim at As Point = Cursor.Position
            mouse.SendButton(Core.Mouse.MouseKeys.Left, True)
            Threading.Thread.Sleep(250)
            mouse.SendButton(Core.Mouse.MouseKeys.Left, False)
            Assert.Contains("Move " & at.X & "," & (at.Y + 2), Sent("Move"))

            ' The controller's X is the reload key.
            Dim pad As Mse.Net.XInputWrapper.XboxController = Part(live, "_selectedController")
            pad.SetState(x:=True)
            Assert.Contains("KeyDown R device", Sent("KeyDown"))
            live.Close()
        End Using
    End Sub

End Class
