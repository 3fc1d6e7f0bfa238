Public Class mse_control_device_Keyboard

    ''' <summary>
    ''' Image drawn by OnPaint, rebuilt by SetSkinImages from the skin library with the current
    ''' opacity applied, and Nothing until the first build succeeds.
    ''' </summary>
    Private _mse_common_device_Image As Image = Nothing

    Private _mse_Mouse_Down As Boolean = False
    ''' <summary>
    ''' Fade direction read on each timer tick; the two-way modes switch it to hide or show once
    ''' they reach their end value.
    ''' </summary>
    Private _animationmode As AnimationMode = AnimationMode.showTohide
    ''' <summary>
    ''' Opacity step per tick, reset to 0.01 by PlayAnimation, so a full fade from 0 to 1 takes
    ''' about 100 ticks, about 3 seconds at the default 30 ms interval.
    ''' </summary>
    Private _animationIncrement As Single = 0.01

    Private _InitialColor As Integer = 0
    Private _InvertedColor As Integer = 180
    Private Const CS_DROPSHADOW As Integer = &H20000

    Public Sub New()
        InitializeComponent()
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        ' Sets Opacity to 1, whose setter loads the device image at full strength.
        Init_mse_control_ImageButton()
    End Sub

    Private Sub Init_mse_control_ImageButton()
        Try
            Me.BackColor = Color.Transparent
            Opacity = 1.0
        Catch ex As Exception

        End Try
    End Sub


    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim Param As CreateParams = MyBase.CreateParams
            ' &H2000000 is WS_EX_COMPOSITED, which has Windows paint the control and its children
            ' in one buffered pass, so redrawing the image on each fade step flickers less.
            Param.ExStyle = Param.ExStyle Or &H2000000
            Return Param
        End Get
    End Property

    ''' <summary>
    ''' Passes the control's own Click on as ImageButton_Click with the original sender and
    ''' arguments, so the host only needs to handle that event.
    ''' </summary>
    Private Sub mse_control_ImageButton_Click(sender As Object, e As EventArgs) Handles Me.Click
        Try
            RaiseEvent ImageButton_Click(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    Public Event ImageButton_Click(sender As Object, e As EventArgs)

    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            ' Integer division centers the image: a 400-wide control and a 300-wide image give x =
            ' (400 - 300) \ 2 = 50, and a larger image gets a negative offset and is clipped on
            ' both sides. Before any image is loaded, the exception is swallowed and only the base
            ' painting runs.
            g.DrawImage(_mse_common_device_Image, (Me.Width - _mse_common_device_Image.Width) \ 2, (Me.Height - _mse_common_device_Image.Height) \ 2, _mse_common_device_Image.Width, _mse_common_device_Image.Height)
        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    Private _Opacity As Single = 0.1

    ''' <summary>
    ''' Setting a value rebuilds the filtered image and repaints, so each animation step costs one
    ''' skin lookup and one filter pass.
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

    Private _deviceImage As String = "mse_device_keyboard_generic"

    Public Property deviceImage As String
        Get
            Return _deviceImage
        End Get
        Set(value As String)
            ' Changing the device name reloads the picture at the current opacity.
            _deviceImage = value
            SetSkinImages()
        End Set
    End Property

    Private Sub SetSkinImages()
        Dim skinprovider As Mse_LocalDB.mse_SkinProvider = Nothing
        Dim opacityfilter As Mse_LocalDB.OpacityFilter = Nothing
        Try
            skinprovider = New Mse_LocalDB.mse_SkinProvider
            opacityfilter = New Mse_LocalDB.OpacityFilter
            opacityfilter.opacityvalue = Opacity
            Dim sourceImage As Image = skinprovider.GetDevice(_deviceImage)
            Dim oldImage As Image = _mse_common_device_Image
            _mse_common_device_Image = opacityfilter.ExecuteFilter(sourceImage)
            If sourceImage IsNot Nothing AndAlso sourceImage IsNot _mse_common_device_Image Then sourceImage.Dispose()
            If oldImage IsNot Nothing AndAlso oldImage IsNot _mse_common_device_Image Then oldImage.Dispose()
            ' Both helpers are disposed once the filtered image exists, and only the image is kept
            ' in the field.
            skinprovider.Dispose()
            opacityfilter.Dispose()
            skinprovider = Nothing
            opacityfilter = Nothing
            Invalidate()
        Catch ex As Exception

        Finally
            If skinprovider IsNot Nothing Then skinprovider.Dispose()
            If opacityfilter IsNot Nothing Then opacityfilter.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Starts a fade from the current opacity without resetting it, so show on a control already at
    ''' 1 stops on the first tick.
    ''' </summary>
    Public Sub PlayAnimation(_mode As AnimationMode, Optional _interval As Integer = 30)
        Try
            TimerAnimationFade.Interval = _interval
            _animationIncrement = 0.01
            _animationmode = _mode
            TimerAnimationFade.Start()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TimerAnimationFade_Tick(sender As Object, e As EventArgs) Handles TimerAnimationFade.Tick
        Try
            ' The timer is stopped before the step and started again after it, so the next tick
            ' comes one full interval after the image rebuild and ticks cannot pile up while a
            ' step runs.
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
                        ' Once fully faded out, the mode switches to show and the same timer keeps
                        ' running to fade back in.
                        _animationmode = AnimationMode.show
                        TimerAnimationFade.Start()
                    End If
                Case AnimationMode.showTohide
                    If Opacity < 1 Then
                        Opacity += _animationIncrement
                        TimerAnimationFade.Start()
                    Else
                        ' Once fully shown, the mode switches to hide, and the fade out then stops
                        ' for good at zero.
                        _animationmode = AnimationMode.hide
                        TimerAnimationFade.Start()
                    End If
            End Select
        Catch ex As Exception

        End Try

    End Sub

    Private Sub mse_control_device_Keyboard_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is protected on Control, so it is fetched by reflection with
            ' NonPublic to set it on child controls, and a failure on one child is ignored while
            ' the loop goes on.
            Dim aProp As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)

            For Each Control As Control In Me.Controls
                Try
                    aProp.SetValue(Control, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
