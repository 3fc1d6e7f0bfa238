Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports Mse_LocalDB

Public Class mse_control_device_Mouse
    Private _mse_common_device_Image As Image = Nothing
    ''' <summary>
    ''' Second picture, looked up under deviceImage plus "_z". It is built together with the first
    ''' picture and gets the same opacity.
    ''' </summary>
    Private _mse_common_device_Image_z As Image = Nothing
    Private _mse_Mouse_Down As Boolean = False
    Private _animationmode As AnimationMode = AnimationMode.showTohide
    ''' <summary>
    ''' Unlike the pad control, PlayAnimation here never resets this step. The first slider tick
    ''' raises it to 0.05, and it stays at that value for every later fade.
    ''' </summary>
    Private _animationIncrement As Single = 0.01
    Private _InitialColor As Int32 = 0
    Private _InvertedColor As Int32 = 180
    ''' <summary>
    ''' Chooses which of the two pictures OnPaint draws. It is flipped each time a hideToshow fade
    ''' reaches 0.
    ''' </summary>
    Private z_image As Boolean = False
    Private Const CS_DROPSHADOW As Int32 = &H20000
    Public Sub New()
        InitializeComponent()
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        Init_mse_control_ImageButton()
    End Sub

    Private Sub Init_mse_control_ImageButton()
        Try
            Me.BackColor = Color.Transparent
            ' Goes through the property so both pictures are loaded at full opacity during
            ' construction.
            Me.Opacity = 1.0
        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Raises ImageButton_Click for every click on the control, passing the same sender and
    ''' arguments.
    ''' </summary>
    Private Sub mse_control_ImageButton_Click(sender As Object, e As EventArgs) Handles MyBase.Click
        Try
            RaiseEvent ImageButton_Click(sender, e)
        Catch ex As Exception

        End Try
    End Sub
    Public Event ImageButton_Click(sender As Object, e As EventArgs)


    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.HighQuality
            g.CompositingQuality = CompositingQuality.HighSpeed
            ' Both pictures are centred the same way. For example, a 300x300 control and a 100x80
            ' picture give a position of (100, 110).
            If z_image Then
                g.DrawImage(_mse_common_device_Image_z, (Me.Width - _mse_common_device_Image_z.Width) \ 2, (Me.Height - _mse_common_device_Image_z.Height) \ 2, _mse_common_device_Image_z.Width, _mse_common_device_Image_z.Height)
            Else
                g.DrawImage(_mse_common_device_Image, (Me.Width - _mse_common_device_Image.Width) \ 2, (Me.Height - _mse_common_device_Image.Height) \ 2, _mse_common_device_Image.Width, _mse_common_device_Image.Height)
            End If
        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    Private _Opacity As Single = 0.1
    Public Property Opacity() As Single
        Get
            Return _Opacity
        End Get
        Set(ByVal value As Single)
            ' Stored unclamped. Each change refilters both pictures, so every fade tick loads two
            ' images.
            _Opacity = value
            SetSkinImages()
        End Set
    End Property

    Private _deviceImage As String = "mse_device_keyboard_generic"
    Public Property deviceImage() As String
        Get
            Return _deviceImage
        End Get
        Set(ByVal value As String)
            _deviceImage = value
            SetSkinImages()
        End Set
    End Property

    Private Sub SetSkinImages()
        Try
            Dim _skinProvider As New mse_SkinProvider
            Dim OpacityFilter As New OpacityFilter
            OpacityFilter.opacityvalue = Opacity
            Dim oldImage As Image = _mse_common_device_Image
            Dim oldImageZ As Image = _mse_common_device_Image_z
            Dim src = _skinProvider.GetDevice(_deviceImage)
            _mse_common_device_Image = OpacityFilter.ExecuteFilter(src)
            If src IsNot Nothing AndAlso src IsNot _mse_common_device_Image Then src.Dispose()
            If oldImage IsNot Nothing AndAlso oldImage IsNot _mse_common_device_Image Then oldImage.Dispose()
            ' Applies the same opacity filter to the "_z" variant so the two pictures stay matched
            ' when they swap.
            Dim srcZ = _skinProvider.GetDevice(_deviceImage & "_z")
            _mse_common_device_Image_z = OpacityFilter.ExecuteFilter(srcZ)
            If srcZ IsNot Nothing AndAlso srcZ IsNot _mse_common_device_Image_z Then srcZ.Dispose()
            If oldImageZ IsNot Nothing AndAlso oldImageZ IsNot _mse_common_device_Image_z Then oldImageZ.Dispose()
            _skinProvider.Dispose()
            OpacityFilter.Dispose()

            _skinProvider = Nothing
            OpacityFilter = Nothing

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Keeps whatever step was last set. This is 0.01 until the slider first fires.
    ''' </summary>
    Public Sub PlayAnimation(ByVal _mode As AnimationMode, Optional _interval As Integer = 30)
        Try
            TimerAnimationFade.Interval = _interval
            _animationmode = _mode
            TimerAnimationFade.Start()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TimerAnimationFade_Tick(sender As Object, e As EventArgs) Handles TimerAnimationFade.Tick
        Try
            TimerAnimationFade.Stop()
            Select Case _animationmode
                Case AnimationMode.hide
                    If Me.Opacity > 0.0! Then
                        Me.Opacity -= _animationIncrement
                        TimerAnimationFade.Start()
                    Else
                        TimerAnimationFade.Stop()
                        TimerAnimationFade.Enabled = False
                    End If
                Case AnimationMode.show
                    ' Once opacity reaches 1, the slider timer is armed for 3000 ms. Every
                    ' completed show therefore schedules the next picture swap, which repeats the
                    ' cycle: show, wait, fade out, swap, fade in.
                    If Me.Opacity < 1.0! Then
                        Me.Opacity += _animationIncrement
                        TimerAnimationFade.Start()
                    Else
                        TimerAnimationSlider.Interval = 3000
                        TimerAnimationSlider.Start()
                        TimerAnimationFade.Stop()
                        TimerAnimationFade.Enabled = False
                    End If
                ' At a step of 0.05 the fade takes about 20 ticks down and 20 back up.
                Case AnimationMode.hideToshow
                    If Me.Opacity > 0.0! Then
                        Me.Opacity -= _animationIncrement
                        TimerAnimationFade.Start()
                    Else
                        _animationmode = AnimationMode.show
                        ' The pictures swap while opacity is at or below 0, so the change happens
                        ' while the control is invisible before fading back in.
                        z_image = Not z_image
                        Me.Invalidate()
                        TimerAnimationFade.Start()
                    End If
                Case AnimationMode.showTohide
                    If Me.Opacity < 1.0! Then
                        Me.Opacity += _animationIncrement
                        TimerAnimationFade.Start()
                    Else
                        ' Ending in hide stops the timer without arming the slider, which ends the
                        ' swap cycle.
                        _animationmode = AnimationMode.hide
                        TimerAnimationFade.Start()
                    End If

            End Select
        Catch ex As Exception

        End Try
    End Sub


    Private Sub TimerAnimationSlider_Tick(sender As Object, e As EventArgs) Handles TimerAnimationSlider.Tick
        Try
            ' Stopped so that it fires only once per completed show. The next show completion
            ' re-arms it.
            TimerAnimationSlider.Stop()
            _animationIncrement = 0.05
            ' Raises the step to 0.05 before starting the fade, with a requested interval of 1 ms,
            ' so the swap runs much faster than the initial fade.
            PlayAnimation(AnimationMode.hideToshow, 1)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_device_Mouse_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Sets the non-public DoubleBuffered property on each direct child through reflection.
            ' A failure on one child is ignored and the loop continues.
            Dim doubleBufferPropertyInfo As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
            For Each ctl As Control In Me.Controls
                Try
                    doubleBufferPropertyInfo.SetValue(ctl, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
