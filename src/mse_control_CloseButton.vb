Imports System.Drawing.Drawing2D
Imports Mse_LocalDB

''' <summary>
''' Paints itself from two skin images held in fields, the shadow first and the face over it, both
''' pre-faded to the current Opacity. Every Opacity change, mouse press or mouse release rebuilds
''' those images through SetSkinImages. The pulse timer changes Opacity in small steps, so one fade
''' is a chain of rebuild-and-repaint cycles.
''' </summary>
Public Class mse_control_CloseButton
    Inherits UserControl
    Implements mse_interface_common_controlButton

    ''' <summary>
    ''' Face image as last built by SetSkinImages; while it is Nothing, OnPaint's DrawImage throws
    ''' and the catch skips that frame.
    ''' </summary>
    Private _mse_common_Painted_Image As Image = Nothing
    ''' <summary>
    ''' Shadow image, built from the light color while the button rests and from the derived
    ''' inverted value while it is held.
    ''' </summary>
    Private _mse_common_Painted_ImageShadow As Image = Nothing
    ''' <summary>
    ''' True between MouseDown and MouseUp or MouseLeave; SetSkinImages reads it to pick the shadow
    ''' variant.
    ''' </summary>
    Private _mse_Mouse_Down As Boolean = False


    ''' <summary>
    ''' Only acts once PlayAnimation enables the timer, since the designer leaves the timer switched
    ''' off.
    ''' </summary>
    Private _animationmode As AnimationMode = AnimationMode.showTohide
    ''' <summary>
    ''' Opacity step for the fast parts of each fade: from 0, twenty steps reach 1 when showing.
    ''' </summary>
    Private _animationIncrement As Single = 0.05
    ''' <summary>
    ''' Both values are overwritten by SetSkinImages from mse_light_color before use, so these
    ''' starting values only hold until the first rebuild.
    ''' </summary>
    Private _InitialColor As Integer = 0
    Private _InvertedColor As Integer = 180

    Private Const CS_DROPSHADOW = &H20000
#Region "Event Bank"
    Public Event ImageButton_Click(sender As Object, e As EventArgs)
#End Region 'Event Bank
#Region "Variables_Declaration"
#Region "Private"

    ''' <summary>
    ''' When False, SetSkinImages keeps the face image it already has and only rebuilds the shadow.
    ''' </summary>
    Private _pressedButton As Boolean = True
    ''' <summary>
    ''' OnPaint draws the shadow this many times plus one, so the default 3 stacks four faded
    ''' layers, and more layers deepen partly transparent shadow pixels.
    ''' </summary>
    Private _shadowIntensity As Integer = 3
    Private _shadowEnabled As Boolean = True

    ''' <summary>
    ''' Alpha applied to the skin images, not to the window. The constructor sets it to 0, so the
    ''' button starts invisible.
    ''' </summary>
    Private _Opacity As Single = 0.1

    Private _mse_skin_type As mse_Type_Skin = mse_Type_Skin.mse_skin_subscription
    Private _mse_skin_subscription As mse_Skin_Subscription = mse_Skin_Subscription.org
    Private _mse_skin_Custom As Point = New Point(0, 0)
    Private _mse_light_color As Integer = 0
    Private _mse_light_intensity As Integer = 60*3
#End Region 'Private
#End Region 'Variables_Declaration

    Sub New()
        InitializeComponent()
        ' Owner-drawn into a buffer, so each fade step repaints the whole control at once;
        ' ResizeRedraw makes a resize repaint the stretched images.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.DoubleBuffer, True)
        Me.UpdateStyles()
        ' Setting Opacity to 0 here builds the first pair of images, so the button paints fully
        ' transparent until the pointer enters.
        Init_mse_control_ImageButton()
    End Sub


    Private Sub Init_mse_control_ImageButton() Implements mse_interface_common_controlButton.Init_mse_control_ImageButton
        Try

            ' Goes through the property setter, which also rebuilds the images.
            Me.Opacity = 0

        Catch ex As Exception

        End Try

    End Sub


    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Starts from the base parameters, so existing styles are kept and only one
            ' extended-style bit is added.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Private Sub mse_control_ImageButton_Click(sender As Object, e As EventArgs) Handles Me.Click
        Try

            ' The show fade stops only once Opacity is no longer below 1, so a click counts only
            ' after a completed fade-in; clicks while fading in or out are dropped.
            If Me.Opacity >= 1 Then
                RaiseEvent ImageButton_Click(sender, e)
            End If
            
        Catch ex As Exception

        End Try
    End Sub

#Region "Property"

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics

            g.SmoothingMode = SmoothingMode.HighQuality
            g.CompositingQuality = CompositingQuality.HighSpeed

            ' Runs ShadowIntensity + 1 times, with ShadowEnabled checked inside, so False draws no
            ' shadow and a negative intensity skips the loop.
            For inte As Integer = 0 To Me.ShadowIntensity
                If Me.ShadowEnabled Then
                    g.DrawImage(_mse_common_Painted_ImageShadow, 0, 0, Me.Width, Me.Height)
                End If
            Next

            ' Drawn last, stretched to the control size, so the face covers the shadow layers.
            g.DrawImage(_mse_common_Painted_Image, 0, 0, Me.Width, Me.Height)
        Catch
        Finally
            ' In Finally, so Paint handlers still run even when a null image made DrawImage throw.
            MyBase.OnPaint(e)
        End Try
    End Sub


    Private Sub mse_control_CloseButton_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        Try

            ' Releasing returns the shadow to the light color; the rebuild repaints at once rather
            ' than waiting for a timer step.
            _mse_Mouse_Down = False

            SetSkinImages()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_CloseButton_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        Try

            ' Pressing switches the shadow to the inverted value computed in SetSkinImages.
            _mse_Mouse_Down = True

            SetSkinImages()


        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_sound_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try

            ' If a hide fade is running, this only changes the mode, so the fade reverses from the
            ' current opacity instead of restarting.
            Me.PlayAnimation(AnimationMode.show)


        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_sound_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try

            ' Clears the pressed state without a direct rebuild; the first hide step sets Opacity,
            ' which rebuilds with the resting shadow.
            _mse_Mouse_Down = False
            Me.PlayAnimation(AnimationMode.hide)

        Catch ex As Exception

        End Try
    End Sub

#Region "Appearence Property"
    ''' <summary>
    ''' Its Invalidate only repaints the existing images; a changed value takes effect at the next
    ''' SetSkinImages.
    ''' </summary>
    Public Property PressedButton() As Boolean
        Get
            Return _pressedButton
        End Get
        Set(ByVal value As Boolean)
            _pressedButton = value
            Me.Invalidate()
        End Set
    End Property
    Public Property ShadowIntensity() As Integer
        Get
            Return _shadowIntensity
        End Get
        Set(ByVal value As Integer)
            _shadowIntensity = value
            Me.Invalidate()
        End Set
    End Property


    Public Property ShadowEnabled() As Boolean
        Get
            Return _shadowEnabled
        End Get
        Set(ByVal value As Boolean)
            _shadowEnabled = value
            Me.Invalidate()
        End Set
    End Property

#End Region 'Appearence Property

    ''' <summary>
    ''' Every assignment, including each timer step, rebuilds both images at the new alpha and
    ''' invalidates, so a fade loads the skin once per step.
    ''' </summary>
    Public Property Opacity() As Single
        Get
            Return _Opacity
        End Get
        Set(ByVal value As Single)
            _Opacity = value
            SetSkinImages()
        End Set
    End Property

#Region "Skin Property"
    ''' <summary>
    ''' The skin and light setters only store the value; the images change on the next rebuild, such
    ''' as the next fade step or mouse press.
    ''' </summary>
    Public Property mse_skin_type() As mse_Type_Skin Implements mse_interface_common_controlButton.mse_skin_type
        Get
            Return _mse_skin_type
        End Get
        Set(ByVal value As mse_Type_Skin)
            _mse_skin_type = value
        End Set
    End Property
    Public Property mse_skin_subscription() As mse_Skin_Subscription Implements mse_interface_common_controlButton.mse_skin_subscription
        Get
            Return _mse_skin_subscription
        End Get
        Set(ByVal value As mse_Skin_Subscription)
            _mse_skin_subscription = value
        End Set
    End Property

    Public Property mse_skin_Custom() As Point Implements mse_interface_common_controlButton.mse_skin_Custom
        Get
            Return _mse_skin_Custom
        End Get
        Set(ByVal value As Point)
            _mse_skin_Custom = value
        End Set
    End Property
    Public Property mse_light_color() As Integer Implements mse_interface_common_controlButton.mse_light_color
        Get
            Return _mse_light_color
        End Get
        Set(ByVal value As Integer)
            _mse_light_color = value
        End Set
    End Property
    Public Property mse_light_intensity() As Integer Implements mse_interface_common_controlButton.mse_light_intensity
        Get
            Return _mse_light_intensity
        End Get
        Set(ByVal value As Integer)
            _mse_light_intensity = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a fresh skin provider and opacity filter on each call and disposes both at the end,
    ''' while the images taken from them stay in the fields. Any exception leaves the previous
    ''' images in place.
    ''' </summary>
    Private Sub SetSkinImages() Implements mse_interface_common_controlButton.SetSkinImages
        Try
            Dim _common_mseSkinProvider As New mse_SkinProvider
            ' Subscription skins are looked up by the subscription value, and any other skin type
            ' by the custom Point.
            If mse_skin_type = mse_Type_Skin.mse_skin_subscription Then
                _common_mseSkinProvider = New mse_SkinProvider(mse_skin_subscription)
            Else
                _common_mseSkinProvider = New mse_SkinProvider(mse_skin_Custom)
            End If

            _InitialColor = mse_light_color
            ' Example: a light color of 0 gives -180 and 20 gives -200; the held shadow uses this
            ' value, the resting shadow the light color itself.
            _InvertedColor = -180 - _InitialColor
            ' The filter bakes the current Opacity into both images, so OnPaint draws them without
            ' further alpha work.
            Dim _common_OpacityFilter As New OpacityFilter With {.opacityvalue = Opacity}

            If PressedButton Then

                Dim _oldImage As Image = Me._mse_common_Painted_Image
                Me._mse_common_Painted_Image = _common_OpacityFilter.ExecuteFilter(_common_mseSkinProvider.GetCloseButtonImage)
                If _oldImage IsNot Nothing AndAlso _oldImage IsNot Me._mse_common_Painted_Image Then _oldImage.Dispose()
            Else

            End If
            
            Dim _oldShadow As Image = Me._mse_common_Painted_ImageShadow
            If _mse_Mouse_Down Then
                Me._mse_common_Painted_ImageShadow = _common_OpacityFilter.ExecuteFilter(_common_mseSkinProvider.GetCloseButtonShadowImage(_InvertedColor))
            Else
                Me._mse_common_Painted_ImageShadow = _common_OpacityFilter.ExecuteFilter(_common_mseSkinProvider.GetCloseButtonShadowImage(_InitialColor))
            End If
            If _oldShadow IsNot Nothing AndAlso _oldShadow IsNot Me._mse_common_Painted_ImageShadow Then _oldShadow.Dispose()
            _common_mseSkinProvider.Dispose()
            _common_OpacityFilter.Dispose()
            _common_mseSkinProvider = Nothing
            _common_OpacityFilter = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Setting Enabled while the timer already runs does not restart it, so the new mode is picked
    ''' up on the next tick. Resetting the interval also undoes the 50 ms slowdown left by an
    ''' earlier fade.
    ''' </summary>
    Public Sub PlayAnimation(_mode As AnimationMode, Optional _interval As Integer = 30) Implements mse_interface_common_controlButton.PlayAnimation
        Try
            TimerAnimationPulse.Interval = _interval
            _animationmode = _mode
            TimerAnimationPulse.Enabled = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TimerAnimationPulse_Tick(sender As Object, e As EventArgs) Handles TimerAnimationPulse.Tick
        Try
            ' Stopped first and restarted only by branches that continue, so ticks never overlap
            ' and a finished fade leaves the timer off.
            TimerAnimationPulse.Stop()
            Select Case _animationmode

                Case AnimationMode.hide
                    ' From 1, ten 0.05 steps at the start interval reach 0.5, then twenty 0.01
                    ' steps at 50 ms reach 0.3, then about thirty more at 50 ms reach 0, roughly
                    ' 2.8 seconds in all.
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
                    ' From 0, about twenty 0.05 steps at 30 ms reach full opacity in roughly 0.6
                    ' seconds.
                    If Me.Opacity < 1 Then
                        Me.Opacity += _animationIncrement
                        TimerAnimationPulse.Start()
                    Else
                        ' The timer is switched off before the sound lookup, so a failure below
                        ' still ends the fade.
                        TimerAnimationPulse.Enabled = False
                        ' player sound game
                        If Me.ParentForm.Name = "mse_Login" Then
                            Dim _mse_Login As mse_Login = CType(Me.ParentForm, mse_Login)
                            If _mse_Login.Mse_control_sound1.PressedButton Then
                                AudioProvider.Sound.PlayResource("hover")
                            End If
                        ElseIf Me.ParentForm.Name = "mse_Main_1024" Then
                            Dim _mse_Main_1024 As mse_Main_1024 = CType(Me.ParentForm, mse_Main_1024)
                            If _mse_Main_1024.clientUser.mseUserSettings(0).Sound_Interface Then
                                AudioProvider.Sound.PlayResource("hover")
                            End If
                        ElseIf Me.ParentForm.Name = "mse_Keyboard" Then
                            Dim _mse_Keyboard As mse_Keyboard = CType(Me.ParentForm, mse_Keyboard)
                            Dim _mse_Main_1024 As mse_Main_1024 = CType(_mse_Keyboard.Owner, mse_Main_1024)
                            If _mse_Main_1024.clientUser.mseUserSettings(0).Sound_Interface Then
                                AudioProvider.Sound.PlayResource("hover")
                            End If
                        ElseIf Me.ParentForm.Name = "mse_Keyboard_Live_CSGO" Then
                            Dim _mse_Keyboard_Live_CSGO As mse_Keyboard_Live_CSGO = CType(Me.ParentForm, mse_Keyboard_Live_CSGO)
                            Dim _mse_main_Live_CSGO As mse_main_Live_CSGO = CType(_mse_Keyboard_Live_CSGO.Owner, mse_main_Live_CSGO)
                            If _mse_main_Live_CSGO.clientUser.mseUserSettings(0).Sound_Interface Then
                                AudioProvider.Sound.PlayResource("hover")
                            End If
                        ElseIf Me.ParentForm.Name = "mse_Keyboard_Live_BF1" Then
                            Dim _mse_Keyboard_Live_BF1 As mse_Keyboard_Live_BF1 = CType(Me.ParentForm, mse_Keyboard_Live_BF1)
                            Dim _mse_main_Live_BF1 As mse_main_Live_BF1 = CType(_mse_Keyboard_Live_BF1.Owner, mse_main_Live_BF1)
                            If _mse_main_Live_BF1.clientUser.mseUserSettings(0).Sound_Interface Then
                                AudioProvider.Sound.PlayResource("hover")
                            End If
                        ElseIf Me.ParentForm.Name = "mse_Keyboard_Live_BF4" Then
                            Dim _mse_Keyboard_Live_BF4 As mse_Keyboard_Live_BF4 = CType(Me.ParentForm, mse_Keyboard_Live_BF4)
                            Dim _mse_main_Live_BF4 As mse_main_Live_BF4 = CType(_mse_Keyboard_Live_BF4.Owner, mse_main_Live_BF4)
                            If _mse_main_Live_BF4.clientUser.mseUserSettings(0).Sound_Interface Then
                                AudioProvider.Sound.PlayResource("hover")
                            End If
                        ElseIf Me.ParentForm.Name = "mse_Keyboard_Live_BF3" Then
                            Dim _mse_Keyboard_Live_BF3 As mse_Keyboard_Live_BF3 = CType(Me.ParentForm, mse_Keyboard_Live_BF3)
                            Dim _mse_main_Live_BF3 As mse_main_Live_BF3 = CType(_mse_Keyboard_Live_BF3.Owner, mse_main_Live_BF3)
                            If _mse_main_Live_BF3.clientUser.mseUserSettings(0).Sound_Interface Then
                                AudioProvider.Sound.PlayResource("hover")
                            End If
                        ElseIf Me.ParentForm.Name = "mse_Keyboard_Live_PUBG" Then
                            Dim _mse_Keyboard_Live_PUBG As mse_Keyboard_Live_PUBG = CType(Me.ParentForm, mse_Keyboard_Live_PUBG)
                            Dim _mse_main_Live_PUBG As mse_main_Live_PUBG = CType(_mse_Keyboard_Live_PUBG.Owner, mse_main_Live_PUBG)
                            If _mse_main_Live_PUBG.clientUser.mseUserSettings(0).Sound_Interface Then
                                AudioProvider.Sound.PlayResource("hover")
                            End If
                        End If

                    End If


                ' Fades out to 0 the same way as hide, except the fast steps stop at 0.7, then
                ' switches to show so the button pulses back in.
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
                ' Fades in to 1, then hands over to hide, giving one flash; this is the field's
                ' starting mode.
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
#End Region 'Skin Property
#End Region 'Property
End Class
