Imports Mse_LocalDB
Imports DORMELIO.mseLanguages

Public Class mse_main_menuOptions

    Private _mse_control_highlight As Image = Nothing
    Private _mse_Mouse_Down As Boolean = False

    ' temporanei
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
    Private _targetEvent As mnuOptionsClick = mnuOptionsClick.mnuGeneral_click

    Public Sub New()
        InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        Me.UpdateStyles()
        Init_mse_MainMenu()
    End Sub

    Private Sub Init_mse_MainMenu()
        Try
            Me.BackColor = Color.Transparent
            SelectedMenu = Nothing
            target = Me.mnuGeneraloption
            target.Font = New Font(target.Font.Name, 12)
            target.GlowColor = Color.RoyalBlue
            Select Case currentdirection
                Case MoveDirection.rightToleft : picHighLightMenu.Location = New Point((Me.Width + picHighLightMenu.Width), picHighLightMenu.Location.Y)
                Case MoveDirection.leftToright : picHighLightMenu.Location = New Point(-picHighLightMenu.Width, picHighLightMenu.Location.Y)
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetClientValues()
        Try

        Catch ex_setclientvalues As Exception
        End Try

    End Sub

    Private Sub SetSkinImages()
        Try
            Dim local_mse_SkinProvider As mse_SkinProvider = New mse_SkinProvider
            _mse_control_highlight = local_mse_SkinProvider.GetHighLightmenu(mse_Orientation.Horizontal, _mse_light_color, picHighLightMenu.Size)
            picHighLightMenu.Image = _mse_control_highlight
            local_mse_SkinProvider.Dispose()
            local_mse_SkinProvider = Nothing
        Catch ex As Exception
        End Try
    End Sub

    Public Property mse_light_color As Integer
        Get
            Return _mse_light_color
        End Get
        Set(ByVal value As Integer)
            _mse_light_color = value
            SetSkinImages()
        End Set
    End Property

    Public Sub ShowMenuHighLight()
        Try
            SelectedMenu = Nothing
            target = Me.mnuGeneraloption
            target.Font = New Font(target.Font.Name, 12)
            target.GlowColor = Color.RoyalBlue
            Select Case currentdirection
                Case MoveDirection.rightToleft : picHighLightMenu.Location = New Point((Me.Width + picHighLightMenu.Width), picHighLightMenu.Location.Y)
                Case MoveDirection.leftToright : picHighLightMenu.Location = New Point(-picHighLightMenu.Width, picHighLightMenu.Location.Y)
            End Select
            speedMenuLight = speedMenuLightInitial
            TimerAnimationLight.Interval = 1
            EndAnimationLight = False
            picHighLightMenu.Width = target.Width
            TimerAnimationLight.Start()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TimerAnimationLight_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAnimationLight.Tick

        Try
            TimerAnimationLight.Stop()
            Select Case currentdirection
                Case MoveDirection.rightToleft

                    While (((picHighLightMenu.Location.X - speedMenuLight) < (target.Left + speedMenuLight)) And (speedMenuLight <> 1))
                        speedMenuLight \= 2
                        target.Font = New Font(target.Font.Name, 14)
                    End While
                    If picHighLightMenu.Location.X > target.Location.X Then

                        picHighLightMenu.Location = New Point(picHighLightMenu.Location.X - speedMenuLight, picHighLightMenu.Location.Y)

                    Else
                        EndAnimationLight = True
                    End If


                Case MoveDirection.leftToright

                    While (((picHighLightMenu.Location.X + speedMenuLight + picHighLightMenu.Width) > (target.Right - speedMenuLight)) And (speedMenuLight <> 1))
                        speedMenuLight \= 2
                        target.Font = New Font(target.Font.Name, 14)
                    End While
                    If (picHighLightMenu.Location.X + speedMenuLight) < target.Left Then

                        picHighLightMenu.Location = New Point(picHighLightMenu.Location.X + speedMenuLight, picHighLightMenu.Location.Y)


                    Else
                        EndAnimationLight = True
                    End If

            End Select
            If EndAnimationLight Then
                If SelectedMenu IsNot Nothing Then
                    SelectedMenu.Font = New Font(SelectedMenu.Font.Name, 12)
                    SelectedMenu.GlowColor = Color.RoyalBlue
                    SelectedMenu.Glow = 9
                End If
                target.Glow = 9
                target.GlowColor = Drawing.Color.DarkRed

                RaiseEvent Menu_Clicked(_targetEvent)


                SelectedMenu = target
            Else
                TimerAnimationLight.Start()
            End If
        Catch ex_animationlight As Exception
        End Try

    End Sub

    Private Sub mnu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGeneraloption.Click, mnuDisplay.Click, mnuSkins.Click, mnuLive.Click
        Try
            If (sender IsNot SelectedMenu) And DirectCast(ParentForm, DORMELIO.mse_Main_1024).endAnimationMain_Next Then
                Select Case sender.name
                    Case Me.mnuGeneraloption.Name : RaiseEvent Menu_Click(mnuOptionsClick.mnuGeneral_click) : mse_MainMenu_Click(mnuOptionsClick.mnuGeneral_click)
                    Case Me.mnuDisplay.Name : RaiseEvent Menu_Click(mnuOptionsClick.mnuDisplay_click) : mse_MainMenu_Click(mnuOptionsClick.mnuDisplay_click)
                    Case Me.mnuLive.Name : RaiseEvent Menu_Click(mnuOptionsClick.mnuLive_click) : mse_MainMenu_Click(mnuOptionsClick.mnuLive_click)
                    Case Me.mnuSkins.Name : RaiseEvent Menu_Click(mnuOptionsClick.mnuSkins_click) : mse_MainMenu_Click(mnuOptionsClick.mnuSkins_click)
                End Select

            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PlayAnimationLight(ByVal sender As Object)
        Try
            If TimerAnimationLight.Enabled Then
                Exit Sub
            End If
            target = sender
            If target.Location.X > SelectedMenu.Location.X Then
                currentdirection = MoveDirection.leftToright
            ElseIf target.Location.X < SelectedMenu.Location.X Then
                currentdirection = MoveDirection.rightToleft
            End If
            If target IsNot SelectedMenu Then
                If DirectCast(ParentForm, DORMELIO.mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("MenuHighlightFXLOW", False)
                speedMenuLight = speedMenuLightInitial
                TimerAnimationLight.Interval = 1
                EndAnimationLight = False
                picHighLightMenu.Width = target.Width

                TimerAnimationLight.Start()
            End If
        Catch ex As Exception
        End Try
    End Sub


    Public Sub mse_MainMenu_Click(ByVal _mnuclick As mnuOptionsClick)
        Try
            _targetEvent = _mnuclick
            Select Case _mnuclick

                Case mnuOptionsClick.mnuGeneral_click : PlayAnimationLight(mnuGeneraloption)
                Case mnuOptionsClick.mnuDisplay_click : PlayAnimationLight(mnuDisplay)
                Case mnuOptionsClick.mnuSkins_click : PlayAnimationLight(mnuSkins)
                Case mnuOptionsClick.mnuLive_click : PlayAnimationLight(mnuLive)

            End Select
        Catch ex_menuchg As Exception
        End Try
    End Sub

    Public Event Menu_Clicked(ByVal _mnuclick As mnuOptionsClick)
    Public Event Menu_Click(ByVal _mnuclick As mnuOptionsClick)

    Private Sub mnu_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGeneraloption.MouseEnter, mnuDisplay.MouseEnter, mnuSkins.MouseEnter, mnuLive.MouseEnter
        Try
            If sender IsNot target Then
                DirectCast(sender, mseLabel).Glow = 12
                If DirectCast(ParentForm, DORMELIO.mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnu_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGeneraloption.MouseLeave, mnuDisplay.MouseLeave, mnuSkins.MouseLeave, mnuLive.MouseLeave
        If sender IsNot target Then
            DirectCast(sender, mseLabel).Glow = 9
        End If

    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams 'This reduces flickering
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

End Class
