''' <summary>
''' The first window: it hosts the login request, shows the server's answer when a login is
''' refused, and hands an accepted user to the main window.
''' </summary>
Public Class mse_Login

    ''' <summary>
    ''' Written by mse_control_LoginRequest.Login_mse just before it calls the service, and read
    ''' here once the service has accepted the user.
    ''' </summary>
    Public _rememberme As Boolean
    Public _rememberUser As String
    Public _rememberPassword As String

    Private Const _mse_iniSettings_FileName As String = "Mse_Settings.ini"

    Private Sub mse_Login_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            NewLoginRequest()
            Mse_control_LoginRequest1.InitClientValues()
            ' A login kept from the last start comes back with remember me still ticked.
            Mse_control_LoginRequest1.mse_rememberME.Checked = Mse_control_LoginRequest1.txtUserName.Text <> ""
            Mse_control_LoginRequest1.EndAnimationLogin()

            Mse_control_CloseButton1.PlayAnimation(Mse_LocalDB.AnimationMode.showTohide, 30)
            Mse_control_MinimizeButton1.PlayAnimation(Mse_LocalDB.AnimationMode.showTohide, 30)
            Mse_control_MultiScreenButton1.PlayAnimation(Mse_LocalDB.AnimationMode.showTohide, 30)
            Mse_control_sound1.PlayAnimation(Mse_LocalDB.AnimationMode.showTohide, 30)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Login_mse fills the user it is given, so every attempt starts from a new one.
    ''' </summary>
    Private Sub NewLoginRequest()
        Mse_control_LoginRequest1.clientUser = New MseService.mseUserDto
    End Sub

    ''' <summary>
    ''' The service answers an accepted login with the user's settings, which every page of the
    ''' main window reads (mseUserSettings(0)); a refused one comes back with only its reason in
    ''' Response_Server.
    ''' </summary>
    Private Sub Mse_control_LoginRequest1_Login_Response(_clientUser As MseService.mseUserDto) Handles Mse_control_LoginRequest1.Login_Response
        Try
            If _clientUser.mseUserSettings IsNot Nothing AndAlso _clientUser.mseUserSettings.Count > 0 Then
                SaveLogin(_rememberme, _rememberUser, _rememberPassword)
                Dim frm As New mse_Main_1024(_clientUser)
                frm.Show()
                ' The main window carries on alone: the program ends when its last window closes.
                Me.Close()
            Else
                Mse_control_LoginResponse1.clientUser = _clientUser
                Mse_control_LoginRequest1.Visible = False
                Mse_control_LoginResponse1.Visible = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Mse_control_LoginResponse1_Back_click(_clientUser As MseService.mseUserDto) Handles Mse_control_LoginResponse1.Back_click
        Try
            NewLoginRequest()
            Mse_control_LoginResponse1.Visible = False
            Mse_control_LoginRequest1.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the login for the next start in the [mse_login] section of Mse_Settings.ini beside
    ''' the program, where mse_control_LoginRequest.InitClientValues reads it back; without remember
    ''' me the file, which holds nothing else, is removed.
    ''' </summary>
    Public Shared Sub SaveLogin(ByVal _remember As Boolean, ByVal _user As String, ByVal _password As String)
        Dim _file As String = IO.Path.Combine(Application.StartupPath, _mse_iniSettings_FileName)
        If _remember Then
            IO.File.WriteAllText(_file, "[" & Mse_LocalDB.mse_iniSections.mse_login.ToString & "]" & vbCrLf &
                                 Mse_LocalDB.mse_iniKeys.UserName.ToString & "=" & _user & vbCrLf &
                                 Mse_LocalDB.mse_iniKeys.UserPwd.ToString & "=" & _password & vbCrLf)
        Else
            IO.File.Delete(_file)
        End If
    End Sub

    Private Sub Mse_control_CloseButton1_ImageButton_Click(sender As Object, e As EventArgs) Handles Mse_control_CloseButton1.ImageButton_Click
        Me.Close()
    End Sub

    Private Sub Mse_control_MinimizeButton1_ImageButton_Click(sender As Object, e As EventArgs) Handles Mse_control_MinimizeButton1.ImageButton_Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Centres the window on the other screen: the first secondary one from the primary screen,
    ''' the primary one from any other.
    ''' </summary>
    Private Sub Mse_control_MultiScreenButton1_ImageButton_Click(sender As Object, e As EventArgs) Handles Mse_control_MultiScreenButton1.ImageButton_Click
        Try
            Dim _area As Rectangle = If(Screen.FromControl(Me).Primary, Screen.AllScreens(1), Screen.PrimaryScreen).WorkingArea
            Me.Location = New Point(_area.X + (_area.Width - Me.Width) \ 2, _area.Y + (_area.Height - Me.Height) \ 2)
        Catch ex As Exception
        End Try
    End Sub

End Class
