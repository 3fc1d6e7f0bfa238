Imports Mse_LocalDB

Public Class mse_control_MultiScreenButton
    Implements mse_interface_common_controlButton


#Region "Declaraciones"
    Private _mse_common_Painted_Image As Image = Nothing
    Private _mse_common_Painted_ImageShadow As Image = Nothing

    Private _mse_Mouse_Down As Boolean = False

    Private _animationmode As AnimationMode = AnimationMode.showTohide
    Private _animationIncrement As Single = 0.05

    Private _InitialColor As Integer = 0
    Private _InvertedColor As Integer = 180
#End Region

    Private Const CS_DROPSHADOW As Integer = &H20000

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()


        'Colocar en cada new de cada controlButton
        Init_mse_control_ImageButton()
    End Sub


    Private Overloads Sub Init_mse_control_ImageButton() Implements mse_interface_common_controlButton.Init_mse_control_ImageButton
        Try
            Opacity = 0
        Catch ex As Exception

        End Try
    End Sub

    Protected Overloads Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Private Sub mse_control_ImageButton_Click(sender As Object, e As EventArgs) Handles Me.Click
        Try
            ' Only a parent of type mse_Main_1024 has the user settings read here; under any other
            ' parent no click sound plays, but ImageButton_Click is still raised.
            Dim mainForm As mse_Main_1024 = TryCast(ParentForm, mse_Main_1024)
            If mainForm IsNot Nothing AndAlso mainForm.clientUser.mseUserSettings(0).Sound_Interface() Then
                AudioProvider.Sound.PlayResource("click", False)
            End If
            RaiseEvent ImageButton_Click(sender, e)
        Catch
        End Try
    End Sub

    Public Event ImageButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Paints from the two cached images built by SetSkinImages and never loads the skin itself.
    ''' Before the first build the images are Nothing, DrawImage throws, and the catch leaves only
    ''' the base painting.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            ' The loop runs ShadowIntensity + 1 times, so the default of 3 draws the
            ' semi-transparent shadow four times on top of itself to make it denser; a negative
            ' value skips the shadow entirely.
            For cnt As Integer = 0 To ShadowIntensity
                If ShadowEnabled Then
                    g.DrawImage(_mse_common_Painted_ImageShadow, 0, 0, Width, Height)
                End If
            Next
            g.DrawImage(_mse_common_Painted_Image, 0, 0, Width, Height)
        Catch
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the pressed flag and rebuilds the images so the shadow goes back to the normal light
    ''' colour.
    ''' </summary>
    Private Sub mse_control_CloseButton_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        Try
            _mse_Mouse_Down = False
            SetSkinImages()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_CloseButton_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        Try
            ' Set before the rebuild so SetSkinImages picks the inverted shadow colour while the
            ' button is held.
            _mse_Mouse_Down = True
            SetSkinImages()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_sound_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            PlayAnimation(AnimationMode.show, 30)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_sound_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' Clearing the flag here keeps the button from staying dark when the mouse is released
            ' outside the control, since MouseUp may not reach it.
            _mse_Mouse_Down = False
            PlayAnimation(AnimationMode.hide, 30)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' When False, SetSkinImages leaves the last face image in place instead of rebuilding it.
    ''' </summary>
    Private _pressedButton As Boolean = True
    Public Property PressedButton() As Boolean
        Get
            Return _pressedButton
        End Get
        Set(ByVal value As Boolean)
            _pressedButton = value
            Invalidate()
        End Set
    End Property

    Private _shadowIntensity As Integer = 3
    ''' <summary>
    ''' Number of extra shadow passes in OnPaint; changing it only repaints and does not reload the
    ''' skin.
    ''' </summary>
    Public Property ShadowIntensity() As Integer
        Get
            Return _shadowIntensity
        End Get
        Set(ByVal value As Integer)
            _shadowIntensity = value
            Invalidate()
        End Set
    End Property

    Private _shadowEnabled As Boolean = True
    Public Property ShadowEnabled() As Boolean
        Get
            Return _shadowEnabled
        End Get
        Set(ByVal value As Boolean)
            _shadowEnabled = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Drives the fade animation; every assignment rebuilds both images, so each timer step costs a
    ''' full skin load and filter pass.
    ''' </summary>
    Private _Opacity As Single = 0.1
    ''' <summary>
    ''' Sobreescribimos la property Opacity
    ''' </summary>
    Public Overloads Property Opacity() As Single
        Get
            Return _Opacity
        End Get
        Set(ByVal value As Single)
            _Opacity = value
            SetSkinImages()
        End Set
    End Property

    ''' <summary>Comprueba el tipo de skin: Custom o de libreria</summary>
    Private _mse_skin_type As mse_Type_Skin = mse_skin_subscription
    ''' <summary>Comprueba el tipo de skin: Custom o de libreria</summary>
    Public Property mse_skin_type() As mse_Type_Skin Implements mse_interface_common_controlButton.mse_skin_type
        Get
            Return _mse_skin_type
        End Get
        Set(ByVal value As mse_Type_Skin)
            _mse_skin_type = value
        End Set
    End Property

    Private _mse_skin_subscription As Mse_LocalDB.mse_Skin_Subscription = Mse_LocalDB.mse_Skin_Subscription.mse_skin_london_on

    Public Property mse_skin_subscription() As Mse_LocalDB.mse_Skin_Subscription Implements mse_interface_common_controlButton.mse_skin_subscription
        Get
            Return _mse_skin_subscription
        End Get
        Set(ByVal value As Mse_LocalDB.mse_Skin_Subscription)
            _mse_skin_subscription = value
        End Set
    End Property

    Private _mse_skin_Custom As Point = New Point(0, 0)
    Public Property mse_skin_Custom() As Point Implements mse_interface_common_controlButton.mse_skin_Custom
        Get
            Return _mse_skin_Custom
        End Get
        Set(ByVal value As Point)
            _mse_skin_Custom = value
        End Set
    End Property

    ''' <summary>
    ''' Read by SetSkinImages as the shadow colour value; like the other skin settings it applies
    ''' only on the next rebuild.
    ''' </summary>
    Private _mse_light_color As Integer = 0

    Public Property mse_light_color() As Integer Implements mse_interface_common_controlButton.mse_light_color
        Get
            Return _mse_light_color
        End Get
        Set(ByVal value As Integer)
            _mse_light_color = value
        End Set
    End Property

    Private _mse_light_intensity As Integer = -1
    Public Property mse_light_intensity() As Integer Implements mse_interface_common_controlButton.mse_light_intensity
        Get
            Return _mse_light_intensity
        End Get
        Set(ByVal value As Integer)
            _mse_light_intensity = value
        End Set
    End Property


    ''' <summary>
    ''' Called on every Opacity change and mouse down/up; it loads the skin, applies the current
    ''' Opacity to the face and shadow, caches the results for OnPaint and invalidates.
    ''' </summary>
    Private Overloads Sub SetSkinImages() Implements mse_interface_common_controlButton.SetSkinImages
        Try
            Dim skin As New Mse_LocalDB.mse_SkinProvider()
            If mse_skin_type = mse_Type_Skin.mse_library Then
                skin = New Mse_LocalDB.mse_SkinProvider(mse_skin_subscription)
            Else
                skin = New Mse_LocalDB.mse_SkinProvider(mse_skin_Custom)
            End If

            _InitialColor = mse_light_color
            ' The pressed shadow value is derived from the light colour: a light colour of 40
            ' gives -180 - 40 = -220, and 0 gives -180.
            _InvertedColor = -180 - _InitialColor

            Dim opacityFilter As New Mse_LocalDB.OpacityFilter()
            opacityFilter.opacityvalue = Me.Opacity

            If PressedButton Then
                ReplaceImage(_mse_common_Painted_Image, opacityFilter.ExecuteFilter(skin.GetMultiScreenImage(Nothing)))
            Else

            End If

            If (_mse_Mouse_Down) Then
                ReplaceImage(_mse_common_Painted_ImageShadow, opacityFilter.ExecuteFilter(skin.GetMultiScreenShadowImage(_InvertedColor, Nothing)))
            Else
                ReplaceImage(_mse_common_Painted_ImageShadow, opacityFilter.ExecuteFilter(skin.GetMultiScreenShadowImage(_InitialColor, Nothing)))
            End If

            ' The provider and filter are disposed only after both images have been produced; on
            ' an exception they are skipped and the cached images keep their last values.
            skin.Dispose()
            opacityFilter.Dispose()
            skin = Nothing
            opacityFilter = Nothing

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ReplaceImage(ByRef target As Image, ByVal newImage As Image)
        If target IsNot Nothing AndAlso target IsNot newImage Then target.Dispose()
        target = newImage
    End Sub

    ''' <summary>
    ''' Only sets the mode and interval and starts the timer; the Tick handler does the work. A new
    ''' call replaces the running animation mid-fade, starting from the current Opacity, and resets
    ''' the interval that the hide phases raise to 50.
    ''' </summary>
    Public Sub PlayAnimation(ByVal _mode As AnimationMode, Optional ByVal _interval As Integer = 30) Implements mse_interface_common_controlButton.PlayAnimation
        Try
            TimerAnimationPulse.Interval = _interval
            _animationmode = _mode
            TimerAnimationPulse.Enabled = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TimerAnimationPulse_Tick(sender As Object, e As EventArgs) Handles TimerAnimationPulse.Tick
        Try
            ' Stopping first means each step re-arms the timer only when more fading is left. This
            ' also keeps ticks from piling up while the slow Opacity setter rebuilds images.
            TimerAnimationPulse.Stop()
            Select Case _animationmode
                Case AnimationMode.hide
                    ' Fade out in two speeds. From 1 it takes ten steps of 0.05 at the caller's
                    ' interval down to 0.5, then steps of 0.01 every 50 ms. About fifty of those
                    ' bring it to 0, where the timer is disabled. Float drift can leave it
                    ' slightly below zero.
                    If (Opacity > 0.5) Then
                        Opacity -= _animationIncrement
                        TimerAnimationPulse.Start()
                    ElseIf (Opacity <= 0.5 And Opacity > 0.3) Then
                        TimerAnimationPulse.Interval = 50
                        Opacity = CSng(Opacity - 0.01)
                        TimerAnimationPulse.Start()
                    ElseIf (Opacity <= 0.3 And Opacity > 0) Then
                        Opacity = CSng(Opacity - 0.01)
                        TimerAnimationPulse.Start()
                    Else
                        TimerAnimationPulse.Enabled = False
                    End If

                Case AnimationMode.show
                    ' Rises by 0.05 per tick until it reaches at least 1, so from 0 about twenty
                    ' ticks (roughly 600 ms at 30 ms). The hover sound plays once, at the end.
                    If (Opacity < 1) Then
                        Opacity += _animationIncrement
                        TimerAnimationPulse.Start()
                    Else
                        TimerAnimationPulse.Enabled = False
                        ' The parent is recognised by its Name string before casting. On the login
                        ' form the sound follows that form's own sound toggle; on the main form it
                        ' follows the user's interface-sound setting.
                        If ParentForm.Name = "mse_Login" Then
                            If CType(ParentForm, mse_Login).Mse_control_sound1.PressedButton() Then
                                AudioProvider.Sound.PlayResource("hover", False)
                            End If
                        ElseIf ParentForm.Name = "mse_Main_1024" Then
                            If CType(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface() Then
                                AudioProvider.Sound.PlayResource("hover", False)
                            End If
                        End If
                    End If

                Case AnimationMode.hideToshow
                    ' Fades down to zero like hide, with the slow phase starting at 0.7 instead of
                    ' 0.5, then switches to show and keeps the timer running so the button comes
                    ' back up.
                    If (Opacity > 0.7) Then
                        Opacity -= _animationIncrement
                        TimerAnimationPulse.Start()
                    ElseIf (Opacity <= 0.7 And Opacity > 0.3) Then
                        TimerAnimationPulse.Interval = 50
                        Opacity = CSng(Opacity - 0.01)
                        TimerAnimationPulse.Start()
                    ElseIf (Opacity <= 0.3 And Opacity > 0) Then
                        Opacity = CSng(Opacity - 0.01)
                        TimerAnimationPulse.Start()
                    Else
                        _animationmode = AnimationMode.show
                        TimerAnimationPulse.Start()
                    End If

                Case AnimationMode.showTohide
                    ' Fades up to 1, then hands over to hide on the same timer. It is the initial
                    ' mode, but nothing runs until PlayAnimation enables the timer.
                    If (Opacity < 1) Then
                        Opacity += _animationIncrement
                        TimerAnimationPulse.Start()
                    Else
                        _animationmode = AnimationMode.hide
                        TimerAnimationPulse.Start()
                    End If
            End Select
        Catch
        End Try
    End Sub
End Class
