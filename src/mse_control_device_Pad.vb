Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports Mse_LocalDB

Public Class mse_control_device_Pad
    ''' <summary>
    ''' Holds the device picture with the current opacity already applied. SetSkinImages rebuilds it
    ''' whenever Opacity or deviceImage changes, and OnPaint draws it.
    ''' </summary>
    Private _mse_common_device_Image As Image = Nothing
    Private _mse_Mouse_Down As Boolean = False
    ''' <summary>
    ''' Selects the branch that each fade tick runs. The two compound modes, hideToshow and
    ''' showTohide, switch themselves to show or hide once they reach 0 or 1.
    ''' </summary>
    Private _animationmode As AnimationMode = AnimationMode.showTohide
    ''' <summary>
    ''' Opacity step per tick. At 0.01 with a 30 ms interval, a full fade from 1 to 0 takes about
    ''' 100 ticks, roughly 3 seconds.
    ''' </summary>
    Private _animationIncrement As Single = 0.01
    Private _InitialColor As Int32 = 0
    Private _InvertedColor As Int32 = 180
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
            ' Assigning through the property, not the field, runs SetSkinImages. A picture is
            ' therefore loaded at full opacity as soon as the control is built.
            Me.Opacity = 1.0
        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' ORs one extended-style bit onto the flags the base class already set, so none of the
            ' base flags are lost.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Forwards every click on the control as ImageButton_Click, with the original sender and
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
            ' Centres the picture without scaling. For example, a 400x300 control and a 200x100
            ' picture give a position of (100, 100), using integer division. If no picture is
            ' loaded, the call throws, the exception is swallowed, and Finally still runs the base
            ' paint.
            g.DrawImage(_mse_common_device_Image, (Me.Width - _mse_common_device_Image.Width) \ 2, (Me.Height - _mse_common_device_Image.Height) \ 2, _mse_common_device_Image.Width, _mse_common_device_Image.Height)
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
            ' The value is stored as given, with no clamping, and the picture is rebuilt. Every
            ' fade tick therefore reloads and refilters the image.
            _Opacity = value
            SetSkinImages()
        End Set
    End Property

    Private _deviceImage As String = "mse_device_none"
    Public Property deviceImage() As String
        Get
            Return _deviceImage
        End Get
        Set(ByVal value As String)
            ' A new name reloads the picture using the current opacity.
            _deviceImage = value
            SetSkinImages()
        End Set
    End Property

    Private Sub SetSkinImages()
        Try
            ' A new provider and filter are created on every call and disposed straight after.
            ' Only the filtered picture survives, in the image field.
            Dim _skinProvider As New mse_SkinProvider
            Dim OpacityFilter As New OpacityFilter
            OpacityFilter.opacityvalue = Opacity
            Dim _previousImage As Image = _mse_common_device_Image
            _mse_common_device_Image = OpacityFilter.ExecuteFilter(_skinProvider.GetDevice(_deviceImage))
            If _previousImage IsNot Nothing AndAlso _previousImage IsNot _mse_common_device_Image Then _previousImage.Dispose()

            _skinProvider.Dispose()
            OpacityFilter.Dispose()

            _skinProvider = Nothing
            OpacityFilter = Nothing

            ' Queues a repaint so OnPaint shows the new picture.
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Resets the step to 0.01 and sets the mode before starting. The interval is in milliseconds,
    ''' and each call restarts the fade from whatever opacity the control has now.
    ''' </summary>
    Public Sub PlayAnimation(ByVal _mode As AnimationMode, Optional _interval As Integer = 30)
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
            ' The timer is stopped first and restarted only when another step is needed. Each tick
            ' is one step, and the timer stays stopped once the target is reached.
            TimerAnimationFade.Stop()
            Select Case _animationmode
                Case AnimationMode.hide
                    ' The fade ends on the first tick where Opacity is at or below 0. Repeated
                    ' Single steps of 0.01 are not exact, so the final value can land slightly
                    ' past 0.
                    If Me.Opacity > 0.0! Then
                        Me.Opacity -= _animationIncrement
                        TimerAnimationFade.Start()
                    Else
                        TimerAnimationFade.Stop()
                        TimerAnimationFade.Enabled = False
                    End If
                Case AnimationMode.show
                    If Me.Opacity < 1.0! Then
                        Me.Opacity += _animationIncrement
                        TimerAnimationFade.Stop()
                        TimerAnimationFade.Start()
                    Else
                        TimerAnimationFade.Enabled = False
                    End If
                ' Fades down to 0, then switches to show while keeping the timer running, so the
                ' picture fades back up to 1.
                Case AnimationMode.hideToshow
                    If Me.Opacity > 0.0! Then
                        Me.Opacity -= _animationIncrement
                        TimerAnimationFade.Start()
                    Else
                        _animationmode = AnimationMode.show
                        TimerAnimationFade.Start()
                    End If
                ' Fades up to 1 first, then switches to hide and fades out. This is the default
                ' mode, but the timer only runs after PlayAnimation starts it.
                Case AnimationMode.showTohide
                    If Me.Opacity < 1.0! Then
                        Me.Opacity += _animationIncrement
                        TimerAnimationFade.Start()
                    Else
                        _animationmode = AnimationMode.hide
                        TimerAnimationFade.Start()
                    End If

            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_device_Pad_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Reads Control's non-public DoubleBuffered property by reflection and sets it on each
            ' direct child. The inner Try lets one failure skip only that child.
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
