Imports Mse_LocalDB
Public Class mse_control_device_Controller

    ''' <summary>
    ''' Rebuilt by SetSkinImages on every Opacity or deviceImage change; while it is Nothing,
    ''' OnPaint's DrawImage throws and nothing is drawn.
    ''' </summary>
    Dim _mse_common_device_Image As Image = Nothing
    Dim _mse_Mouse_Down As Boolean = False
    Dim _animationmode As AnimationMode = AnimationMode.showTohide
    ''' <summary>
    ''' Opacity step per tick, reset to 0.01 by PlayAnimation: at the default 30 ms interval a full
    ''' 0-to-1 fade takes 100 ticks, about 3 seconds plus the time each image rebuild costs.
    ''' </summary>
    Dim _animationIncrement As Single = 0.01
    Dim _InitialColor As Integer = 0
    Dim _InvertedColor As Integer = 180

#Region "BackGround Blur"
    Private Const CS_DROPSHADOW = &H20000
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Field initializers have already set _deviceImage and _Opacity before this body runs, so the
    ''' Opacity assignment inside Init_mse_control_ImageButton can build the first image.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()
        Init_mse_control_ImageButton()
    End Sub
    Private Sub Init_mse_control_ImageButton()
        Try
            ' If this assignment throws, the Catch also skips Opacity = 1, leaving no image until
            ' Opacity or deviceImage is set later.
            BackColor = Color.Transparent
            Opacity = 1
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "BackGround Blur"
    ''' <summary>
    ''' Read when the window handle is created, so the extra extended-style bit ORed in here applies
    ''' only to handles created after any change.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
#End Region

    Private Sub mse_control_ImageButton_Click(sender As Object, e As EventArgs) Handles Me.Click
        Try

            RaiseEvent ImageButton_Click(sender, e)

        Catch ex As Exception

        End Try
    End Sub

    Public Event ImageButton_Click(sender As Object, e As EventArgs)

    ''' <summary>
    ''' Centring uses integer division: a 400x300 control and a 200x100 image draw at (100, 100); a
    ''' larger image gets negative offsets and is clipped. The base call sits in Finally so Paint
    ''' subscribers still run when drawing fails.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

                .DrawImage(_mse_common_device_Image, (Width - _mse_common_device_Image.Width) \ 2, (Height - _mse_common_device_Image.Height) \ 2, _mse_common_device_Image.Width, _mse_common_device_Image.Height)

            End With
        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub
    Dim _Opacity As Single = 0.1
    ''' <summary>
    ''' Every set reloads and refilters the image, so each fade tick costs a full rebuild; values
    ''' are not clamped, so a fade can end slightly past 0 or 1.
    ''' </summary>
    Public Property Opacity As Single
        Get
            Return _Opacity
        End Get
        Set(value As Single)
            _Opacity = value
            SetSkinImages()
        End Set
    End Property
    Dim _deviceImage As String = "mse_device_none"
    Public Property deviceImage As String
        Get
            Return _deviceImage
        End Get
        Set(value As String)
            _deviceImage = value
            SetSkinImages()
        End Set
    End Property
    ''' <summary>
    ''' Loads the named device picture, applies OpacityFilter at the current Opacity, then disposes
    ''' both helpers; on any failure the previous image and display stay as they were.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim _mse_skin As New mse_SkinProvider
            Dim _opacity_filter As New OpacityFilter
            _opacity_filter.opacityvalue = Opacity
            Dim _previous_Image As Image = _mse_common_device_Image
            _mse_common_device_Image = _opacity_filter.ExecuteFilter(_mse_skin.GetDevice(_deviceImage))
            If _previous_Image IsNot Nothing AndAlso _previous_Image IsNot _mse_common_device_Image Then _previous_Image.Dispose()

            _mse_skin.Dispose()
            _opacity_filter.Dispose()
            _mse_skin = Nothing
            _opacity_filter = Nothing
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub PlayAnimation(_mode As AnimationMode, Optional _interval As Integer = 30)
        Try

            TimerAnimationFade.Interval = _interval
            _animationIncrement = 0.01
            _animationmode = _mode
            TimerAnimationFade.Start()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Stop then Start makes each interval count from the end of the image rebuild. hideToshow
    ''' falls to 0 and then becomes show; showTohide rises to 1 and then becomes hide. For example,
    ''' showTohide from 0.5 takes about 50 ticks up and 100 ticks down, then the timer stops.
    ''' </summary>
    Private Sub TimerAnimationFade_Tick(sender As Object, e As EventArgs) Handles TimerAnimationFade.Tick
        Try
            TimerAnimationFade.Stop()
            Select Case _animationmode
                Case AnimationMode.hide
                    If Opacity > 0 Then
                        Opacity -= _animationIncrement
                        TimerAnimationFade.Start()
                    Else
                        TimerAnimationFade.Stop()
                        TimerAnimationFade.Enabled = False
                    End If
                Case AnimationMode.show
                    If Opacity < 1 Then
                        Opacity += _animationIncrement
                        TimerAnimationFade.Stop()
                        TimerAnimationFade.Start()
                    Else
                        TimerAnimationFade.Enabled = False
                    End If
                Case AnimationMode.hideToshow
                    If Opacity > 0 Then
                        Opacity -= _animationIncrement
                        TimerAnimationFade.Start()
                    Else
                        _animationmode = AnimationMode.show
                        TimerAnimationFade.Start()
                    End If
                Case AnimationMode.showTohide
                    If Opacity < 1 Then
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

    ''' <summary>
    ''' DoubleBuffered is protected on Control, so reflection sets it on each child present at Load;
    ''' children added later are not touched, and the inner Try keeps one failing child from
    ''' stopping the rest.
    ''' </summary>
    Private Sub mse_control_device_Controller_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Dim pi = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each c As Control In Controls
                Try
                    pi.SetValue(c, True, Nothing)
                Catch ex As Exception

                End Try
            Next

        Catch ex As Exception

        End Try
    End Sub
End Class
