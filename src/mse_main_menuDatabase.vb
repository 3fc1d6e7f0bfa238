Imports DORMELIO.MSE_EngineSettings
Imports Mse_LocalDB
Public Class mse_main_menuDatabase
    Public Event Menu_Clicked(_mnuclick As mnuDatabaseClick)
    Private _mse_control_highlight As Image = Nothing
    Private _mse_Mouse_Down As Boolean = False
    Private SelectedMenu As mseLabel         'MenuItem selected ByRef (Clicked)
    Private target As mseLabel 'MenuItem selected MouseEnter (Preview)
    Private currentdirection As MoveDirection = MoveDirection.rightToleft
    Private speedMenuLightInitial As Integer = 300
    Private speedMenuLight As Integer = 200
    Private MenuLightPositionLeft As Integer = 0
    Private MenuLightPositionRight As Integer = 0
    Private Const CS_DROPSHADOW As Integer = &H20000
    Private _mse_light_color As Integer = 0

    Private EndAnimationLight As Boolean = True

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()
        Init_mse_MainMenu()
    End Sub

    Private Sub Init_mse_MainMenu()
        Try
            Me.BackColor = Color.Transparent
            SelectedMenu = Nothing
            target = mnuSupportedGames
            target.Font = New Font(target.Font.Name, 12)
            target.GlowColor = Color.RoyalBlue

            Select Case currentdirection
                Case MoveDirection.rightToleft
                    picHighLightMenu.Location = New System.Drawing.Point(Me.Width + picHighLightMenu.Width, picHighLightMenu.Location.Y)
                Case MoveDirection.leftToright
                    picHighLightMenu.Location = New System.Drawing.Point(0 - picHighLightMenu.Width, picHighLightMenu.Location.Y)
            End Select

        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetClientValues()
        Try


        Catch ex As Exception

        End Try
    End Sub
    Private Sub SetSkinImages()
        Try
            Dim _provider As New mse_SkinProvider
            _mse_control_highlight = _provider.GetHighLightmenu(Mse_LocalDB.mse_Orientation.horizontal, _mse_light_color, picHighLightMenu.Size)
            picHighLightMenu.Image = _mse_control_highlight
            _provider.Dispose()
            _provider = Nothing
        Catch ex As Exception

        End Try
    End Sub

    Public Property mse_light_color() As Integer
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
            target = mnuSupportedGames
            target.Font = New Font(target.Font.Name, 12)
            target.GlowColor = Color.RoyalBlue

            Select Case currentdirection
                Case MoveDirection.rightToleft
                    picHighLightMenu.Location = New System.Drawing.Point(Me.Width + picHighLightMenu.Width, picHighLightMenu.Location.Y)
                Case MoveDirection.leftToright
                    picHighLightMenu.Location = New System.Drawing.Point(0 - picHighLightMenu.Width, picHighLightMenu.Location.Y)
            End Select
            speedMenuLight = speedMenuLightInitial
            TimerAnimationLight.Interval = 1
            EndAnimationLight = False
            picHighLightMenu.Width = target.Width
            TimerAnimationLight.Start()

        Catch ex As Exception

        End Try
    End Sub
    Private Sub TimerAnimationLight_Tick(sender As Object, e As System.EventArgs) Handles TimerAnimationLight.Tick
        Try
            TimerAnimationLight.Stop()
            Select Case currentdirection
                Case MoveDirection.rightToleft
                    Do While ((picHighLightMenu.Location.X) - speedMenuLight < target.Left + speedMenuLight And speedMenuLight <> 1)
                        speedMenuLight /= 2
                        target.Font = New Font(target.Font.Name, 14)
                    Loop

                    If (picHighLightMenu.Location.X > target.Location.X) Then
                        picHighLightMenu.Location = New System.Drawing.Point(picHighLightMenu.Location.X - speedMenuLight, picHighLightMenu.Location.Y)
                    Else
                        EndAnimationLight = True
                    End If
                Case MoveDirection.leftToright
                    Do While ((picHighLightMenu.Location.X) + speedMenuLight + picHighLightMenu.Width > target.Right - speedMenuLight And speedMenuLight <> 1)
                        speedMenuLight /= 2
                        target.Font = New Font(target.Font.Name, 14)
                    Loop

                    If (picHighLightMenu.Location.X + speedMenuLight < target.Left) Then
                        picHighLightMenu.Location = New System.Drawing.Point(picHighLightMenu.Location.X + speedMenuLight, picHighLightMenu.Location.Y)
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
                target.GlowColor = Color.DarkRed

                RaiseEvent Menu_Clicked(_targetEvent)
                SelectedMenu = target
            Else
                TimerAnimationLight.Start()
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub mnu_Click(sender As Object, e As System.EventArgs) Handles mnuSupportedGames.Click, mnuDevices.Click

        Try
            If (sender IsNot SelectedMenu) And DirectCast(Me.ParentForm, mse_Main_1024).endAnimationMain_Next Then
                Select Case sender.name
                    Case mnuSupportedGames.Name
                        RaiseEvent Menu_Click(mnuDatabaseClick.mnuDatabaseGames_click)
                        mse_MainMenu_Click(mnuDatabaseClick.mnuDatabaseGames_click)
                    Case mnuDevices.Name
                        RaiseEvent Menu_Click(mnuDatabaseClick.mnuDatabaseCustom_click)
                        mse_MainMenu_Click(mnuDatabaseClick.mnuDatabaseCustom_click)
                End Select
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub PlayAnimationLight(ByVal sender As Object)
        Try
            If Me.TimerAnimationLight.Enabled Then Exit Sub
            target = sender

            If target.Location.X > SelectedMenu.Location.X Then
                Me.currentdirection = MoveDirection.leftToright
            ElseIf (target.Location.X < SelectedMenu.Location.X) Then
                Me.currentdirection = MoveDirection.rightToleft
            End If
            If target IsNot SelectedMenu Then
                Dim myparent As mse_Main_1024 = DirectCast(Me.ParentForm, mse_Main_1024)
                If myparent.clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("MenuHighlightFXLOW", False)
                speedMenuLight = speedMenuLightInitial
                Me.TimerAnimationLight.Interval = 1
                EndAnimationLight = False
                picHighLightMenu.Width = target.Width
                Me.TimerAnimationLight.Start()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Sub mse_MainMenu_Click(_mnuclick As mnuDatabaseClick)
        Try
            _targetEvent = _mnuclick
            Select Case _mnuclick
                Case mnuDatabaseClick.mnuDatabaseGames_click
                    PlayAnimationLight(mnuSupportedGames)
                Case mnuDatabaseClick.mnuDatabaseCustom_click
                    PlayAnimationLight(mnuDevices)
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private _targetEvent As mnuDatabaseClick = mnuDatabaseClick.mnuDatabaseGames_click


    Public Event Menu_Click(_mnuclick As mnuDatabaseClick)

    Private Sub mnu_MouseEnter(sender As Object, e As System.EventArgs) Handles mnuSupportedGames.MouseEnter, mnuDevices.MouseEnter

        Try
            If (sender IsNot target) Then
                DirectCast(sender, mseLabel).Glow = 12

                Dim myparent As mse_Main_1024 = DirectCast(Me.ParentForm, mse_Main_1024)
                If myparent.clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnu_MouseLeave(sender As Object, e As System.EventArgs) Handles mnuSupportedGames.MouseLeave, mnuDevices.MouseLeave
        If (sender IsNot target) Then
            DirectCast(sender, mseLabel).Glow = 9
        End If
    End Sub

    Private Sub mse_main_menuDatabase_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Dim doubleBuff As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each c As Control In Me.Controls
                Try
                    doubleBuff.SetValue(c, True, Nothing)
                Catch generatedExceptionName As Exception
                End Try
            Next
        Catch generatedExceptionName As Exception
        End Try
    End Sub
End Class
