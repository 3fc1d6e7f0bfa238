Public Class mse_main_menuSupport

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

    ' Inizializzazione
    Private EndAnimationLight As Boolean = True
    Private _targetEvent As mnuSupportClick = mnuSupportClick.mnuInfo_click

#Region "Properties"
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Activates double buffering at the form level.  All child controls will 
            ' also be double buffered.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
#End Region

#Region "Costructor"
    Public Sub New()

        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()

        SetStyle(CType(0, ControlStyles), True)

        UpdateStyles()

        Init_mse_MainMenu()

    End Sub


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
                    picHighLightMenu.Location = New Point(-picHighLightMenu.Width, picHighLightMenu.Location.Y)
            End Select
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Sub - "

    Private Sub SetClientValues()
        Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Set the new color for controls in the Main form
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim mse_skin As New Mse_LocalDB.mse_SkinProvider

            _mse_control_highlight = mse_skin.GetHighLightmenu(Mse_LocalDB.mse_Orientation.Vertical, _mse_light_color, Me.picHighLightMenu.Size)

            picHighLightMenu.Image = _mse_control_highlight

            mse_skin.Dispose()
            mse_skin = Nothing
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Change the color theme in the Main Window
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
                    picHighLightMenu.Location = New Point(-picHighLightMenu.Width, picHighLightMenu.Location.Y)
            End Select


            speedMenuLight = speedMenuLightInitial
            TimerAnimationLight.Interval = 1

            EndAnimationLight = False
            picHighLightMenu.Width = target.Width
            TimerAnimationLight.Start()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TimerAnimationLight_Tick(sender As Object, e As EventArgs) Handles TimerAnimationLight.Tick
        Try
            TimerAnimationLight.Stop()
            Select Case currentdirection
                Case MoveDirection.rightToleft
                    While (((picHighLightMenu.Location.X - speedMenuLight) < (target.Left + speedMenuLight)) And speedMenuLight <> 1)
                        speedMenuLight \= 2
                        target.Font = New Font(target.Font.Name, 14)
                    End While
                    If (picHighLightMenu.Location.X > target.Location.X) Then
                        picHighLightMenu.Location = New Point(picHighLightMenu.Location.X - speedMenuLight, picHighLightMenu.Location.Y)
                    Else
                        EndAnimationLight = True
                    End If
                Case MoveDirection.leftToright
                    While (((picHighLightMenu.Location.X + speedMenuLight + picHighLightMenu.Width) > (target.Right - speedMenuLight)) And speedMenuLight <> 1)
                        speedMenuLight \= 2
                        target.Font = New Font(target.Font.Name, 14)
                    End While
                    If (picHighLightMenu.Location.X + speedMenuLight < target.Left) Then
                        picHighLightMenu.Location = New Point(picHighLightMenu.Location.X + speedMenuLight, picHighLightMenu.Location.Y)
                    Else
                        EndAnimationLight = True
                    End If
            End Select
            If EndAnimationLight Then
                If Not SelectedMenu Is Nothing Then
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

    Private Sub mnu_Click(sender As Object, e As EventArgs) Handles mnuInfo.Click, mnuCommunity.Click, mnuYoutube.Click
        Try


            If ((sender IsNot SelectedMenu) And DirectCast(ParentForm, mse_Main_1024).endAnimationMain_Next) Then

                Select Case sender.name
                    Case mnuInfo.Name
                        RaiseEvent Menu_Click(mnuSupportClick.mnuInfo_click)
                        mse_MainMenu_Click(mnuSupportClick.mnuInfo_click)

                    Case mnuCommunity.Name
                        RaiseEvent Menu_Click(mnuSupportClick.mnuCommunity_click)
                        mse_MainMenu_Click(mnuSupportClick.mnuCommunity_click)

                    Case mnuYoutube.Name
                        RaiseEvent Menu_Click(mnuSupportClick.mnuYoutube_click)
                        mse_MainMenu_Click(mnuSupportClick.mnuYoutube_click)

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

            If target IsNot SelectedMenu Then
                ' Play High fx Supportund
                If DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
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

    Public Sub mse_MainMenu_Click(_mnuclick As mnuSupportClick)
        Try
            _targetEvent = _mnuclick

            Select Case _mnuclick
                Case mnuSupportClick.mnuInfo_click
                    PlayAnimationLight(mnuInfo)
                Case mnuSupportClick.mnuCommunity_click
                    PlayAnimationLight(mnuCommunity)
                Case mnuSupportClick.mnuYoutube_click
                    PlayAnimationLight(mnuYoutube)

            End Select
        Catch ex As Exception

        End Try
    End Sub

    Public Event Menu_Clicked(_mnuclick As mnuSupportClick)

    Public Event Menu_Click(_mnuclick As mnuSupportClick)

    Private Sub mnu_MouseEnter(sender As Object, e As EventArgs) Handles mnuInfo.MouseEnter
        Try
            If sender IsNot target Then
                DirectCast(sender, mseLabel).Glow = 12
                ' Play High fx Supportund
                If DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnu_MouseLeave(sender As Object, e As EventArgs) Handles mnuInfo.MouseLeave
        If sender IsNot target Then
            DirectCast(sender, mseLabel).Glow = 9
        End If
    End Sub
#End Region
End Class
