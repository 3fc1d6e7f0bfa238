''' <summary>
''' PUBG's key-binding page and live window against the service stand-in, hosted in this process on
''' the address the program's configuration names (its pages make their own clients), over a copy of
''' its data whose RGB keyboard is a Razer one.
''' </summary>
<Collection("The service on the configured address")>
Public Class PUBGTests
    Implements IClassFixture(Of PUBGTests.Service)

    Public Class Service
        Implements IDisposable

        Private ReadOnly _data As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        Private ReadOnly _host As ServiceModel.ServiceHost

        Public Sub New()
            ' The tests make their windows on their own thread, which runs no message loop: the
            ' service's answers must not wait for one.
            WindowsFormsSynchronizationContext.AutoInstall = False
            Dim here As String = AppDomain.CurrentDomain.BaseDirectory
            Microsoft.VisualBasic.FileIO.FileSystem.CopyDirectory(IO.Path.Combine(here, "data"), _data)
            Dim keyboards As String = IO.Path.Combine(_data, "ArrayOfMseSupportedKeyboardDto.xml")
            IO.File.WriteAllText(keyboards, IO.File.ReadAllText(keyboards).Replace("Generic</Keyboard_Manufacturer><Keyboard_Model>RGB", "Razer</Keyboard_Manufacturer><Keyboard_Model>RGB"))
            Dim config As New Xml.XmlDocument()
            config.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
            Dim address As New Uri(config.SelectSingleNode("/configuration/system.serviceModel/client/endpoint/@address").Value)
            Dim server As Type = Reflection.Assembly.LoadFrom(IO.Path.Combine(here, "MseServer.exe")).GetType("DORMELIO.MseServer.WebService")
            _host = server.GetMethod("Start").Invoke(Nothing, {address, _data})
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _host.Close()
            IO.Directory.Delete(_data, True)
        End Sub
    End Class

    Public Sub New(service As Service)
    End Sub

    Private Shared Function Login() As MseService.mseUserDto
        Dim client As New MseService.WebServiceSoapClient
        Login = client.Login(New MseService.mseUserDto With {.UserName = "demo", .Email = "", .UserPassword = "demo1234"})
        client.Close()
    End Function

    ''' <summary>A WithEvents member of the window the tests cannot name (the hooks and the controller).</summary>
    Private Shared Function Member(owner As Object, name As String) As Object
        Return owner.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(owner)
    End Function

    ''' <summary>Lets the window's threads and messages run until the condition holds or 3 s pass.</summary>
    Private Shared Function Eventually(condition As Func(Of Boolean)) As Boolean
        Dim until As Date = Now.AddSeconds(3)
        Do Until condition() OrElse Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return condition()
    End Function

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

    <Fact>
    Public Sub TheLiveWindowLightsTheClassKeyFiresTheKickbackAndSendsTheControllersKeys()
        Dim user = Login()
        With user.mseUserDevices(0)
            .IdSupportedKeyboard = 2
            .Keyboard_LightEnabled = True
            .Controller_isEnabled = True
        End With
        Mse.Net.XInputWrapper.XboxController.Polling = True
        Using live As New mse_main_Live_PUBG(user)
            live.Show()
            Dim status As Control = live.Controls("lbl_macro_status")
            Assert.True(Eventually(Function() status.Text = "disabled"))
            Dim hook As GlobalMouseKeyboardLibrary.GlobalKeyboardHook = Member(live, "_localKeyboardHook")
            Dim mouse As Core.MouseHook = Member(live, "_localMouseHook")

            ' The Duo class key (F2): its name shows and its key takes the class colour on the Razer keyboard.
            Threading.Thread.Sleep(1000)
            hook.SendKeyDown(Keys.F2)
            hook.SendKeyUp(Keys.F2)
            Assert.Equal("Duo", live.Controls("lbl_Class_name").Text)
            Dim skin As New Mse_LocalDB.mse_SkinProvider
            Dim duo As Color = skin.ColorFromHSV(live._msePUBGProfiles(1).Class_Color + 360, 1, 1)
            Dim razerKey As Corale.Colore.Razer.Keyboard.Key = New mse_core_razer().getRazerKey(Keys.F2)
            Assert.True(Eventually(Function() Corale.Colore.Core.Keyboard.Instance(razerKey).R = duo.R AndAlso Corale.Colore.Core.Keyboard.Instance(razerKey).B = duo.B))

            ' Its first loadout's key (F7) starts the macros; the fire button then pulls the mouse down.
            hook.SendKeyDown(Keys.F7)
            hook.SendKeyUp(Keys.F7)
            Assert.Equal("enabled", status.Text)
            Dim sent As Integer = Core.InputLog.Sent.Count
            mouse.SendButton(Core.Mouse.MouseKeys.Left, True)
            Assert.True(Eventually(Function() Core.InputLog.Sent.Skip(sent).Any(Function(s) s.StartsWith("Move "))))
            mouse.SendButton(Core.Mouse.MouseKeys.Left, False)

            ' The controller's X is the reload key.
            Dim controller As Mse.Net.XInputWrapper.XboxController = Member(live, "_selectedController")
            controller.SetState(x:=True)
            Assert.Contains("KeyDown " & CType(live._msePUBGKeyBinding.Reload_Key, Keys).ToString() & " device", Core.InputLog.Sent)
        End Using
    End Sub

End Class
