Imports System.Reflection

Public Class mse_main_menuConfigureGame_BF4
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()

        Init_mse_MainMenu()

    End Sub
    Private Sub Init_mse_MainMenu()
        Try

            Me.BackColor = Color.Transparent

            SelectedMenu = Nothing
            target = mnuLoadout
            target.Font = New Font(target.Font.Name, 12)
            target.GlowColor = Color.RoyalBlue
            Select Case currentdirection
                Case MoveDirection.rightToleft
                    picHighLightMenu.Location = New Point(Me.Width + picHighLightMenu.Width, picHighLightMenu.Location.Y)

                Case MoveDirection.leftToright
                    picHighLightMenu.Location = New Point(-picHighLightMenu.Width, picHighLightMenu.Location.Y)
            End Select
        Catch ex As Exception

        End Try
    End Sub

#Region "create params for show menus"
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
#End Region
    Private Sub InitClientValues()
        Try

        Catch ex As Exception

        End Try
    End Sub
    Private Sub SetClientValues()
        Try


        Catch ex As Exception

        End Try
    End Sub
    Private _mse_game_cover As Image = Nothing
    Private _mse_shadowblack As Image = Nothing
    Private _mse_shadowcolor As Image = Nothing
    Private _sizeCover As New Size(28, 38)
    Private _sizeShadow As New Size(32, 44)
    Private _mse_control_highlight As Image = Nothing
    Private _mse_Mouse_Down As Boolean = False
    Private SelectedMenu As mseLabel
    Private target As mseLabel
    Private currentdirection As MoveDirection = MoveDirection.rightToleft
    Private speedMenuLightInitial As Integer = 300
    Private speedMenuLight As Integer = 200
    Private MenuLightPositionLeft As Integer = 0
    Private MenuLightPositionRight As Integer = 0
    Private Const CS_DROPSHADOW As Integer = &H20000
    Private _mse_light_color As Integer = 0
    Private EndAnimationLight As Boolean = True
    Private Sub SetSkinImages()
        Try
            Dim skinProvider = New Mse_LocalDB.mse_SkinProvider()
            _mse_game_cover = skinProvider.GetGameCover(_msegame.Skin_Cover, True)
            _mse_shadowcolor = skinProvider.GetGameCoverShadow(_mse_light_color)
            Dim resizeFilter As New Mse_LocalDB.ResizeFilter()
            resizeFilter.Width = _sizeCover.Width
            resizeFilter.Height = _sizeCover.Height
            _mse_game_cover = resizeFilter.ExecuteFilter(_mse_game_cover)
            resizeFilter.Width = _sizeShadow.Width
            resizeFilter.Height = _sizeShadow.Height
            _mse_shadowcolor = resizeFilter.ExecuteFilter(_mse_shadowcolor)
            resizeFilter.Dispose()
            resizeFilter = Nothing
            _mse_control_highlight = skinProvider.GetHighLightmenu(Mse_LocalDB.mse_Orientation.horizontal, _mse_light_color, picHighLightMenu.Size)
            picHighLightMenu.Image = _mse_control_highlight
            skinProvider.Dispose()
            skinProvider = Nothing
        Catch ex As Exception

        End Try
    End Sub
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            ' Call MyBase.OnPaint to raise the Paint event.
            With e.Graphics
                Try
                    ' Add code here to draw the control in the manner desired.
                    .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                    .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                    .DrawImage(_mse_shadowcolor, 25, 1, _sizeShadow.Width, _sizeShadow.Height)
                    .DrawImage(_mse_game_cover, 24, 2, _sizeCover.Width, _sizeCover.Height)


                Catch ex As Exception

                End Try
            End With
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the Light Color for the MenuBar
    ''' </summary>
    Public Property mse_light_color() As Integer
        Get
            Return _mse_light_color
        End Get
        Set(ByVal value As Integer)
            _mse_light_color = value
            SetSkinImages()
        End Set
    End Property
    Private _msegame As MseService.mseGameDto
    ''' <summary>
    ''' Sets the Game Object
    ''' </summary>
    Public Property mseGame() As MseService.mseGameDto
        Get
            Return _msegame
        End Get
        Set(ByVal value As MseService.mseGameDto)
            _msegame = value
            InitClientValues()
        End Set
    End Property
    ''' <summary>
    ''' Sets Menu object to default
    ''' </summary>
    Public Sub ShowMenuHighLight()
        Try

            SelectedMenu = Nothing
            target = mnuLoadout
            target.Font = New Font(target.Font.Name, 12)
            target.GlowColor = Color.RoyalBlue
            Select Case currentdirection
                Case MoveDirection.rightToleft
                    picHighLightMenu.Location = New Point(Me.Width + picHighLightMenu.Width, picHighLightMenu.Location.Y)
                Case MoveDirection.leftToright
                    picHighLightMenu.Location = New Point(-picHighLightMenu.Width, picHighLightMenu.Location.Y)
            End Select
            speedMenuLight = speedMenuLightInitial
            TimerAnimationLight.Interval = 1
            EndAnimationLight = False
            picHighLightMenu.Width = target.Width
            Me.Invalidate()
            TimerAnimationLight.Start()

            If Not target Is SelectedMenu Then
                Dim mParent = CType(Me.ParentForm, mse_Main_1024)
                If mParent.clientUser.mseUserSettings(0).Sound_Interface = True Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("MenuHighlightFXLOW", False)
                End If
                speedMenuLight = speedMenuLightInitial
                TimerAnimationLight.Interval = 1
                EndAnimationLight = False
                picHighLightMenu.Width = target.Width
                TimerAnimationLight.Start()

            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub TimerAnimationLight_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerAnimationLight.Tick
        Try
            TimerAnimationLight.Stop()
            Select Case currentdirection
                Case MoveDirection.rightToleft
                    While picHighLightMenu.Location.X - speedMenuLight < target.Left + speedMenuLight And speedMenuLight <> 1
                        speedMenuLight \= 2
                        target.Font = New Font(target.Font.Name, 14)
                    End While

                    If picHighLightMenu.Location.X > target.Location.X Then
                        picHighLightMenu.Location = New Point(picHighLightMenu.Location.X - speedMenuLight, picHighLightMenu.Location.Y)
                    Else
                        EndAnimationLight = True
                    End If
                Case MoveDirection.leftToright
                    While picHighLightMenu.Location.X + speedMenuLight + picHighLightMenu.Width > target.Right - speedMenuLight And speedMenuLight <> 1
                        speedMenuLight \= 2
                        target.Font = New Font(target.Font.Name, 14)
                    End While
                    If picHighLightMenu.Location.X + speedMenuLight < target.Left Then
                        picHighLightMenu.Location = New Point(picHighLightMenu.Location.X + speedMenuLight, picHighLightMenu.Location.Y)
                    Else
                        EndAnimationLight = True

                    End If
            End Select
            If EndAnimationLight Then ' End animation
                If Not SelectedMenu Is Nothing Then
                    SelectedMenu.Font = New Font(SelectedMenu.Font.Name, 12)
                    SelectedMenu.GlowColor = Color.RoyalBlue
                    SelectedMenu.Glow = 9
                End If
                target.Glow = 9
                target.GlowColor = Color.DarkRed
                RaiseEvent Menu_Clicked(_targetEvent)
                SelectedMenu = target
                Me.Invalidate()
            Else
                TimerAnimationLight.Start()
            End If

        Catch ex As Exception

        End Try

    End Sub
    Private _targetEvent As mnuConfigureClick = mnuConfigureClick.mnuLoadout_click
    Private Sub mnu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLoadout.Click, mnuKeySubMacro.Click, mnuKeyBinding.Click, mnuOptions.Click, mnuConfigure.Click
        Try
            Dim mParent As mse_Main_1024 = CType(Me.ParentForm, mse_Main_1024)
            If Not sender Is SelectedMenu And mParent.endAnimationMain_Next Then
                Select Case sender.name
                    Case mnuLoadout.Name
                        RaiseEvent Menu_Click(mnuConfigureClick.mnuLoadout_click)
                        Me.mse_MainMenu_Click(mnuConfigureClick.mnuLoadout_click)
                        Me.mnuConfigure.Visible = False

                    Case mnuKeySubMacro.Name
                        RaiseEvent Menu_Click(mnuConfigureClick.mnuSubMacros_click)
                        Me.mse_MainMenu_Click(mnuConfigureClick.mnuSubMacros_click)
                        Me.mnuConfigure.Visible = False
                    Case mnuKeyBinding.Name
                        RaiseEvent Menu_Click(mnuConfigureClick.mnuKeyBindings_click)
                        Me.mse_MainMenu_Click(mnuConfigureClick.mnuKeyBindings_click)
                        Me.mnuConfigure.Visible = False
                    Case mnuOptions.Name
                        RaiseEvent Menu_Click(mnuConfigureClick.mnuOptions_click)
                        Me.mse_MainMenu_Click(mnuConfigureClick.mnuOptions_click)
                        Me.mnuConfigure.Visible = False
                    Case mnuConfigure.Name
                        RaiseEvent Menu_Click(mnuConfigureClick.mnuConfigure_click)
                        Me.mse_MainMenu_Click(mnuConfigureClick.mnuConfigure_click)
                        Me.mnuConfigure.Visible = True


                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PlayAnimationLight(sender As Object)
        Try

            If TimerAnimationLight.Enabled Then Exit Sub
            target = sender

            If target.Location.X > SelectedMenu.Location.X Then
                currentdirection = MoveDirection.leftToright
            ElseIf target.Location.X < SelectedMenu.Location.X Then
                currentdirection = MoveDirection.rightToleft
            End If
            If Not target Is SelectedMenu Then
                Dim mParent = CType(Me.ParentForm, mse_Main_1024)
                If mParent.clientUser.mseUserSettings(0).Sound_Interface = True Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("MenuHighlightFXLOW", False)
                End If
                speedMenuLight = speedMenuLightInitial
                TimerAnimationLight.Interval = 1
                EndAnimationLight = False
                picHighLightMenu.Width = target.Width
                TimerAnimationLight.Start()

            End If
        Catch ex As Exception

        End Try
    End Sub
    Sub mse_MainMenu_Click(_mnuclick As mnuConfigureClick)
        Try
            _targetEvent = _mnuclick
            Select Case _mnuclick
                Case mnuConfigureClick.mnuLoadout_click
                    PlayAnimationLight(mnuLoadout)
                Case mnuConfigureClick.mnuSubMacros_click
                    PlayAnimationLight(mnuKeySubMacro)
                Case mnuConfigureClick.mnuKeyBindings_click
                    PlayAnimationLight(mnuKeyBinding)
                Case mnuConfigureClick.mnuOptions_click
                    PlayAnimationLight(mnuOptions)
                Case mnuConfigureClick.mnuConfigure_click
                    PlayAnimationLight(mnuConfigure)
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnu_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLoadout.MouseEnter, mnuKeySubMacro.MouseEnter, mnuOptions.MouseEnter, mnuKeyBinding.MouseEnter, mnuConfigure.MouseEnter
        Try
            If Not sender Is target Then
                CType(sender, mseLabel).Glow = 12
                Dim mParent = CType(Me.ParentForm, mse_Main_1024)
                If mParent.clientUser.mseUserSettings(0).Sound_Interface = True Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub mnu_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLoadout.MouseLeave
        If Not sender Is target Then
            CType(sender, mseLabel).Glow = 9
        End If
    End Sub

    Private Sub mse_main_menuConfigureGame_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim doubleBufferPropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
            For Each ctl As Control In Me.Controls
                Try
                    doubleBufferPropertyInfo.SetValue(ctl, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub button_exit_Click(sender As Object, e As EventArgs) Handles button_exit.Click
        Try
            Dim mParent As mse_Main_1024 = CType(Me.ParentForm, mse_Main_1024)
            If mParent.clientUser.mseUserSettings(0).Sound_Interface = True Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("MainFXLOW", False)
            End If
            mParent.Mse_main_menu1.ShowMenuHighLight()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub button_exit_MouseEnter(sender As Object, e As EventArgs) Handles button_exit.MouseEnter
        Try
            CType(sender, mseLabel).Glow = 12
            Dim mParent As mse_Main_1024 = CType(Me.ParentForm, mse_Main_1024)
            If mParent.clientUser.mseUserSettings(0).Sound_Interface = True Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub button_exit_MouseLeave(sender As Object, e As EventArgs) Handles button_exit.MouseLeave
        Try
            CType(sender, mseLabel).Glow = 9

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_GoLive_Click(sender As Object, e As EventArgs) Handles lbl_GoLive.Click
        Try
            If _msegame.GameNameShort.ToUpper = "BF4" Then
                Dim frm = New mse_main_Live_BF4(CType(Me.ParentForm, mse_Main_1024).clientUser)
                frm.Text = Mse_LocalDB.mse_DogWatch.RandomString(New Random().Next(10), "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789abcdefghijklmnopqrstuvwxyz")
                frm.mseGame = _msegame
                frm.Show()
                CType(Me.ParentForm, mse_Main_1024).Close()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Delegate declaration
    ''' </summary>
    ''' <param name="_mnuclick">Sends clicked iten menu</param>
    Public Delegate Sub Menu_ClickEventHandler(ByVal _mnuclick As mnuConfigureClick)
    ''' <summary>
    ''' Event Declaration
    ''' </summary>
    Public Event Menu_Click As Menu_ClickEventHandler
    ''' <summary>
    ''' Delegate declaration
    ''' </summary>
    ''' <param name="_mnuclick">Sends clicked iten menu</param>
    Public Delegate Sub Menu_ClickedEventHandler(ByVal _mnuclick As mnuConfigureClick)
    ''' <summary>
    ''' Event Declaration
    ''' </summary>
    Public Event Menu_Clicked As Menu_ClickedEventHandler
End Class
