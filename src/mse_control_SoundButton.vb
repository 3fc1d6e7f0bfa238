Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

''' <summary>
''' Draws a round toggle from two cached images, an icon and a tinted shadow, which SetSkinImages
''' rebuilds through the skin provider and opacity filter whenever opacity, press state or
''' mouse-down state changes. OnPaint only stretches those cached images over the control, stacking
''' the shadow several times. Mouse enter and leave start TimerAnimationPulse, whose ticks step
''' Opacity up or down, and since the Opacity setter rebuilds the images, every tick repaints at the
''' new strength. A click flips PressedButton, plays a sound when the parent form's settings allow
''' it, then raises ImageButton_Click.
''' </summary>
Public Class mse_control_SoundButton
    Implements mse_interface_common_controlButton

    ''' <summary>
    ''' Filtered results of the last SetSkinImages call; OnPaint only reads them, so they stay
    ''' Nothing until the first rebuild.
    ''' </summary>
    Private _mse_common_Painted_Image As Image = Nothing
    Private _mse_common_Painted_ImageShadow As Image = Nothing

    ''' <summary>
    ''' True between MouseDown and MouseUp or MouseLeave; while set, SetSkinImages shows the state a
    ''' click would switch to.
    ''' </summary>
    Private _mse_Mouse_Down As Boolean = False
    Private _animationmode As AnimationMode = AnimationMode.showTohide
    ''' <summary>
    ''' Mode read by each timer tick; the timer stays off until PlayAnimation, so this starting
    ''' value only matters once PlayAnimation enables it.
    ''' </summary>
    Private _animationIncrement As Single = 0.05
    ''' <summary>
    ''' Both tints are recomputed from mse_light_color on every rebuild, e.g. a light color of 20
    ''' gives an inverted tint of -200, and the default 0 gives -180.
    ''' </summary>
    Private _InitialColor As Integer = 0
    Private _InvertedColor As Integer = 180

    Const CS_DROPSHADOW = 131072
    ''' <summary>
    ''' Adds this extended window style bit each time the handle is created, on top of whatever the
    ''' base control sets.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim param As CreateParams = MyBase.CreateParams
            param.ExStyle = param.ExStyle Or &H2000000
            Return param
        End Get
    End Property


    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()

        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        ' Runs after InitializeComponent so the timer exists and the first image set is built at
        ' zero opacity.
        Call Init_mse_control_ImageButton()
    End Sub

    ''' <summary>
    ''' Setting Opacity here goes through its setter, which builds the first pair of images.
    ''' </summary>
    Private Sub Init_mse_control_ImageButton() Implements mse_interface_common_controlButton.Init_mse_control_ImageButton
        Try
            Me.Opacity = 0
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_ImageButton_Click(sender As Object, e As EventArgs) Handles MyClass.Click
        Try
            ' The toggle happens before the images are rebuilt and the sound checked, so both see
            ' the new state.
            PressedButton = Not PressedButton
            Call SetSkinImages()
            ' Only turning the button on plays the click, and each parent form type reads a
            ' different user setting; other parent forms play nothing.
            If PressedButton = True Then
                If Me.ParentForm.GetType Is GetType(mse_Main_1024) Then
                    If (CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True) Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
                ElseIf Me.ParentForm.GetType Is GetType(mse_main_Live_BF1) Then
                    If (CType(Me.ParentForm, mse_main_Live_BF1).clientUser.mseUserSettings(0).Sound_Macro = True) Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
                End If
            End If
            ' If anything above throws, for example with no parent form, the catch swallows it and
            ' this event is not raised.
            RaiseEvent ImageButton_Click(sender, e)
        Catch ex As Exception
        End Try
    End Sub
    Public Event ImageButton_Click(sender As Object, e As EventArgs)

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = SmoothingMode.HighQuality
                .CompositingQuality = CompositingQuality.HighSpeed

                ' Draws the shadow ShadowIntensity + 1 times so its translucent pixels stack and
                ' darken, e.g. 3 gives four passes; a negative value draws none.
                For i As Integer = 0 To ShadowIntensity
                    If ShadowEnabled Then
                        .DrawImage(_mse_common_Painted_ImageShadow, 0, 0, Me.Width, Me.Height)
                    End If
                Next

                ' A missing image makes DrawImage throw; the catch skips the rest and the base
                ' paint still runs in Finally.
                .DrawImage(_mse_common_Painted_Image, 0, 0, Me.Width, Me.Height)
            End With
        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub


    ''' <summary>
    ''' Releasing restores the image for the current PressedButton state.
    ''' </summary>
    Private Sub mse_control_CloseButton_MouseUp(sender As Object, e As MouseEventArgs) Handles MyClass.MouseUp
        Try
            _mse_Mouse_Down = False
            Call SetSkinImages()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Pressing previews the opposite state until release.
    ''' </summary>
    Private Sub mse_control_CloseButton_MouseDown(sender As Object, e As MouseEventArgs) Handles MyClass.MouseDown
        Try
            _mse_Mouse_Down = True
            Call SetSkinImages()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_sound_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            Call PlayAnimation(AnimationMode.show)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Leaving also clears the mouse-down flag so a drag out of the control does not keep the
    ''' preview image.
    ''' </summary>
    Private Sub mse_control_sound_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            _mse_Mouse_Down = False
            Call PlayAnimation(AnimationMode.hide)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Defaults to True, so the button starts in the on state.
    ''' </summary>
    Private _pressedButton As Boolean = True
    Public Property PressedButton() As Boolean
        Get
            Return _pressedButton
        End Get
        Set(ByVal value As Boolean)
            _pressedButton = value
            Me.Invalidate()
        End Set
    End Property

    Private _shadowIntensity As Integer = 3
    Public Property ShadowIntensity() As Integer
        Get
            Return _shadowIntensity
        End Get
        Set(ByVal value As Integer)
            _shadowIntensity = value
            Me.Invalidate()
        End Set
    End Property

    Private _shadowEnabled As Boolean = True
    Public Property ShadowEnabled() As Boolean
        Get
            Return _shadowEnabled
        End Get
        Set(ByVal value As Boolean)
            _shadowEnabled = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Changing this rebuilds both images at the new strength, which is how the timer's fades
    ''' become visible.
    ''' </summary>
    Private _Opacity As Single = 0.1
    Public Property Opacity() As Single
        Get
            Return _Opacity
        End Get
        Set(ByVal value As Single)
            _Opacity = value
            Call SetSkinImages()
        End Set
    End Property

    Public Property mse_skin_type As Mse_LocalDB.mse_Type_Skin = Mse_LocalDB.mse_Type_Skin.mse_skin_subscription Implements mse_interface_common_controlButton.mse_skin_type

    Public Property mse_skin_subscription As Mse_LocalDB.mse_Skin_Subscription = Mse_LocalDB.mse_Skin_Subscription.Transparent_Light Implements mse_interface_common_controlButton.mse_skin_subscription

    Public Property mse_skin_Custom As Point = New Point(0, 0) Implements mse_interface_common_controlButton.mse_skin_Custom

    Public Property mse_light_color As Integer = 0 Implements mse_interface_common_controlButton.mse_light_color
    Public Property mse_light_intensity As Integer = -1 Implements mse_interface_common_controlButton.mse_light_intensity

    ''' <summary>
    ''' Always builds a fresh skin provider and filter, applies the current opacity to both images,
    ''' then disposes them and repaints.
    ''' </summary>
    Private Sub SetSkinImages() Implements mse_interface_common_controlButton.SetSkinImages
        Try
            Dim _mse_skin As Mse_LocalDB.mse_SkinProvider

            If mse_skin_type = Mse_LocalDB.mse_Type_Skin.mse_skin_subscription Then
                _mse_skin = New Mse_LocalDB.mse_SkinProvider(mse_skin_subscription)
            Else
                _mse_skin = New Mse_LocalDB.mse_SkinProvider(mse_skin_Custom)
            End If

            ' The on image uses the light color as its shadow tint and the off image uses the
            ' inverted tint.
            _InitialColor = mse_light_color
            _InvertedColor = -180 - _InitialColor

            Dim _op As New Mse_LocalDB.OpacityFilter
            _op.opacityvalue = Opacity

            Dim _oldImage As Image = _mse_common_Painted_Image
            Dim _oldImageShadow As Image = _mse_common_Painted_ImageShadow

            ' Mouse down inverts the choice below: a pressed button shows its off images and vice
            ' versa.
            If _mse_Mouse_Down = True Then

                If Not PressedButton = True Then
                _mse_common_Painted_Image = _op.ExecuteFilter(_mse_skin.GetSoundButtonImage(True))
                _mse_common_Painted_ImageShadow = _op.ExecuteFilter(_mse_skin.GetSoundButtonImageShadow(True, _InitialColor))
                Else
                _mse_common_Painted_Image = _op.ExecuteFilter(_mse_skin.GetSoundButtonImage(False))
                _mse_common_Painted_ImageShadow = _op.ExecuteFilter(_mse_skin.GetSoundButtonImageShadow(False, _InvertedColor))
                End If
            Else
                If PressedButton = True Then
                    _mse_common_Painted_Image = _op.ExecuteFilter(_mse_skin.GetSoundButtonImage(True))
                    _mse_common_Painted_ImageShadow = _op.ExecuteFilter(_mse_skin.GetSoundButtonImageShadow(True, _InitialColor))
                Else
                    _mse_common_Painted_Image = _op.ExecuteFilter(_mse_skin.GetSoundButtonImage(False))
                    _mse_common_Painted_ImageShadow = _op.ExecuteFilter(_mse_skin.GetSoundButtonImageShadow(False, _InvertedColor))
                End If
            End If

            If _oldImage IsNot Nothing AndAlso _oldImage IsNot _mse_common_Painted_Image Then _oldImage.Dispose()
            If _oldImageShadow IsNot Nothing AndAlso _oldImageShadow IsNot _mse_common_Painted_ImageShadow Then _oldImageShadow.Dispose()

            _mse_skin.Dispose()
            _op.Dispose()
            _mse_skin = Nothing
            _op = Nothing

            ' Repainting here is what lets every caller of this method become visible.
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only records the mode and interval and starts the timer; the fading itself happens in the
    ''' tick handler.
    ''' </summary>
    Public Sub PlayAnimation(ByVal _mode As AnimationMode, Optional ByVal _interval As Integer = 30) Implements mse_interface_common_controlButton.PlayAnimation
        Try
            TimerAnimationPulse.Interval = _interval
            _animationmode = _mode
            TimerAnimationPulse.Enabled = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TimerAnimationPulse_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerAnimationPulse.Tick
        Try
            ' Each tick stops the timer and restarts it only when another step is needed, so a
            ' finished fade leaves it off.
            TimerAnimationPulse.Stop()
            Select Case _animationmode
                Case AnimationMode.hide
                    ' From full opacity the fade drops 0.05 per tick down to 0.5, e.g. ten ticks
                    ' from 1.0, then slows to 0.01 steps at 50 ms.
                    If Me.Opacity > 0.5 Then
                        Me.Opacity -= _animationIncrement
                        TimerAnimationPulse.Start()
                    ElseIf Me.Opacity <= 0.5 And Me.Opacity > 0.3 Then
                        TimerAnimationPulse.Interval = 50
                        Me.Opacity -= 0.01
                        TimerAnimationPulse.Start()
                    ElseIf Me.Opacity <= 0.3 And Me.Opacity > 0 Then
                        Me.Opacity -= 0.01
                        TimerAnimationPulse.Start()
                    Else
                        TimerAnimationPulse.Enabled = False
                    End If
                Case AnimationMode.show
                    ' Rises by 0.05 per tick, e.g. from 0 it takes about twenty ticks to reach 1.
                    If Me.Opacity < 1 Then
                        Me.Opacity += _animationIncrement
                        TimerAnimationPulse.Start()
                    Else
                        TimerAnimationPulse.Enabled = False
                        ' The hover sound plays once the fade in completes, chosen by the parent
                        ' form's name rather than its type.
                        If Me.ParentForm.Name = "mse_Login" Then
                            If CType(Me.ParentForm, mse_Login).Mse_control_sound1.PressedButton = True Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                        ElseIf Me.ParentForm.Name = "mse_Main_1024" Then
                            If (CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True) Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                        End If
                    End If

                ' Fades out in the same stages as hide but with the fast stage ending at 0.7, then
                ' switches to show to fade back in.
                Case AnimationMode.hideToshow
                    If Me.Opacity > 0.7 Then
                        Me.Opacity -= _animationIncrement
                        TimerAnimationPulse.Start()
                    ElseIf Me.Opacity <= 0.7 And Me.Opacity > 0.3 Then
                        TimerAnimationPulse.Interval = 50
                        Me.Opacity -= 0.01
                        TimerAnimationPulse.Start()
                    ElseIf Me.Opacity <= 0.3 And Me.Opacity > 0 Then
                        Me.Opacity -= 0.01
                        TimerAnimationPulse.Start()
                    Else
                        _animationmode = AnimationMode.show
                        TimerAnimationPulse.Start()
                    End If
                ' Fades fully in first, then switches to hide for the fade out.
                Case AnimationMode.showTohide
                    If Me.Opacity < 1 Then
                        Me.Opacity += _animationIncrement
                        TimerAnimationPulse.Start()
                    Else
                        _animationmode = AnimationMode.hide
                        TimerAnimationPulse.Start()
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub

End Class
