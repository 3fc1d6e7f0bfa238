''' <summary>
''' The start: the login window sends what is typed into its request to the service stand-in (hosted in
''' this process where the program's configuration sends the login); an accepted user opens the main
''' window, a refused one is shown the server's answer.
''' </summary>
<Collection("The service on the configured address")>
Public Class StartTests
    Implements IClassFixture(Of ServiceFixture), IDisposable

    Private ReadOnly _before As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
    Private ReadOnly _login As New mse_Login
    Private ReadOnly _service As ServiceFixture

    Public Sub New(service As ServiceFixture)
        _service = service
        _login.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each main As mse_Main_1024 In Opened().ToList()
            main.Close()
        Next
        _login.Dispose()
    End Sub

    ''' <summary>The main windows the login has opened.</summary>
    Private Function Opened() As IEnumerable(Of mse_Main_1024)
        Return Application.OpenForms.OfType(Of mse_Main_1024).Except(_before.OfType(Of mse_Main_1024))
    End Function

    Private Function Shown(Of T As Control)(parent As Control) As T
        Return parent.Controls.OfType(Of T).Single()
    End Function

    Private Sub LogIn(name As String, password As String)
        Dim request = Shown(Of mse_control_LoginRequest)(_login)
        request.SetUserName(name)
        request.SetUserPassword(password)
        request.Login_mse()
    End Sub

    <Fact>
    Public Sub TheRightPasswordOpensTheMainWindowForTheUser()
        LogIn("demo", "demo1234")
        Dim main As mse_Main_1024 = Opened().Single()
        Assert.Equal("OK", main.clientUser.Response_Server)
        Assert.Equal("demo", main.Controls.Find("lblUsernameValue", True).Single().Text)
        Assert.True(_login.IsDisposed)
    End Sub

    <Fact>
    Public Sub AWrongPasswordShowsTheServersRefusal()
        LogIn("demo", "demo12345")
        Dim response = Shown(Of mse_control_LoginResponse)(_login)
        Assert.True(response.Visible)
        Assert.False(Shown(Of mse_control_LoginRequest)(_login).Visible)
        Assert.Equal("Wrong user name or password!", response.Controls("mse_label_Server_Response").Text)
        Assert.Empty(Opened())
    End Sub

    <Fact>
    Public Sub ALoginNoOneOrNothingAnswersShowsWhyAndBackWorks()
        Dim response = Shown(Of mse_control_LoginResponse)(_login)
        Try
            _service.AnswerWith(Answering.NoOne)
            LogIn("demo", "demo1234")
            Assert.True(response.Visible)
            Assert.NotEmpty(response.Controls("mse_label_Server_Response").Text)
            Click(response.Controls.Find("mse_button_back", True).Single())
            Assert.True(Shown(Of mse_control_LoginRequest)(_login).Visible)
            _service.AnswerWith(Answering.EmptyResults)
            LogIn("demo", "demo1234")
            Assert.True(response.Visible)
            Assert.Empty(Opened())
        Finally
            _service.AnswerWith(Answering.StandIn)
        End Try
    End Sub

    <Fact>
    Public Sub TheLoginWindowsMinimizeAndScreenButtonsPassTheirClicksOn()
        Dim clicked As New List(Of Object)
        Dim minimize = Shown(Of mse_control_MinimizeButton)(_login)
        Dim screens = Shown(Of mse_control_MultiScreenButton)(_login)
        AddHandler minimize.ImageButton_Click, Sub(sender, e) clicked.Add(minimize)
        AddHandler screens.ImageButton_Click, Sub(sender, e) clicked.Add(screens)
        Click(minimize)
        Click(screens)
        Assert.Equal({CObj(minimize), screens}, clicked)
    End Sub

End Class
