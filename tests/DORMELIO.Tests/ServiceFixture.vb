''' <summary>
''' The service stand-in hosted in this process on the address the program's configuration names (its
''' pages and windows make their own clients), over a copy of its data whose RGB keyboard is a Razer one.
''' The classes of the collection "The service on the configured address" each start one.
''' </summary>
Public Class ServiceFixture
    Implements IDisposable

    Private ReadOnly _data As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly _address As Uri
    Private _host As ServiceModel.ServiceHost

    Public Sub New()
        ' The tests make their windows on their own thread, which runs no message loop: the
        ' service's answers must not wait for one.
        WindowsFormsSynchronizationContext.AutoInstall = False
        CopyData(_data)
        Dim keyboards As String = IO.Path.Combine(_data, "ArrayOfMseSupportedKeyboardDto.xml")
        IO.File.WriteAllText(keyboards, IO.File.ReadAllText(keyboards).Replace("Generic</Keyboard_Manufacturer><Keyboard_Model>RGB", "Razer</Keyboard_Manufacturer><Keyboard_Model>RGB"))
        Dim config As New Xml.XmlDocument()
        config.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
        _address = New Uri(config.SelectSingleNode("/configuration/system.serviceModel/client/endpoint/@address").Value)
        _host = HostService(_address, _data)
    End Sub

    ''' <summary>
    ''' What answers on the address from now on: the stand-in again, no one (as when the network fails), or a
    ''' service whose every reply holds no result (as the service answers a save it could not make).
    ''' </summary>
    Public Sub AnswerWith(answer As Answering)
        _host.Close()
        If answer = Answering.StandIn Then _host = HostService(_address, _data)
        If answer = Answering.EmptyResults Then
            _host = New ServiceModel.ServiceHost(GetType(EmptyResults), _address)
            _host.AddServiceEndpoint(GetType(IEmptyResults), New ServiceModel.BasicHttpBinding, "")
            _host.Open()
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _host.Close()
        IO.Directory.Delete(_data, True)
    End Sub

End Class

Public Enum Answering
    StandIn
    NoOne
    EmptyResults
End Enum

<ServiceModel.ServiceContract>
Public Interface IEmptyResults
    <ServiceModel.OperationContract(Action:="*", ReplyAction:="*")>
    Function Answer(request As ServiceModel.Channels.Message) As ServiceModel.Channels.Message
End Interface

''' <summary>Answers each of the program's calls with its reply element, empty: the client reads a result of Nothing.</summary>
Public Class EmptyResults
    Implements IEmptyResults

    Public Function Answer(request As ServiceModel.Channels.Message) As ServiceModel.Channels.Message Implements IEmptyResults.Answer
        Dim reply As String = request.Headers.Action.Substring("http://tempuri.org/".Length) & "Response"
        Return ServiceModel.Channels.Message.CreateMessage(request.Version, request.Headers.Action & "Response",
                                                           Xml.XmlReader.Create(New IO.StringReader("<" & reply & " xmlns=""http://tempuri.org/""/>")))
    End Function
End Class

''' <summary>What the tests against the service stand-in share.</summary>
Public Module ServiceHelpers

    ''' <summary>The stand-in's data (the data folder beside the tests) copied to the folder.</summary>
    Public Sub CopyData(folder As String)
        Microsoft.VisualBasic.FileIO.FileSystem.CopyDirectory(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data"), folder)
    End Sub

    ''' <summary>
    ''' The service stand-in hosted in this process on the address, over the data in the folder. Loaded, not
    ''' referenced: the stand-in compiles the program's contract in, so a reference would make every
    ''' MseService name ambiguous here.
    ''' </summary>
    Public Function HostService(address As Uri, data As String) As ServiceModel.ServiceHost
        Dim server As Type = Reflection.Assembly.LoadFrom(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MseServer.exe")).GetType("DORMELIO.MseServer.WebService")
        Return server.GetMethod("Start").Invoke(Nothing, {address, data})
    End Function

    ''' <summary>The demo user, logged in through the program's own client.</summary>
    Public Function Login() As MseService.mseUserDto
        Dim client As New MseService.WebServiceSoapClient
        Login = client.Login(New MseService.mseUserDto With {.UserName = "demo", .Email = "", .UserPassword = "demo1234"})
        client.Close()
    End Function

    ''' <summary>
    ''' The demo user with the Razer RGB keyboard lit and the controller on, as the live windows' tests start.
    ''' </summary>
    Public Function LiveUser() As MseService.mseUserDto
        LiveUser = Login()
        With LiveUser.mseUserDevices(0)
            .IdSupportedKeyboard = 2
            .Keyboard_LightEnabled = True
            .Controller_isEnabled = True
        End With
    End Function

    ''' <summary>The live window shown, once the key-by-key lighting of its start is over (a key set before then may be painted over).</summary>
    Public Sub ShowLive(live As Form)
        live.Show()
        For Each name In {"tRazer", "tLogitech"}
            Dim lights As Threading.Thread = live.GetType().GetField(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(live)
            If lights IsNot Nothing AndAlso lights.IsAlive Then lights.Join(5000)
        Next
    End Sub

    ''' <summary>A key pressed and let go through the global keyboard hook stand-in.</summary>
    Public Sub Press(hook As GlobalMouseKeyboardLibrary.GlobalKeyboardHook, key As Keys)
        hook.SendKeyDown(key)
        hook.SendKeyUp(key)
    End Sub

    ''' <summary>Whether the key comes to show a class's colour (its hue as the profile holds it) on the Razer keyboard stand-in.</summary>
    Public Function RazerLit(key As Keys, hue As Integer) As Boolean
        Dim lit As Color = New Mse_LocalDB.mse_SkinProvider().ColorFromHSV(hue + 360, 1, 1)
        Dim razerKey As Corale.Colore.Razer.Keyboard.Key = New mse_core_razer().getRazerKey(key)
        Return Eventually(Function() Corale.Colore.Core.Keyboard.Instance(razerKey).R = lit.R AndAlso Corale.Colore.Core.Keyboard.Instance(razerKey).B = lit.B)
    End Function

    ''' <summary>Whether the key comes to show the hue on the Logitech keyboard stand-in (in percent, as the program hands it).</summary>
    Public Function LogitechLit(key As Integer, hue As Integer) As Boolean
        Dim lit As Color = New Mse_LocalDB.mse_SkinProvider().ColorFromHSV(hue, 1, 1)
        Dim name As keyboardNames = New mse_core_helper().getLogitechKey(key)
        Return Eventually(Function()
                              SyncLock mse_core_Logitech.Lighting
                                  Return mse_core_Logitech.KeyLighting.ContainsKey(name) AndAlso mse_core_Logitech.KeyLighting(name).Equals((lit.R * 100 \ 255, lit.G * 100 \ 255, lit.B * 100 \ 255))
                              End SyncLock
                          End Function)
    End Function

    ''' <summary>The user clicking the control.</summary>
    Public Sub Click(target As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' The user clicking the live window's LED and, in the tuning dialog it opens, Accept while the service
    ''' answers no result, then Accept again once the stand-in answers (Cancel if the dialog is still open).
    ''' What Accept read after the first save.
    ''' </summary>
    Public Function AcceptAnsweredWithNothing(service As ServiceFixture, live As Form, led As String) As String
        Dim accept As String = Nothing
        Dim save As New Timer With {.Interval = 200}
        AddHandler save.Tick, Sub()
                                  save.Stop()
                                  Dim dialog As Form = Application.OpenForms.OfType(Of Form).Single(Function(f) f.Owner Is live)
                                  service.AnswerWith(Answering.EmptyResults)
                                  Click(dialog.Controls("lbl_Accept"))
                                  service.AnswerWith(Answering.StandIn)
                                  accept = dialog.Controls("lbl_Accept").Text
                                  Click(dialog.Controls("lbl_Accept"))
                                  If dialog.Visible Then Click(dialog.Controls("lbl_Cancel"))
                              End Sub
        save.Start()
        Click(live.Controls.Find(led, True).Single())
        save.Dispose()
        Return accept
    End Function

    ''' <summary>A WithEvents member of a window that the tests cannot name (the hooks and the controller).</summary>
    Public Function Member(owner As Object, name As String) As Object
        Return owner.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(owner)
    End Function

    ''' <summary>Lets the window's threads and messages run until the condition holds or 3 s pass.</summary>
    Public Function Eventually(condition As Func(Of Boolean)) As Boolean
        Dim until As Date = Now.AddSeconds(3)
        Do Until condition() OrElse Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return condition()
    End Function

    ''' <summary>
    ''' How many of the input stand-in's records so far begin with this text ("KeyDown R device",
    ''' "Move "); the log is shared by every test, so a test counts from what it read at its start.
    ''' </summary>
    Public Function Sent(text As String) As Integer
        SyncLock Core.InputLog.Sent
            Return Core.InputLog.Sent.Where(Function(s) s.StartsWith(text)).Count
        End SyncLock
    End Function

End Module
