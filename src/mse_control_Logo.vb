Imports Mse_LocalDB

Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Public Class mse_control_Logo
    ''' <summary>
    ''' Holds the logo after the opacity and resize filters have run; OnPaint draws it, and it is
    ''' rebuilt whenever clientUserSubscription, Opacity or LogoImage is set.
    ''' </summary>
    Private _mse_common_Logo_Image As Drawing.Image = Nothing

    Private _mse_Mouse_Down As Boolean = False
    ''' <summary>
    ''' Stabilisce il tipo di animazione da Eseguire
    ''' </summary>
    ''' <remarks></remarks>
    Private _animationmode As AnimationMode = AnimationMode.showTohide
    ''' <summary>
    ''' Velocita Animazione
    ''' </summary>
    ''' <remarks></remarks>
    Private _animationIncrement As Single = 0.05
    Private _InitialColor As Integer = 0
    Private _InvertedColor As Integer = 180
    Private Const CS_DROPSHADOW = &H20000
    Public Event ImageButton_Click(ByVal sender As Object, ByVal e As EventArgs)
    Private _clientUserSubscription As Integer = 1
    ''' <summary>
    ''' Starts at 0.1, but the constructor sets Opacity to 1.0, so the control begins fully opaque.
    ''' </summary>
    Private _Opacity As Single = 0.1
    Private _LogoImage As mse_Logo = CType(0, mse_Logo)

    Public Sub New()

        ' La chiamata è richiesta da Progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        ' Setting Opacity inside this call runs SetSkinImages, so a logo is loaded during
        ' construction using subscription 1 and the zero logo value.
        Init_mse_control_ImageButton()

    End Sub
    Private Sub Init_mse_control_ImageButton()
        Try
            Me.BackColor = Color.Transparent

            Me.Opacity = 1.0F

        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = (cp.ExStyle Or &H2000000)
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Forwards the control's own Click event as ImageButton_Click, passing the original sender, so
    ''' the host screen can subscribe to that event.
    ''' </summary>
    Private Sub mse_control_ImageButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click

        Try
            RaiseEvent ImageButton_Click(sender, e)

        Catch ex As Exception

        End Try
    End Sub
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try

            With e.Graphics
                Try
                    ''ables to have transparent images
                    .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                    .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                    ' Stretches the cached image to the current size. If no image has been built
                    ' yet, the exception is caught here, and the Finally block still runs the base
                    ' paint.
                    .DrawImage(_mse_common_Logo_Image, 0, 0, Me.Width, Me.Height)
                Catch ex As Exception

                End Try
            End With
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    ''' <summary>
    ''' Setting this rebuilds the logo at once, because the subscription decides which skin provider
    ''' supplies it.
    ''' </summary>
    Public Property clientUserSubscription() As Integer
        Get
            Return _clientUserSubscription
        End Get
        Set(ByVal value As Integer)
            _clientUserSubscription = value
            SetSkinImages()
        End Set
    End Property

    ''' <summary>
    ''' Every set, including each animation step, rebuilds the logo from the provider and repaints
    ''' it.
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

    Public Property LogoImage() As mse_Logo
        Get
            Return _LogoImage
        End Get
        Set(ByVal value As mse_Logo)
            _LogoImage = value
            SetSkinImages()
        End Set
    End Property
    ''' <summary>
    ''' Rebuilds the logo in this order: get the logo for the subscription, apply opacity, then
    ''' resize to the control. Any failure leaves the previous image in place.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            'Creo un Provider per ottenere le immagini
            Dim mod_mse_SkinProvider As mse_SkinProvider = New mse_SkinProvider(CType(_clientUserSubscription, mse_Skin_Subscription))
            'Creo un filtro Trasparenza per rendere il logo traslucido 

            Dim OpacityFilter As OpacityFilter = New OpacityFilter
            OpacityFilter.opacityvalue = Opacity
            ' Opacity is applied to the provider's image first, so the resize that follows works
            ' on the translucent result.
            Dim sourceLogo As Drawing.Image = mod_mse_SkinProvider.GetLogo(LogoImage)
            Dim translucentLogo As Drawing.Image = OpacityFilter.ExecuteFilter(sourceLogo)
            If sourceLogo IsNot Nothing AndAlso sourceLogo IsNot translucentLogo Then sourceLogo.Dispose()


            'rimuovo il provider
            mod_mse_SkinProvider.Dispose()

            'disposo del filtro
            OpacityFilter.Dispose()

            ' creo un nuovo filtro resize
            Dim ResizeFilter As New ResizeFilter
            'imposto le dimensioni del resize dal componente
            ResizeFilter.Width = Me.Width
            ' The size is fixed at the moment of rebuilding. If the control is resized later,
            ' OnPaint stretches this image to the new size rather than rebuilding it.
            ResizeFilter.Height = Me.Height
            'imposto come immagine di sfondo quella così elaborata
            Dim resizedLogo As Drawing.Image = ResizeFilter.ExecuteFilter(translucentLogo)
            If translucentLogo IsNot Nothing AndAlso translucentLogo IsNot resizedLogo Then translucentLogo.Dispose()
            Dim previousLogo As Drawing.Image = _mse_common_Logo_Image
            _mse_common_Logo_Image = resizedLogo
            If previousLogo IsNot Nothing AndAlso previousLogo IsNot resizedLogo Then previousLogo.Dispose()

            'disposo del filtro
            ResizeFilter.Dispose()


            mod_mse_SkinProvider = Nothing
            ResizeFilter = Nothing
            OpacityFilter = Nothing

            ' Requests a repaint so OnPaint draws the new image.
            Me.Invalidate()


        Catch ex As Exception

        End Try
    End Sub

#Region "Animazione Alpha Channel Blending"
    ''' <summary>
    ''' Choosing a mode and starting the timer begins the animation from the current opacity; there
    ''' is no reset. With the default 30 ms interval and steps of 0.05, a full fade takes about 20
    ''' ticks, roughly 600 ms.
    ''' </summary>
    Public Sub PlayAnimation(_mode As AnimationMode, Optional ByVal _interval As Integer = 30)
        Try
            TimerAnimationFade.Interval = _interval
            _animationmode = _mode
            TimerAnimationFade.Start()


        Catch ex As Exception

        End Try
    End Sub

    Private Sub TimerAnimationFade_Tick(sender As Object, e As EventArgs) Handles TimerAnimationFade.Tick
        Try
            ' The timer is stopped while the step's rebuild runs and is restarted only if the
            ' animation continues, so ticks never pile up.
            TimerAnimationFade.Stop()
            Select Case _animationmode


                Case AnimationMode.hide
                    If Me.Opacity > 0 Then
                        Me.Opacity -= _animationIncrement
                        TimerAnimationFade.Start()
                    Else
                        TimerAnimationFade.Stop()
                        TimerAnimationFade.Enabled = False
                    End If

                Case AnimationMode.show
                    If Me.Opacity < 1.0 Then
                        Me.Opacity += _animationIncrement
                        TimerAnimationFade.Start()
                    Else
                        TimerAnimationFade.Stop()
                        TimerAnimationFade.Enabled = False
                    End If

                ' Lowers opacity to zero, then switches to show, so the same tick chain fades the
                ' logo back in.
                Case AnimationMode.hideToshow
                    If Me.Opacity > 0 Then
                        Me.Opacity -= _animationIncrement
                        TimerAnimationFade.Start()
                    Else
                        _animationmode = AnimationMode.show
                        TimerAnimationFade.Start()
                    End If

                ' Raises opacity to 1.0 first and then switches to hide, so the logo fades in
                ' fully before fading out.
                Case AnimationMode.showTohide
                    If Me.Opacity < 1.0 Then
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

#End Region
 
End Class
