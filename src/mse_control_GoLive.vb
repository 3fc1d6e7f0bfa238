Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Runtime.InteropServices
Imports DORMELIO.MseService

Public Class mse_control_GoLive

    Dim _mse_common_GoLive_Image As Image = Nothing

    Dim _mse_Mouse_Down As Boolean = False

    Dim _animationmode As AnimationMode = AnimationMode.showTohide
    Dim _animationIncrement As Single = 0.01
    Dim _InitialColor As Integer = 0
    Dim _InvertedColor As Integer = 180

    Dim _mseSubscription As Integer = 1 'service

    Const CS_DROPSHADOW As Integer = &H20000

    Public Sub New(ByVal _subscription As Mse_LocalDB.mse_Skin_Subscription)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        Me.SetStyle(CType(0, ControlStyles), True)

        Me.UpdateStyles()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        _mseSubscription = CInt(_subscription)

        Init_mse_control_ImageButton()
    End Sub

    Private Sub Init_mse_control_ImageButton()
        Try
            Me.BackColor = Color.Transparent
            Opacity = 1.0F
        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
    Public Event mouse_click(sender As mse_control_GoLive, _game As mseGameDto)

    Private Sub mse_game_shortname_Click(sender As Object, e As EventArgs) Handles mse_game_shortname.Click
        Try
            RaiseEvent mouse_click(Me, _msegame)
        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try

            Dim g As Graphics = e.Graphics

            g.SmoothingMode = SmoothingMode.HighQuality
            g.CompositingQuality = CompositingQuality.HighSpeed

            g.DrawImage(_mse_common_GoLive_Image, 0, 20, 80, 80)

        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)

        End Try

    End Sub

    Private _mseGameNameShort As String = "BF1"
    Public Property mseGameNameShort As String
        Get
            Return _mseGameNameShort
        End Get
        Set(value As String)
            _mseGameNameShort = value
            InitClientValues()
        End Set
    End Property

    Private _msegame As mseGameDto
    Public Property mseGame As mseGameDto
        Get
            Return _msegame
        End Get
        Set(value As mseGameDto)
            _msegame = value
            InitClientValues()
        End Set
    End Property
    Private Sub InitClientValues()
        Try
            mse_game_shortname.Text = _mseGameNameShort
            SetSkinImages()
        Catch ex As Exception

        End Try

    End Sub

    Private _idGame As Integer = 0
    Public Property idGame As Integer
        Get
            Return _idGame
        End Get
        Set(value As Integer)
            _idGame = value
        End Set
    End Property
    Private _mse_light_color As Integer = 0
    Public Property mse_light_color As Integer
        Get
            Return _mse_light_color
        End Get
        Set(value As Integer)
            _mse_light_color = value
        End Set
    End Property

    Private _Opacity As Single = 0.1
    Public Overloads Property Opacity As Single
        Get
            Return _Opacity
        End Get
        Set(value As Single)
            _Opacity = value
            SetSkinImages()
        End Set
    End Property
    Private Sub SetSkinImages()
        Try
            Dim _sp As New Mse_LocalDB.mse_SkinProvider(_mseSubscription)
            _mse_common_GoLive_Image = _sp.GetLogo(Mse_LocalDB.mse_Logo.golive)
            _mse_common_GoLive_Image = _sp.GetColorizedImage(_mse_common_GoLive_Image, _mse_light_color)

            Dim OpacityFilter As New Mse_LocalDB.OpacityFilter
            OpacityFilter.opacityvalue = Me.Opacity
            _mse_common_GoLive_Image = OpacityFilter.ExecuteFilter(_mse_common_GoLive_Image)
            _sp.Dispose()
            OpacityFilter.Dispose()

            Dim ResizeFilter As New Mse_LocalDB.ResizeFilter()
            ResizeFilter.Width = Me.Width
            ResizeFilter.Height = Me.Height

            _mse_common_GoLive_Image = ResizeFilter.ExecuteFilter(_mse_common_GoLive_Image)
            ResizeFilter.Dispose()

            _sp = Nothing
            ResizeFilter = Nothing
            OpacityFilter = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub PlayAnimation(ByVal _mode As AnimationMode, Optional ByVal _interval As Integer = 30)
        Try
            TimerAnimationFade.Interval = _interval
            _animationmode = _mode
            TimerAnimationFade.Enabled = True
        Catch ex As Exception
        End Try

    End Sub
    Private Sub TimerAnimationFade_Tick(sender As Object, e As EventArgs) Handles TimerAnimationFade.Tick
        Try
            TimerAnimationFade.Stop()

            Select Case _animationmode
                Case AnimationMode.hide
                    If Opacity > 0.5 Then
                        Opacity -= _animationIncrement
                        TimerAnimationFade.Start()
                    ElseIf Opacity <= 0.5 And Opacity > 0.3 Then
                        TimerAnimationFade.Interval = 50
                        Opacity -= 0.01
                        TimerAnimationFade.Start()
                    ElseIf Opacity <= 0.3 And Opacity > 0.0 Then
                        Opacity -= 0.01
                        TimerAnimationFade.Start()
                    Else
                        TimerAnimationFade.Enabled = False
                    End If
                Case AnimationMode.show
                    If Opacity < 1.0 Then
                        Opacity += _animationIncrement
                        TimerAnimationFade.Start()
                    Else
                        TimerAnimationFade.Enabled = False
                    End If
                Case AnimationMode.hideToshow
                    If Opacity > 0.7 Then
                        Opacity -= _animationIncrement
                        TimerAnimationFade.Start()
                    ElseIf Opacity <= 0.7 And Opacity > 0.3 Then
                        TimerAnimationFade.Interval = 50
                        Opacity -= 0.01
                        TimerAnimationFade.Start()
                    ElseIf Opacity <= 0.3 And Opacity > 0.0 Then
                        Opacity -= 0.01
                        TimerAnimationFade.Start()
                    Else
                        _animationmode = AnimationMode.show
                        TimerAnimationFade.Start()
                    End If
                Case AnimationMode.showTohide

                    If Opacity < 1.0F Then
                        Opacity += _animationIncrement
                        TimerAnimationFade.Start()
                    Else
                        _animationmode = AnimationMode.hide
                        TimerAnimationFade.Start()
                    End If
            End Select


        Catch ex As Exception

        End Try

    End Sub

    Private Sub mse_control_GoLive_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Useful when you have a lot of controls
            Dim doubleBufferPropertyInfo = GetType(Control).GetProperty(
                  "DoubleBuffered",
                  System.Reflection.BindingFlags.Instance Or
                  System.Reflection.BindingFlags.NonPublic)
            For Each ctrl As Control In Me.Controls
                Try
                    doubleBufferPropertyInfo.SetValue(ctrl, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
