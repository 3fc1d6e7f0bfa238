''' <summary>
''' The service stand-in (stubs/MseServer) answering the program's own WebServiceSoapClient: logging in,
''' keeping what a user saves, and the password the user has. Each test hosts the stand-in
''' in this process on a free loopback port, over a copy of its data.
''' </summary>
Public Class ServiceTests
    Implements IDisposable

    Private ReadOnly _data As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly _host As ServiceModel.ServiceHost
    Private ReadOnly _client As MseService.WebServiceSoapClient

    Public Sub New()
        CopyData(_data)
        Dim port As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        port.Start()
        Dim address As New Uri("http://127.0.0.1:" & CType(port.LocalEndpoint, Net.IPEndPoint).Port & "/MseService/WebService.asmx")
        port.Stop()
        _host = HostService(address, _data)
        ' The parameterless client takes the program's configured address, a fixed port.
        _client = New MseService.WebServiceSoapClient(New ServiceModel.BasicHttpBinding With {.MaxReceivedMessageSize = Integer.MaxValue},
                                                      New ServiceModel.EndpointAddress(address))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _client.Close()
        _host.Close()
        IO.Directory.Delete(_data, True)
    End Sub

    Private Function Login(name As String, password As String) As MseService.mseUserDto
        Return _client.Login(New MseService.mseUserDto With {.UserName = name, .Email = "", .UserPassword = password})
    End Function

    <Fact>
    Public Sub TheRightPasswordGetsTheUsersSettingsAndDevices()
        Dim user = Login("demo", "demo1234")
        Assert.Equal("OK", user.Response_Server)
        Assert.Equal("0,0", user.mseUserSettings(0).Skin_Custom)
        Assert.Equal("UK", user.mseUserDevices(0).Keyboard_Layout)
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsRefusedWithoutSettings()
        Dim user = _client.Login(New MseService.mseUserDto With {.UserName = "", .Email = "demo@example.org", .UserPassword = "demo12345"})
        Assert.Equal("Wrong user name or password!", user.Response_Server)
        Assert.Null(user.mseUserSettings)
    End Sub

    <Fact>
    Public Sub ASavedKeyBindingComesBack()
        Dim user = Login("demo", "demo1234")
        Dim bindings = _client.getmseBF1KeyBinding(user)
        bindings.Reload_Key = Keys.T
        Assert.True(_client.UpdatemseBF1KeyBinding(user, bindings))
        Assert.Equal(Keys.T, CType(_client.getmseBF1KeyBinding(user).Reload_Key, Keys))
    End Sub

    <Fact>
    Public Sub TheNextLoginChecksTheChangedPassword()
        Dim user = Login("tester", "tester123")
        user.UserPassword = "changed99"
        _client.UpdatePassword(user)
        Assert.Equal("Wrong user name or password!", Login("tester", "tester123").Response_Server)
        Assert.Equal("OK", Login("tester", "changed99").Response_Server)
    End Sub

End Class
