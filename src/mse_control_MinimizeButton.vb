Imports System.ComponentModel
''' <summary>
''' Skinned minimize button whose visibility is driven by an Opacity value that a timer steps up or
''' down: the pointer entering starts a fade in, and the pointer leaving starts a fade out. Every
''' Opacity change calls SetSkinImages, which asks a skin provider for the minimize image and a
''' shadow image, runs both through an opacity filter, caches them and invalidates. OnPaint then
''' draws the cached shadow several times under the image. Mouse down and up flip a flag that picks
''' the light value for the shadow, so the pressed look comes from a differently lit shadow. A click
''' plays a sound when the main form's user settings allow it, then raises ImageButton_Click.
''' </summary>
Public Class mse_control_MinimizeButton : Inherits UserControl : Implements mse_interface_common_controlButton

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        Init_mse_control_ImageButton()
    End Sub

    ''' <summary>
    ''' inizializza i settaggi del controllo
    ''' </summary>
    Private Sub Init_mse_control_ImageButton() Implements mse_interface_common_controlButton.Init_mse_control_ImageButton
        Try
            ' Going through the Opacity setter builds the cached images once at construction with
            ' the default skin values, and the button starts invisible until the pointer enters.
            Me.Opacity = 0.0F

        Catch ex As Exception

        End Try
    End Sub
    Const CS_DROPSHADOW = &H20000
    Protected Overloads Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Takes the base parameters and ORs one more extended style bit into them, so the
            ' styles the base class already set are kept; this applies only when the window handle
            ' is created.
            Dim windowParameters = MyBase.CreateParams
            windowParameters.ExStyle = windowParameters.ExStyle Or &H2000000
            Return windowParameters
        End Get
    End Property

    ''' <summary>
    ''' Cached bitmaps rebuilt by SetSkinImages and read by OnPaint; until the first rebuild they
    ''' are Nothing, and painting with Nothing throws into the empty Catch, leaving only the base
    ''' paint.
    ''' </summary>
    Private _mse_common_Painted_Image As Image = Nothing
    Private _mse_common_Painted_ImageShadow As Image = Nothing
    ''' <summary>
    ''' True between MouseDown and MouseUp or MouseLeave; it makes SetSkinImages use the inverted
    ''' light value for the shadow.
    ''' </summary>
    Private _mse_Mouse_Down As Boolean = False
    ''' <summary>
    ''' Starts as showTohide, but the timer does nothing until PlayAnimation enables it.
    ''' </summary>
    Private _animationmode As AnimationMode = AnimationMode.showTohide
    ''' <summary>
    ''' Opacity step per tick in the fast phases; at 30 ms per tick a full fade in from 0 to 1 takes
    ''' about 20 ticks, roughly 600 ms.
    ''' </summary>
    Private _animationIncrement As Single = 0.05
    ''' <summary>
    ''' rappresenta il valore iniziale della luce dello skin
    ''' </summary>
    Private _InitialColor As Integer = 0
    ''' <summary>
    ''' rappresenta il valore invertito della luce dello skin
    ''' </summary>
    Private _InvertedColor As Integer = 180

    Private Sub mse_control_ImageButton_Click(sender As Object, e As EventArgs) Handles Me.Click
        Try
            ' The sound is considered only when the parent is mse_Main_1024; a failed settings
            ' lookup lands in the empty Catch and ImageButton_Click is not raised either, because
            ' the RaiseEvent comes after.
            If TypeOf Me.ParentForm Is mse_Main_1024 AndAlso CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            End If
            RaiseEvent ImageButton_Click(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Raised from the Click handler after the optional click sound, passing the original sender
    ''' and arguments through.
    ''' </summary>
    Public Event ImageButton_Click(ByVal sender As Object, ByVal e As EventArgs)
    ' Raises the OnPaint event.
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try

            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

                ' The loop runs ShadowIntensity + 1 times, so the default 3 draws the shadow four
                ' times and stacks it darker; a negative intensity draws none, and ShadowEnabled
                ' only skips each draw.
                For i As Integer = 0 To ShadowIntensity
                    If ShadowEnabled Then .DrawImage(_mse_common_Painted_ImageShadow, 0, 0, Me.Width, Me.Height)
                Next
                .DrawImage(_mse_common_Painted_Image, 0, 0, Me.Width, Me.Height)

            End With
        Catch ex As Exception
        Finally
            ' Runs in Finally so Paint handlers are still called when drawing a cached image
            ' fails.
            MyBase.OnPaint(e)
        End Try

    End Sub

    Private Sub mse_control_CloseButton_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        Try
            _mse_Mouse_Down = False
            ' Rebuilding with the flag cleared switches the shadow back to the normal light value.
            Me.SetSkinImages()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_CloseButton_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        Try
            _mse_Mouse_Down = True
            Me.SetSkinImages()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_sound_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            Me.PlayAnimation(AnimationMode.show, 30)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_sound_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' Clearing the flag means a press that leaves the control does not keep the pressed
            ' shadow; the hide animation's Opacity changes rebuild the images with it cleared.
            _mse_Mouse_Down = False
            Me.PlayAnimation(AnimationMode.hide, 30)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' ottiene o imposta le proprietà di visualizzazione del bottone
    ''' </summary>
    Private _pressedButton As Boolean = True

    ''' <summary>
    ''' ottiene o imposta le proprietà di visualizzazione del bottone
    ''' </summary>
    Public Property PressedButton As Boolean
        Get
            Return _pressedButton
        End Get
        Set(value As Boolean)
            _pressedButton = value
            ' Only repaints; the image is rebuilt from the skin on the next SetSkinImages, and
            ' while this is False SetSkinImages keeps the image it already has.
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' ottiene o imposta l'intensità dell'ombra
    ''' </summary>
    Private _shadowIntensity As Integer = 3

    Public Property ShadowIntensity As Integer
        Get
            Return _shadowIntensity
        End Get
        Set(value As Integer)
            _shadowIntensity = value
            ' A repaint is enough because the intensity only changes how many times the cached
            ' shadow is drawn.
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' ottiene o imposta se deve disegnare o meno l'ombra del form
    ''' </summary>
    Private _shadowEnabled As Boolean = True
    Public Property ShadowEnabled As Boolean
        Get
            Return _shadowEnabled
        End Get
        Set(value As Boolean)
            _shadowEnabled = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' ottiene o imposta l'opacità dell'immagine
    ''' </summary>
    Private _Opacity As Single = 0.1
    Public Overloads Property Opacity As Single
        Get
            Return _Opacity
        End Get
        Set(value As Single)
            _Opacity = value
            ' Every Opacity change rebuilds both filtered images and invalidates, so each
            ' animation tick costs a skin lookup and two filter passes.
            Me.SetSkinImages()
        End Set
    End Property

#Region "MSE new skin core"
    ''' <summary>
    ''' definisce il tipo di immagine da applicare sul form
    ''' </summary>
    Private _mse_skin_type As Mse_LocalDB.mse_Type_Skin = mse_skin_subscription

    Public Property mse_skin_type As Mse_LocalDB.mse_Type_Skin Implements mse_interface_common_controlButton.mse_skin_type
        Get
            Return _mse_skin_type
        End Get
        Set(value As Mse_LocalDB.mse_Type_Skin)
            ' The skin properties do not rebuild the images when set; they take effect at the next
            ' SetSkinImages, for example the next Opacity change.
            _mse_skin_type = value
        End Set
    End Property

    Private _mse_skin_subscription As Mse_LocalDB.mse_Skin_Subscription = Mse_LocalDB.mse_Skin_Subscription.clean_white

    Public Property mse_skin_subscription As Mse_LocalDB.mse_Skin_Subscription Implements mse_interface_common_controlButton.mse_skin_subscription
        Get
            Return _mse_skin_subscription
        End Get
        Set(value As Mse_LocalDB.mse_Skin_Subscription)
            _mse_skin_subscription = value
        End Set
    End Property
    ''' <summary>
    ''' Passed to the skin provider only when mse_skin_type is not mse_skin_subscription.
    ''' </summary>
    Private _mse_skin_Custom As New Point(0, 0)

    Public Property mse_skin_Custom As Point Implements mse_interface_common_controlButton.mse_skin_Custom
        Get
            Return _mse_skin_Custom
        End Get
        Set(value As Point)
            _mse_skin_Custom = value
        End Set
    End Property
    Private _mse_light_color As Integer = 0

    ''' <summary>
    ''' Copied into _InitialColor by SetSkinImages and used as the shadow's light value when the
    ''' button is not pressed.
    ''' </summary>
    Public Property mse_light_color As Integer Implements mse_interface_common_controlButton.mse_light_color
        Get
            Return _mse_light_color
        End Get
        Set(value As Integer)
            _mse_light_color = value
        End Set
    End Property
    Private _mse_light_intensity As Integer = -1

    Public Property mse_light_intensity As Integer Implements mse_interface_common_controlButton.mse_light_intensity
        Get
            Return _mse_light_intensity
        End Get
        Set(value As Integer)
            _mse_light_intensity = value
        End Set
    End Property
#End Region

    Private Overloads Sub SetSkinImages() Implements mse_interface_common_controlButton.SetSkinImages
        Dim skin As Mse_LocalDB.mse_SkinProvider = Nothing
        Dim OpacityFilter As Mse_LocalDB.OpacityFilter = Nothing
        Try
            ' Chooses the provider's source: the subscription skin when the type is
            ' mse_skin_subscription, otherwise the custom Point.
            If Me.mse_skin_type = Mse_LocalDB.mse_Type_Skin.mse_skin_subscription Then
                skin = New Mse_LocalDB.mse_SkinProvider(mse_skin_subscription)
            Else
                skin = New Mse_LocalDB.mse_SkinProvider(mse_skin_Custom)
            End If
            _InitialColor = mse_light_color
            ' The pressed light value is derived from the normal one: with mse_light_color 0 it is
            ' -180, with 20 it is -200.
            _InvertedColor = -180 - _InitialColor
            OpacityFilter = New Mse_LocalDB.OpacityFilter
            OpacityFilter.opacityvalue = Me.Opacity
            Dim previousImage As Image = _mse_common_Painted_Image
            Dim previousShadow As Image = _mse_common_Painted_ImageShadow
            ' When PressedButton is False the main image is left untouched, so it keeps its last
            ' filtered version or stays Nothing.
            If PressedButton = True Then
                _mse_common_Painted_Image = OpacityFilter.ExecuteFilter(skin.GetMinimizeImage(Nothing))
            Else
            End If

            If _mse_Mouse_Down = True Then
                _mse_common_Painted_ImageShadow = OpacityFilter.ExecuteFilter(skin.GetMinimizeShadowImage(_InvertedColor, Nothing))
            Else
                _mse_common_Painted_ImageShadow = OpacityFilter.ExecuteFilter(skin.GetMinimizeShadowImage(_InitialColor, Nothing))
            End If
            If previousImage IsNot Nothing AndAlso previousImage IsNot _mse_common_Painted_Image Then previousImage.Dispose()
            If previousShadow IsNot Nothing AndAlso previousShadow IsNot _mse_common_Painted_ImageShadow Then previousShadow.Dispose()
            skin.Dispose()
            OpacityFilter.Dispose()
            skin = Nothing
            OpacityFilter = Nothing

            Me.Invalidate()
        Catch ex As Exception
            If skin IsNot Nothing Then skin.Dispose()
            If OpacityFilter IsNot Nothing Then OpacityFilter.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' richiama l'animazione
    ''' </summary>
    Public Sub PlayAnimation(ByVal _mode As AnimationMode, Optional ByVal _interval As Integer = 30) Implements mse_interface_common_controlButton.PlayAnimation
        Try
            ' Each call resets the interval, undoing the 50 ms that the slow phases set, and
            ' replaces the mode, so leaving during a fade in reverses it from the current opacity.
            TimerAnimationPulse.Interval = _interval
            _animationmode = _mode
            TimerAnimationPulse.Enabled = True

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TimerAnimationPulse_Tick(sender As Object, e As EventArgs) Handles TimerAnimationPulse.Tick
        Try
            ' The timer is stopped at the start of every tick and restarted only by branches that
            ' need another step, so an animation ends simply by not restarting.
            TimerAnimationPulse.Stop()

            Select Case _animationmode
                Case AnimationMode.hide
                    ' Fading out from 1.0 steps by 0.05 every 30 ms down to 0.5 (ten ticks), then
                    ' by 0.01 every 50 ms; that 50 ms interval stays in force below 0.3, and the
                    ' fade stops once Opacity reaches zero or below.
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
                    If Me.Opacity < 1.0 Then
                        Me.Opacity += _animationIncrement

                        TimerAnimationPulse.Start()
                    Else
                        TimerAnimationPulse.Enabled = False
                        ' The parent is told apart by its Name before the cast. The login form's
                        ' sound control PressedButton, or the main form's Sound_Interface setting,
                        ' decides the hover sound; other forms get none, and it plays once, when
                        ' the fade in completes.
                        If Me.ParentForm.Name = "mse_Login" Then
                            If CType(Me.ParentForm, mse_Login).Mse_control_sound1.PressedButton = True Then
                                Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                            End If

                        ElseIf Me.ParentForm.Name = "mse_Main_1024" Then
                            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then
                                Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                            End If
                        End If
                    End If

                Case AnimationMode.hideToshow
                    ' Fades out like hide, but the fast phase ends at 0.7; on reaching zero it
                    ' switches to show, so the button fades back in and the hover sound check runs
                    ' at the end.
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


                Case AnimationMode.showTohide
                    ' Fades in to full opacity, then switches to hide and fades out, with no sound
                    ' at the peak.
                    If Me.Opacity < 1.0 Then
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
