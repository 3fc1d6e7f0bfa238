Public Class mse_main_menuDevices

    Private Const CS_DROPSHADOW As Integer = &H20000 '// DropShadows in menu
    Dim SelectedMenu As mseLabel
    Dim target As mseLabel
    Dim currentdirection As MoveDirection = MoveDirection.rightToleft 'Animation Direction
   
    'Speed Settings For Animation Light
    Dim speedMenuLightInitial As Integer = 300
    Dim speedMenuLight As Integer = 200
    Dim MenuLightPositionLeft As Integer = 0
    Dim MenuLightPositionRight As Integer = 0

    'Skins Personalisables
    Dim _mse_control_highlight As Image = Nothing
    Private _mse_light_color As Integer = 0
    Dim _mse_Mouse_Down As Boolean = False
    Private EndAnimationLight As Boolean = True
    Dim _targetEvent As mnuDevicesClick = mnuDevicesClick.mnuKeyboards_click
#Region " Customs Properties "
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or (&H2000000)
            Return cp
        End Get
    End Property
#End Region
#Region " Initialisation "
    Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        Me.SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint, True) 'restrict zone paint
        Me.UpdateStyles()
        Init_mse_MainMenu()

    End Sub
    Private Sub Init_mse_MainMenu()
        Try

            Me.BackColor = Color.Transparent

            SelectedMenu = Nothing 'Reset Selected Menu

            target = mnuKeyboards 'Target Menu


            target.Font = New Font(target.Font.Name, 12) 'Reset Font Size
            target.GlowColor = Color.RoyalBlue 'Reset glow color

            Select Case currentdirection
                Case MoveDirection.rightToleft
                    picHighLightMenu.Location = New Point(Me.Width + picHighLightMenu.Width, picHighLightMenu.Location.Y)
                Case MoveDirection.leftToright
                    picHighLightMenu.Location = New Point(0 - picHighLightMenu.Width, picHighLightMenu.Location.Y)
            End Select

        Catch ex As Exception

        End Try
    End Sub
    Private Sub SetClientValues()
        Try

        Catch ex As Exception

        End Try
    End Sub

#End Region
#Region " Skin "
    Private Sub SetSkinImages()
        Try
            Dim skin As New Mse_LocalDB.mse_SkinProvider
            _mse_control_highlight = skin.GetHighLightmenu(Mse_LocalDB.mse_Orientation.Horizontal, mse_light_color, picHighLightMenu.Size)
            Me.picHighLightMenu.Image = _mse_control_highlight
            skin.Dispose() : skin = Nothing
        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region " Customs Properties "
    Public Property mse_light_color As Integer
        Get
            Return _mse_light_color
        End Get
        Set(value As Integer)
            _mse_light_color = value
            SetSkinImages()
        End Set
    End Property
#End Region
#Region " Shows MenuDevices light "
    Public Sub ShowMenuHighLight()
        Try

            SelectedMenu = Nothing 'Reset Selected Menu

            target = mnuKeyboards 'Target Menu

            target.Font = New Font(target.Font.Name, 12) 'Reset Font Size
            target.GlowColor = Color.RoyalBlue 'Reset glow color

            'Set Position Menu Light Depend Direction 
            Select Case currentdirection
                Case MoveDirection.rightToleft
                    picHighLightMenu.Location = New Point(Me.Width + picHighLightMenu.Width, picHighLightMenu.Location.Y)
                Case MoveDirection.leftToright
                    picHighLightMenu.Location = New Point(0 - picHighLightMenu.Width, picHighLightMenu.Location.Y)
            End Select


            speedMenuLight = speedMenuLightInitial 'Init speed menu light

            TimerAnimationLight.Interval = 1 'Set Fast Update Timer Animation
            EndAnimationLight = False 'Start Timer animation 
            picHighLightMenu.Width = target.Width 'Reset Width Menu Light to match target
            'Start Animation
            TimerAnimationLight.Start() 'Start Animation Light 

        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region " Animation Light "
    Private Sub TimerAnimationLight_Tick(sender As Object, e As EventArgs) Handles TimerAnimationLight.Tick
        Try

            TimerAnimationLight.Stop()

            Select Case currentdirection
                Case MoveDirection.rightToleft
                    'slowdown
                    While (picHighLightMenu.Location.X - speedMenuLight < target.Left + speedMenuLight) And speedMenuLight <> 1
                        speedMenuLight /= 2
                        target.Font = New Font(target.Font.Name, 14) 'Reset Font Size
                    End While

                    If picHighLightMenu.Location.X > target.Location.X Then
                        picHighLightMenu.Location = New Point(picHighLightMenu.Location.X - speedMenuLight, picHighLightMenu.Location.Y)
                    Else
                        EndAnimationLight = True
                    End If

                Case MoveDirection.leftToright
                    'Slow DownSpeed
                    While (((picHighLightMenu.Location.X + speedMenuLight + picHighLightMenu.Width) > (target.Right - speedMenuLight)) And speedMenuLight <> 1)
                        speedMenuLight /= 2
                        target.Font = New Font(target.Font.Name, 14) 'Reset Font Size
                    End While
                    If (Me.picHighLightMenu.Location.X + speedMenuLight) < target.Left Then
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
                target.Glow = 9 'Reset glow value
                target.GlowColor = Color.DarkRed
                RaiseEvent Menu_Clicked(_targetEvent)
                SelectedMenu = Me.target
            Else
                TimerAnimationLight.Start()
            End If

        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region " Click_mse_main_menuDevices "
    Public Delegate Sub Menu_ClickEventHandler(ByVal _mnuclick As mnuDevicesClick)
    Public Event Menu_Click As Menu_ClickEventHandler
    Private Sub mnu_Click(sender As Object, e As EventArgs) Handles mnuKeyboards.Click, mnuMice.Click, mnuPad.Click, mnuController.Click
        Try
            If sender IsNot SelectedMenu And CType(Me.ParentForm, mse_Main_1024).endAnimationMain_Next Then
                Select Case sender.name
                    Case Me.mnuKeyboards.Name
                        RaiseEvent Menu_Click(mnuDevicesClick.mnuKeyboards_click)
                        mse_MainMenu_Click(mnuDevicesClick.mnuKeyboards_click)
                    Case Me.mnuMice.Name
                        RaiseEvent Menu_Click(mnuDevicesClick.mnuMice_click)
                        mse_MainMenu_Click(mnuDevicesClick.mnuMice_click)
                    Case Me.mnuPad.Name
                        RaiseEvent Menu_Click(mnuDevicesClick.mnuPad_click)
                        mse_MainMenu_Click(mnuDevicesClick.mnuPad_click)
                    Case Me.mnuController.Name
                        RaiseEvent Menu_Click(mnuDevicesClick.mnuController_click)
                        mse_MainMenu_Click(mnuDevicesClick.mnuController_click)
                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub PlayAnimationLight(sender As Object)


        Try

            'Prevent Conflict when the mouse is hovering on menu the animation is on process
            If TimerAnimationLight.Enabled Then Exit Sub

            target = sender

            'Check Direction For Move Menu Light
            If target.Location.X > SelectedMenu.Location.X Then
                currentdirection = MoveDirection.leftToright
            ElseIf target.Location.X < SelectedMenu.Location.X Then
                currentdirection = MoveDirection.rightToleft
            End If

            'Check if same as before , exit sub
            If target IsNot SelectedMenu Then
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("MenuHighlightFXLOW", False)
                speedMenuLight = speedMenuLightInitial 'Init speed menu light
                TimerAnimationLight.Interval = 1 'Set Fast Update Timer Animation
                EndAnimationLight = False 'Start Timer animation 
                picHighLightMenu.Width = target.Width 'Reset Width Menu Light to match target
                'Start Animation
                TimerAnimationLight.Start() 'Start Animation Light 
            End If


        Catch ex As Exception

        End Try
    End Sub
    Public Event Menu_Clicked(ByVal _mnuclick As mnuDevicesClick)
    Public Sub mse_MainMenu_Click(_mnuclick As mnuDevicesClick)
        Try
            _targetEvent = _mnuclick
            Select Case _mnuclick
                Case mnuDevicesClick.mnuKeyboards_click
                    PlayAnimationLight(mnuKeyboards)
                Case mnuDevicesClick.mnuMice_click
                    PlayAnimationLight(mnuMice)
                Case mnuDevicesClick.mnuPad_click
                    PlayAnimationLight(Me.mnuPad)
                Case mnuDevicesClick.mnuController_click
                    PlayAnimationLight(Me.mnuController)
            End Select
        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region " Change Color glow on Hover "
    Private Sub mnu_MouseEnter(sender As Object, e As EventArgs) Handles mnuKeyboards.MouseEnter, mnuMice.MouseEnter, mnuPad.MouseEnter, mnuController.MouseEnter
        Try
            If sender IsNot target Then
                CType(sender, mseLabel).Glow = 12
                If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub mnu_MouseLeave(sender As Object, e As EventArgs) Handles mnuKeyboards.MouseLeave, mnuMice.MouseLeave, mnuPad.MouseLeave, mnuController.MouseLeave
        If sender IsNot target Then CType(sender, mseLabel).Glow = 9
    End Sub
#End Region


End Class
#Region " Public Enums Menu Devices Click"
#End Region
