Public Class mse_main_menuSubscription

#Region "Declarations"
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
    Private _targetEvent As mnuSubscriptionClick = mnuSubscriptionClick.mnuInfo_click
#End Region

#Region "ctrlStyle"
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
#End Region

#Region "ctrlInit"
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()

        Init_mse_MainMenu()

    End Sub
#End Region

#Region "Methods"

#Region "sVODInit"
    Private Sub Init_mse_MainMenu()

        Try
            Me.BackColor = Color.Transparent

            SelectedMenu = Nothing

            target = mnuInfo

            target.Font = New Font(target.Font.Name, 12)
            target.GlowColor = Color.RoyalBlue


            Select Case currentdirection
                Case MoveDirection.rightToleft
                    picHighLightMenu.Location = New Point(Me.Width + picHighLightMenu.Width, picHighLightMenu.Location.Y)
                Case MoveDirection.leftToright
                    picHighLightMenu.Location = New Point(0 - picHighLightMenu.Width, picHighLightMenu.Location.Y)
            End Select
        Catch ex As Exception
            'general error
        End Try
    End Sub
#End Region

#Region "sVODUnload"
    Private Sub SetClientValues()
        Try
        Catch ex As Exception
            'general error
        End Try
    End Sub
#End Region

#Region "mse_SetSkinImages"
    Private Sub SetSkinImages()
        Try
            Dim SkinProvider As New Mse_LocalDB.mse_SkinProvider()
            _mse_control_highlight = SkinProvider.GetHighLightmenu(Mse_LocalDB.mse_Orientation.Horizontal, _mse_light_color, picHighLightMenu.Size)
            picHighLightMenu.Image = _mse_control_highlight

            SkinProvider.Dispose()
            SkinProvider = Nothing
        Catch ex As Exception
            'issue
        End Try
    End Sub
#End Region

#Region "mnu Highlight"
    Public Sub ShowMenuHighLight()
        Try

            SelectedMenu = Nothing

            target = mnuInfo

            target.Font = New Font(target.Font.Name, 12)
            target.GlowColor = Color.RoyalBlue

            Select Case currentdirection
                Case MoveDirection.rightToleft
                    picHighLightMenu.Location = New Point(Me.Width + picHighLightMenu.Width, picHighLightMenu.Location.Y)
                Case MoveDirection.leftToright
                    picHighLightMenu.Location = New Point(0 - picHighLightMenu.Width, picHighLightMenu.Location.Y)
            End Select

            speedMenuLight = speedMenuLightInitial
            TimerAnimationLight.Interval = 1
            EndAnimationLight = False
            picHighLightMenu.Width = target.Width

            TimerAnimationLight.Start()
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "AnimationLight"
    Private Sub TimerAnimationLight_Tick(sender As Object, e As EventArgs) Handles TimerAnimationLight.Tick
        Try
            TimerAnimationLight.Stop()
            Select Case currentdirection
                Case MoveDirection.rightToleft
                    While ((picHighLightMenu.Location.X - speedMenuLight) < (target.Left + speedMenuLight) And speedMenuLight <> 1)
                        speedMenuLight \= 2
                        target.Font = New Font(target.Font.Name, 14)
                    End While

                    If (picHighLightMenu.Location.X > target.Location.X) Then
                        picHighLightMenu.Location = New Point(picHighLightMenu.Location.X - speedMenuLight, picHighLightMenu.Location.Y)
                    Else
                        EndAnimationLight = True
                    End If
                Case MoveDirection.leftToright
                    While ((picHighLightMenu.Location.X + speedMenuLight + picHighLightMenu.Width) > (target.Right - speedMenuLight) And speedMenuLight <> 1)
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

                If (Not SelectedMenu Is Nothing) Then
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

    Private Sub mnu_Click(sender As Object, e As EventArgs) Handles mnuInfo.Click, mnuClient.Click


        Try

            If sender IsNot SelectedMenu And CType(Me.ParentForm, DORMELIO.mse_Main_1024).endAnimationMain_Next Then
                Select Case sender.name
                    Case mnuInfo.Name
                        RaiseEvent Menu_Click(mnuSubscriptionClick.mnuInfo_click)
                        mse_MainMenu_Click(mnuSubscriptionClick.mnuInfo_click)
                    Case mnuClient.Name
                        RaiseEvent Menu_Click(mnuSubscriptionClick.mnuClient_click)
                        mse_MainMenu_Click(mnuSubscriptionClick.mnuClient_click)
                End Select

            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Animation"
    Private Sub PlayAnimationLight(sender As Object)
        Try
            If TimerAnimationLight.Enabled = True Then
                Exit Sub
            End If
            target = sender

            If target.Location.X > SelectedMenu.Location.X Then
                currentdirection = MoveDirection.leftToright
            ElseIf target.Location.X < SelectedMenu.Location.X Then
                currentdirection = MoveDirection.rightToleft
            End If

            If target IsNot SelectedMenu Then
                If CType(Me.ParentForm, DORMELIO.mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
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
#End Region

#Region "Prop All"
#Region "mse_menu"
    Public Sub mse_MainMenu_Click(_mnuclick As mnuSubscriptionClick)
        Try
            _targetEvent = _mnuclick
            Select Case _mnuclick
                Case mnuSubscriptionClick.mnuInfo_click
                    PlayAnimationLight(mnuInfo)
                Case mnuSubscriptionClick.mnuClient_click
                    PlayAnimationLight(mnuClient)
            End Select
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "setimages"
    Public Property mse_light_color() As Integer
        Get
            Return _mse_light_color
        End Get
        Set(ByVal value As Integer)
            _mse_light_color = value
            SetSkinImages()
        End Set
    End Property
#End Region

#End Region

#Region "Events"
    Public Event Menu_Clicked(_mnuclick As mnuSubscriptionClick)
    Public Event Menu_Click(_mnuclick As mnuSubscriptionClick)

    Private Sub mnu_MouseEnter(sender As Object, e As EventArgs) Handles mnuInfo.MouseEnter, mnuClient.MouseEnter

        Try
            If sender IsNot target Then

                CType(sender, mseLabel).Glow = 12
                If CType(Me.ParentForm, DORMELIO.mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnu_MouseLeave(sender As Object, e As EventArgs) Handles mnuInfo.MouseLeave, mnuClient.MouseLeave

        If sender IsNot target Then
            CType(sender, mseLabel).Glow = 9
        End If
    End Sub


#End Region
#End Region
End Class
