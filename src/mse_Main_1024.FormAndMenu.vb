Partial Public Class mse_Main_1024
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form

#Region "Start"
    ''' <summary>
    ''' The main window is opened for a user the service has accepted: by the login, and by a Live
    ''' window on its way back. It takes the user's display settings before it is shown: on top, and
    ''' with a manual position the system's own place (windows) or the centre of the chosen screen.
    ''' </summary>
    Public Sub New(ByVal _clientUser As MseService.mseUserDto)
        InitializeComponent()
        clientUser = _clientUser
        With clientUser.mseUserSettings(0)
            TopMost = .Display_Main_AlwaysonTop
            If .Display_Main_Position = position_option.manual Then
                If .Display_Main_StartPosition = mse_screen_mainposition.windows Then
                    StartPosition = FormStartPosition.WindowsDefaultLocation
                Else
                    Dim area As Rectangle = mse_main_options_display.ScreenArea(.Display_Main_Screen)
                    StartPosition = FormStartPosition.Manual
                    Location = New Point(area.Left + (area.Width - Width) \ 2, area.Top + (area.Height - Height) \ 2)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets the positions the animations read from the designer layout, loads the user's skin, the
    ''' games and the supported devices, and starts the intro: the logo and the user name drop in
    ''' from the top while the main menu slides in from the right.
    ''' </summary>
    Private Sub mse_Main_1024_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            _mse_iniSettings_FileName = "Mse_Settings.ini"

            ' Pages are as large as the 950x540 body: a new one waits past its right edge, rests at
            ' (0,0) and leaves past its left edge.
            _RightPosition = mse_MainBody_container.Width
            _CenterPosition = 0
            _LeftPosition = -mse_MainBody_container.Width
            currentdirectionMain = MoveDirection.rightToleft
            ' Sub-menus are as high as their container and rest at its top.
            SubMenuY = 0
            ' Centre of the 27-pixel multi-screen button in the bottom left corner.
            MarginPositionMousex = Mse_control_MultiScreenButton1.Left + Mse_control_MultiScreenButton1.Width \ 2

            LogoEndY = mse_Logo_Container.Top
            UserEndY = mse_UserName_container.Top
            UserSubstractY = UserEndY + mse_UserName_container.Height
            MainMenuY = mse_MainMenu_Container.Top
            MainStartX = Me.Width
            MainEndX = mse_MainMenu_Container.Left
            speedLogo = 10
            speedUser = 10
            speedMainMenu = 60

            mse_Logo_Container.Top = -mse_Logo_Container.Height
            mse_UserName_container.Top = UserEndY - UserSubstractY
            mse_MainMenu_Container.Location = New Point(MainStartX, MainMenuY)

            ' With randomise on, each start draws a light colour and a custom tile from the ranges
            ' the skins page offers (colour -180 to 180, tile 0 to 9 each way).
            Dim _random As New Random
            With clientUser.mseUserSettings(0)
                If .Skin_RandomizeColor Then .Skin_LightColor = _random.Next(-180, 181)
                If .Skin_RandomizeSkinCustom Then .Skin_Custom = _random.Next(10) & "," & _random.Next(10)
            End With
            InitClientValues()

            client = New MseService.WebServiceSoapClient
            _mseGamesCollection = client.getMseGames(clientUser)
            _mseKeyboardsCollection = client.getMseSupportedKeyboards(clientUser)
            _mseMiceCollection = client.getMseSupportedMice(clientUser)
            _msePadsCollection = client.getMseSupportedPads(clientUser)
            _mseControllerCollection = client.getMseSupportedControllers(clientUser)
            client.Close()

            InitCornerButtons()

            For Each _timer As Timer In {TimerAnimationLogo, TimerAnimationUser, TimerAnimationMainMenu}
                _timer.Interval = 1
                _timer.Start()
            Next
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()
        End Try
    End Sub

    ''' <summary>
    ''' Takes the skin, the light colour and the name to show from the user's settings. Called at
    ''' the start and again by the skins page after a save.
    ''' </summary>
    Public Sub InitClientValues()
        Dim xy() As String
        Try
            With clientUser.mseUserSettings(0)
                mse_skin_type = .Skin_Type
                mse_skin_subscription = .Skin_Subscription
                xy = .Skin_Custom.Split(","c)
                mse_skin_Custom = New Point(CInt(xy(0)), CInt(xy(1)))
                mse_light_color = .Skin_LightColor
                Select Case .Login_UserInfo
                    Case _UserInfo.username
                        lblUsernameValue.Text = clientUser.UserName
                    Case _UserInfo.email
                        lblUsernameValue.Text = clientUser.Email
                    Case _UserInfo.custom
                        lblUsernameValue.Text = .Login_CustomUsername
                End Select
            End With
            Mse_main_menu1.mse_light_color = mse_light_color
            SetSkinImages()
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' One tick of the intro, shared by its three timers. Each timer stops once its panel is in
    ''' place; the last one to get there starts the main menu highlight, whose end opens the first
    ''' sub-menu (or, back from a Live window, the configure menu of its game).
    ''' </summary>
    Private Sub TimerAnimationIntro_Tick(sender As Object, e As EventArgs) Handles TimerAnimationLogo.Tick, TimerAnimationUser.Tick, TimerAnimationMainMenu.Tick
        Try
            Dim _arrived As Boolean
            CType(sender, Timer).Stop()
            If sender Is TimerAnimationLogo Then
                EndAnimationLogo = SlideStep(mse_Logo_Container.Top, LogoEndY, speedLogo)
                _arrived = EndAnimationLogo
            ElseIf sender Is TimerAnimationUser Then
                EndAnimationUser = SlideStep(mse_UserName_container.Top, UserEndY, speedUser)
                _arrived = EndAnimationUser
            Else
                EndAnimationMainMenu = SlideStep(mse_MainMenu_Container.Left, MainEndX, speedMainMenu)
                _arrived = EndAnimationMainMenu
            End If

            If Not _arrived Then
                CType(sender, Timer).Start()
            ElseIf EndAnimationLogo And EndAnimationUser And EndAnimationMainMenu Then
                Mse_main_menu1.ShowMenuHighLight()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Moves a position one step towards _end, halving _speed while a full step would pass it, and
    ''' tells whether the position has arrived.
    ''' </summary>
    Private Function SlideStep(ByRef _position As Integer, ByVal _end As Integer, ByRef _speed As Integer) As Boolean
        Do While _speed > 1 And Math.Abs(_end - _position) < _speed
            _speed \= 2
        Loop
        If _position < _end Then
            _position += _speed
        ElseIf _position > _end Then
            _position -= _speed
        End If
        Return _position = _end
    End Function

    ''' <summary>
    ''' Starts the sub-menu slide: downToup brings _ActiveSubMenu down into place, upTodown first
    ''' lifts _OldSubMenu out and then brings the new one in.
    ''' </summary>
    Private Sub PlayAnimationSubMenu(ByVal _direction As MoveDirection)
        Try
            currentdirectionSubMenu = _direction
            speedSubMenu = 10
            EndAnimationSubMenuUp = False
            EndAnimationSubMenuDown = False
            TimerAnimationSubMenu.Interval = 1
            TimerAnimationSubMenu.Start()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Paints the skin: the background, then the metal frame over its shadow, the light strips
    ''' (left out while a page is changing, when the light intensity is -1) and the corners.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                .DrawImage(_mse_skin_main_BackGround, 0, 0, Me.Width, Me.Height)

                DrawFrame(e.Graphics, _mse_skin_main_MetalShadowT, _mse_skin_main_MetalShadowB, _mse_skin_main_MetalShadowL, _mse_skin_main_MetalShadowR)
                DrawFrame(e.Graphics, _mse_skin_main_MetalT, _mse_skin_main_MetalB, _mse_skin_main_MetalL, _mse_skin_main_MetalR)
                If mse_light_intensity >= 0 Then
                    DrawFrame(e.Graphics, _mse_skin_main_LightT, _mse_skin_main_LightB, _mse_skin_main_LightL, _mse_skin_main_LightR)
                End If

                DrawCorners(e.Graphics, _mse_skin_main_LTSCorner, _mse_skin_main_RTSCorner, _mse_skin_main_LBSCorner, _mse_skin_main_RBSCorner, _marginCornerShadow)
                DrawCorners(e.Graphics, _mse_skin_main_LTCorner, _mse_skin_main_RTCorner, _mse_skin_main_LBCorner, _mse_skin_main_RBCorner, 0)
            End With
        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    ''' <summary>
    ''' Top and bottom pieces are centred horizontally on their edge, left and right pieces
    ''' vertically.
    ''' </summary>
    Private Sub DrawFrame(ByVal g As Graphics, ByVal _top As Image, ByVal _bottom As Image, ByVal _left As Image, ByVal _right As Image)
        g.DrawImage(_top, (Me.Width - _top.Width) \ 2, 0, _top.Width, _top.Height)
        g.DrawImage(_bottom, (Me.Width - _bottom.Width) \ 2, Me.Height - _bottom.Height, _bottom.Width, _bottom.Height)
        g.DrawImage(_left, 0, (Me.Height - _left.Height) \ 2, _left.Width, _left.Height)
        g.DrawImage(_right, Me.Width - _right.Width, (Me.Height - _right.Height) \ 2, _right.Width, _right.Height)
    End Sub

    Private Sub DrawCorners(ByVal g As Graphics, ByVal _lt As Image, ByVal _rt As Image, ByVal _lb As Image, ByVal _rb As Image, ByVal _margin As Integer)
        g.DrawImage(_lt, _margin, _margin, _lt.Width, _lt.Height)
        g.DrawImage(_rt, Me.Width - _rt.Width - _margin, _margin, _rt.Width, _rt.Height)
        g.DrawImage(_lb, _margin, Me.Height - _lb.Height - _margin, _lb.Width, _lb.Height)
        g.DrawImage(_rb, Me.Width - _rb.Width - _margin, Me.Height - _rb.Height - _margin, _rb.Width, _rb.Height)
    End Sub

    Private Sub ApplyColor(ByVal _color As Integer) Implements mse_interface_common_form.ApplyColor
        Try
            mse_light_color = _color
            SetSkinImages()
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The game this window shows is the one it configures.
    ''' </summary>
    Private Property mseGame As MseService.mseGameDto Implements mse_interface_common_form.mseGame
        Get
            Return _configuregame
        End Get
        Set(value As MseService.mseGameDto)
            _configuregame = value
        End Set
    End Property

    ''' <summary>
    ''' The user is logged out on the service; this is the last window, so closing it ends the
    ''' program.
    ''' </summary>
    Private Sub Mse_control_CloseButton1_ImageButton_Click(sender As Object, e As EventArgs) Handles Mse_control_CloseButton1.ImageButton_Click
        mse_core_LiveWindow.Logout(Me, clientUser)
    End Sub
#End Region

#Region "Main menu"
    Private Sub Mse_main_menu1_Menu_Click(ByVal _mnuclick As mnuClick) Handles Mse_main_menu1.Menu_Click
        ResetMain()
    End Sub

    ''' <summary>
    ''' Swaps in the sub-menu of the chosen item and clears the body; the sub-menu's own highlight
    ''' then opens its first page. The first highlight after a return from a Live window opens that
    ''' game's configure menu instead.
    ''' </summary>
    Private Sub Mse_main_menu1_Menu_Clicked(ByVal _mnuclick As mnuClick) Handles Mse_main_menu1.Menu_Clicked
        Try
            If _configure Then
                _configure = False
                SwapSubMenu(mnuClick.mnuConfigure_click, _configuregame)
            Else
                SwapSubMenu(_mnuclick)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SwapSubMenu(ByVal _mnuclick As mnuClick, Optional ByVal _game As MseService.mseGameDto = Nothing)
        _OldSubMenu = _ActiveSubMenu
        AddSubMenu(_mnuclick, _game)
        If _OldSubMenu Is Nothing Then
            PlayAnimationSubMenu(MoveDirection.downToup)
        Else
            PlayAnimationSubMenu(MoveDirection.upTodown)
        End If
        OpenMain(Nothing)
    End Sub

    ''' <summary>
    ''' The reset every Menu_Click does before its page is built: both pages are marked as moving
    ''' and the light strips go out until the new page is in place.
    ''' </summary>
    Private Sub ResetMain()
        Me.endAnimationMain_Next = False
        Me.endAnimationMain_Current = False
        Me._mse_light_intensity = -1
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' Places a new page at the side the body animation starts from, adds it to the body and starts
    ''' the animation, which first moves out the page on show; Nothing only clears the body.
    ''' </summary>
    Private Sub OpenMain(ByVal _page As UserControl)
        Try
            Me.NextMain = _page
            If _page IsNot Nothing Then
                If currentdirectionMain = MoveDirection.rightToleft Then
                    _page.Location = New Point(_RightPosition, _page.Location.Y)
                Else
                    _page.Location = New Point(_LeftPosition, _page.Location.Y)
                End If
                Me.mse_MainBody_container.Controls.Add(_page)
            End If
            Me.isnewMain = (Me.CurrentMain Is Nothing)
            Me.PlayAnimationMain()
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Support and Subscription"
    Private Sub _local_subMenu_Support_Menu_Clicked(ByVal _mnuclick As mnuSupportClick)
        OpenMain(New mse_main_support())
    End Sub

    Private Sub _local_subMenu_Subscription_Menu_Click(ByVal _mnuclick As mnuSubscriptionClick)
        ResetMain()
    End Sub

    ''' <summary>
    ''' Client info has no page of its own and clears the body, as Custom Games does.
    ''' </summary>
    Private Sub _local_subMenu_Subscription_Menu_Clicked(ByVal _mnuclick As mnuSubscriptionClick)
        If _mnuclick = mnuSubscriptionClick.mnuInfo_click Then
            OpenMain(New mse_main_subscription())
        Else
            OpenMain(Nothing)
        End If
    End Sub
#End Region

#Region "Configure"
    ''' <summary>
    ''' Opens the configure page of a game that the chosen item of its configure menu names.
    ''' </summary>
    Private Sub OpenConfigurePage(ByVal _mnuclick As mnuConfigureClick, ByVal _loadout As Func(Of UserControl), ByVal _subMacros As Func(Of UserControl), ByVal _keyBindings As Func(Of UserControl), ByVal _options As Func(Of UserControl), ByVal _configure As Func(Of UserControl))
        Try
            Select Case _mnuclick
                Case mnuConfigureClick.mnuLoadout_click
                    OpenMain(_loadout())
                Case mnuConfigureClick.mnuSubMacros_click
                    OpenMain(_subMacros())
                Case mnuConfigureClick.mnuKeyBindings_click
                    OpenMain(_keyBindings())
                Case mnuConfigureClick.mnuOptions_click
                    OpenMain(_options())
                Case mnuConfigureClick.mnuConfigure_click
                    OpenMain(_configure())
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub _local_subMenu_Configure_BF1_Menu_Click(ByVal _mnuclick As mnuConfigureClick)
        ResetMain()
    End Sub
    Private Sub _local_subMenu_Configure_BF1_Menu_Clicked(ByVal _mnuclick As mnuConfigureClick)
        OpenConfigurePage(_mnuclick, Function() New mse_main_Configure_BF1, Function() New mse_submain_KeySubMacro_BF1, Function() New mse_submain_KeyBinding_BF1,
                          Function() New mse_submain_Options_BF1, Function() New mse_submain_Configure_BF1)
    End Sub

    Private Sub _local_subMenu_Configure_BF3_Menu_Click(ByVal _mnuclick As mnuConfigureClick)
        ResetMain()
    End Sub
    Private Sub _local_subMenu_Configure_BF3_Menu_Clicked(ByVal _mnuclick As mnuConfigureClick)
        OpenConfigurePage(_mnuclick, Function() New mse_main_Configure_BF3, Function() New mse_submain_KeySubMacro_BF3, Function() New mse_submain_KeyBinding_BF3,
                          Function() New mse_submain_Options_BF3, Function() New mse_submain_Configure_BF3)
    End Sub

    Private Sub _local_subMenu_Configure_BF4_Menu_Click(ByVal _mnuclick As mnuConfigureClick)
        ResetMain()
    End Sub
    Private Sub _local_subMenu_Configure_BF4_Menu_Clicked(ByVal _mnuclick As mnuConfigureClick)
        OpenConfigurePage(_mnuclick, Function() New mse_main_Configure_BF4, Function() New mse_submain_KeySubMacro_BF4, Function() New mse_submain_KeyBinding_BF4,
                          Function() New mse_submain_Options_BF4, Function() New mse_submain_Configure_BF4)
    End Sub

    Private Sub _local_subMenu_Configure_CSGO_Menu_Click(ByVal _mnuclick As mnuConfigureClick)
        ResetMain()
    End Sub
    Private Sub _local_subMenu_Configure_CSGO_Menu_Clicked(ByVal _mnuclick As mnuConfigureClick)
        OpenConfigurePage(_mnuclick, Function() New mse_main_Configure_CSGO, Function() New mse_submain_KeySubMacro_CSGO, Function() New mse_submain_KeyBinding_CSGO,
                          Function() New mse_submain_Options_CSGO, Function() New mse_submain_Configure_CSGO)
    End Sub

    Private Sub _local_subMenu_Configure_PUBG_Menu_Click(ByVal _mnuclick As mnuConfigureClick)
        ResetMain()
    End Sub
    Private Sub _local_subMenu_Configure_PUBG_Menu_Clicked(ByVal _mnuclick As mnuConfigureClick)
        OpenConfigurePage(_mnuclick, Function() New mse_main_Configure_PUBG, Function() New mse_submain_KeySubMacro_PUBG, Function() New mse_submain_KeyBinding_PUBG,
                          Function() New mse_submain_Options_PUBG, Function() New mse_submain_Configure_PUBG)
    End Sub
#End Region

#Region "Database page"
    ''' <summary>
    ''' The game chosen to go live is kept in the user's settings on the service.
    ''' </summary>
    Private Sub mse_GoLive(ByVal sender As mse_control_game_database, ByVal idGame As Integer)
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            clientUser.mseUserSettings(0).Live_IdGame = idGame
            client = New MseService.WebServiceSoapClient
            clientUser = client.UpdateLiveGame(clientUser)
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()
        End Try
    End Sub

    Private Sub mse_ConfigureGame(ByVal _game As MseService.mseGameDto)
        Try
            SwapSubMenu(mnuClick.mnuConfigure_click, _game)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the game's Live window for the user under a random title and closes this one; the
    ''' games page and the configure menus' Go Live! start it.
    ''' </summary>
    Friend Sub mse_StartLive(ByVal _game As MseService.mseGameDto)
        Try
            Dim frm As Object = Nothing
            Select Case _game.GameNameShort.ToUpper
                Case "BF1"
                    frm = New mse_main_Live_BF1(clientUser)
                Case "BF3"
                    frm = New mse_main_Live_BF3(clientUser)
                Case "BF4"
                    frm = New mse_main_Live_BF4(clientUser)
                Case "CSGO"
                    frm = New mse_main_Live_CSGO(clientUser)
                Case "PUBG"
                    frm = New mse_main_Live_PUBG(clientUser)
            End Select
            If frm Is Nothing Then Exit Sub
            frm.Text = Mse_LocalDB.mse_DogWatch.RandomString(New Random().Next(10), "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789abcdefghijklmnopqrstuvwxyz")
            frm.mseGame = _game
            frm.Show()
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
