Imports System.Drawing.Text

''' <summary>
''' Each paint draws three stacked images at the size held in _arrowsize. The mouse handlers change
''' that size, and the Opacity property swaps in faded copies of the images.
''' </summary>
Public Class mse_control_arrow


#Region "DLL imports"

    Private Const CS_DROPSHADOW As Integer = &H20000

#End Region

#Region "Variables"

    ''' <summary>
    ''' These are the working images drawn by OnPaint, in the order shadow, arrow, light. Each
    ''' change to Opacity replaces them with filtered copies.
    ''' </summary>
    Public _mse_common_arrow As Image = Nothing
    Public _mse_common_arrowShadow As Image = Nothing
    Public _mse_common_arrowLight As Image = Nothing

    ''' <summary>
    ''' These hold the resized, unfaded images. Every opacity change filters from them, so repeated
    ''' fades never compound on already faded pictures. They are set only when SetSkinImages has to
    ''' resize, so while they are Nothing, Opacity changes leave the drawn images as they are.
    ''' </summary>
    Private original_mse_common_arrow As Image = Nothing
    Private original_mse_common_arrowShadow As Image = Nothing
    Private original_mse_common_arrowLight As Image = Nothing


    Dim _mse_Mouse_Down As Boolean = False

    ''' <summary>
    ''' _maxSize is 4 pixels under the control size and is used while pressed. _minSize is 2 pixels
    ''' under and is used on hover. For the 62x62 designer size, hover draws 60x60 and a press draws
    ''' 58x58.
    ''' </summary>
    Private _minSize As Size
    Private _maxSize As Size
    ''' <summary>
    ''' This is the size OnPaint draws at. Mouse and size events switch it between the full control
    ''' size, _minSize and _maxSize.
    ''' </summary>
    Private _arrowsize As Size

    Private _InitialColor As Integer = 0
    Private _InvertedColor As Integer = 180
    Private _animationmode As AnimationMode = AnimationMode.showTohide
    ''' <summary>
    ''' This is the opacity step per timer tick. A full fade between 1 and 0 takes about ten ticks,
    ''' roughly 300 ms at the default 30 ms interval.
    ''' </summary>
    Private _animationIncrement As Single = 0.1

    Private _orientation As Mse_LocalDB.mse_Orientation = Mse_LocalDB.mse_Orientation.top

    Private _Opacity As Single = 1
    Private _ArrowSound As Boolean = True
    ''' <summary>
    ''' This is the parent form, held as Object so that its skin images and user settings are looked
    ''' up late-bound at run time. It stays Nothing until SetSkinImages runs.
    ''' </summary>
    Private _local_Main As Object = Nothing

#End Region

#Region "Constructors"

    ''' <summary>
    ''' The sizes start from the designer size and are recomputed in SetSkinImages once the real
    ''' size is known.
    ''' </summary>
    Sub New()

        InitializeComponent()

        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()

        ' A transparent background lets the parent show around and through the arrow images.
        Me.BackColor = Color.Transparent

        _arrowsize = Me.Size
        _maxSize = New Size(Me.Width - 4, Me.Height - 4)
        _minSize = New Size(Me.Width - 2, Me.Height - 2)

    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' This adds one extended window style bit to those the base class supplies.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

#End Region

#Region "Overrides"

    ''' <summary>
    ''' All three layers are drawn at the top edge and centred across the width. For example, a
    ''' width of 62 and an arrow of 58 gives x = (62 - 58) \ 2 = 2. If an image is still Nothing,
    ''' DrawImage throws, the Catch swallows it, and the base OnPaint still runs in Finally.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        Try

            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            g.DrawImage(_mse_common_arrowShadow, (Me.Width - _arrowsize.Width) \ 2, 0, _arrowsize.Width, _arrowsize.Height)
            g.DrawImage(_mse_common_arrow, (Me.Width - _arrowsize.Width) \ 2, 0, _arrowsize.Width, _arrowsize.Height)
            g.DrawImage(_mse_common_arrowLight, (Me.Width - _arrowsize.Width) \ 2, 0, _arrowsize.Width, _arrowsize.Height)

        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try


    End Sub


#End Region

#Region "Functions & Subs"

    Public Property Orientation() As Mse_LocalDB.mse_Orientation
        Get
            Return _orientation
        End Get
        Set(ByVal value As Mse_LocalDB.mse_Orientation)
            _orientation = value
        End Set
    End Property

    ''' <summary>
    ''' Setting Opacity stores the value and, if unfaded originals exist, rebuilds all three working
    ''' images through the opacity filter, then repaints. The value goes to the filter unchecked, so
    ''' steps below 0 during a fade are passed through as they are.
    ''' </summary>
    Public Property Opacity() As Single
        Get
            Return _Opacity
        End Get
        Set(ByVal value As Single)
            _Opacity = value
            Try
                If original_mse_common_arrow IsNot Nothing Then
                    Dim flt As New Mse_LocalDB.OpacityFilter
                    flt.opacityvalue = _Opacity

                    Dim oldArrow As Image = _mse_common_arrow
                    Dim oldShadow As Image = _mse_common_arrowShadow
                    Dim oldLight As Image = _mse_common_arrowLight

                    _mse_common_arrow = flt.ExecuteFilter(original_mse_common_arrow)
                    ' SetSkinImages stores the shadow in original_mse_common_arrowLight and the
                    ' light in original_mse_common_arrowShadow. This crossed assignment therefore
                    ' puts each layer back in its own slot.
                    _mse_common_arrowShadow = flt.ExecuteFilter(original_mse_common_arrowLight)
                    _mse_common_arrowLight = flt.ExecuteFilter(original_mse_common_arrowShadow)
                    DisposeReplaced(oldArrow, _mse_common_arrow)
                    DisposeReplaced(oldShadow, _mse_common_arrowShadow)
                    DisposeReplaced(oldLight, _mse_common_arrowLight)
                    flt.Dispose()
                    flt = Nothing
                    Me.Invalidate()
                End If
            Catch ex As Exception

            End Try

        End Set
    End Property

    Private Sub DisposeReplaced(ByVal oldImage As Image, ByVal newImage As Image)
        If oldImage IsNot Nothing AndAlso oldImage IsNot newImage _
            AndAlso oldImage IsNot original_mse_common_arrow _
            AndAlso oldImage IsNot original_mse_common_arrowShadow _
            AndAlso oldImage IsNot original_mse_common_arrowLight _
            AndAlso oldImage IsNot _mse_common_arrow _
            AndAlso oldImage IsNot _mse_common_arrowShadow _
            AndAlso oldImage IsNot _mse_common_arrowLight Then
            oldImage.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' This flag gates only the click sound. The hover sound depends on the user's interface sound
    ''' setting alone.
    ''' </summary>
    Public Property ArrowSound() As Boolean
        Get
            Return _ArrowSound
        End Get
        Set(ByVal value As Boolean)
            _ArrowSound = value
        End Set
    End Property

    ''' <summary>
    ''' Clearing the main arrow is enough to make the next SetSkinImages fetch all three images from
    ''' the parent again, because that method checks only _mse_common_arrow.
    ''' </summary>
    Public Sub resetImage()
        Try
            _mse_common_arrow = Nothing
            original_mse_common_arrow = Nothing
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This should be called once the control has its final size and sits on a form. It recomputes
    ''' the press and hover sizes, takes images for the current orientation from the parent form,
    ''' scales them to the control, applies the current opacity and repaints.
    ''' </summary>
    Public Sub SetSkinImages()

        Try

            _arrowsize = Me.Size
            _maxSize = New Size(_arrowsize.Width - 4, _arrowsize.Height - 4)
            _minSize = New Size(_arrowsize.Width - 2, _arrowsize.Height - 2)

            _local_Main = Me.ParentForm

            Dim _skinprovider As New Mse_LocalDB.mse_SkinProvider

            ' Images are fetched only when none are loaded, so changing Orientation afterwards has
            ' no effect until resetImage is called.
            If _mse_common_arrow Is Nothing Then
                If _orientation = Mse_LocalDB.mse_Orientation.top Then
                    _mse_common_arrow = _local_Main._mse_common_arrowTop
                    _mse_common_arrowShadow = _local_Main._mse_common_arrowShadowTop
                    _mse_common_arrowLight = _local_Main._mse_common_arrowLightTop

                ElseIf _orientation = Mse_LocalDB.mse_Orientation.bottom Then
                    _mse_common_arrow = _local_Main._mse_common_arrowBottom
                    _mse_common_arrowShadow = _local_Main._mse_common_arrowShadowBottom
                    _mse_common_arrowLight = _local_Main._mse_common_arrowLightBottom

                ElseIf _orientation = Mse_LocalDB.mse_Orientation.left Then
                    _mse_common_arrow = _local_Main._mse_common_arrowLeft
                    _mse_common_arrowShadow = _local_Main._mse_common_arrowShadowLeft
                    _mse_common_arrowLight = _local_Main._mse_common_arrowLightLeft

                ElseIf _orientation = Mse_LocalDB.mse_Orientation.right Then
                    _mse_common_arrow = _local_Main._mse_common_arrowRight
                    _mse_common_arrowShadow = _local_Main._mse_common_arrowShadowRight
                    _mse_common_arrowLight = _local_Main._mse_common_arrowLightRight

                End If

            End If

            Dim resizer As New Mse_LocalDB.ResizeFilter

            If _mse_common_arrow IsNot Nothing Then

                ' Only the width is compared. When the parent's images already match the control
                ' width, no resizing happens and the originals are left as they were.
                If _mse_common_arrow.Width = _arrowsize.Width Then

                Else


                    resizer.Width = _arrowsize.Width
                    resizer.Height = _arrowsize.Height

                    _mse_common_arrow = resizer.ExecuteFilter(_mse_common_arrow)
                    _mse_common_arrowShadow = resizer.ExecuteFilter(_mse_common_arrowShadow)
                    _mse_common_arrowLight = resizer.ExecuteFilter(_mse_common_arrowLight)

                    ' The shadow and light results land in crossed slots. The opacity steps below
                    ' and in the Opacity setter cross them back.
                    original_mse_common_arrow = resizer.ExecuteFilter(_mse_common_arrow)
                    original_mse_common_arrowLight = resizer.ExecuteFilter(_mse_common_arrowShadow)
                    original_mse_common_arrowShadow = resizer.ExecuteFilter(_mse_common_arrowLight)

                End If

            End If

            ' Applying the stored opacity here means a value set before the skin was loaded still
            ' takes effect.
            If original_mse_common_arrow IsNot Nothing Then
                Dim flt As New Mse_LocalDB.OpacityFilter
                flt.opacityvalue = _Opacity

                _mse_common_arrow = flt.ExecuteFilter(original_mse_common_arrow)
                _mse_common_arrowShadow = flt.ExecuteFilter(original_mse_common_arrowLight)
                _mse_common_arrowLight = flt.ExecuteFilter(original_mse_common_arrowShadow)
                flt.Dispose()
                flt = Nothing
            End If

            _skinprovider.Dispose()
            _skinprovider = Nothing

            resizer.Dispose()
            resizer = Nothing

            Me.Invalidate()

        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Picture Box Events"

    ''' <summary>
    ''' Hovering shrinks the arrow to _minSize. The hover sound plays when the first user-settings
    ''' entry on the parent enables interface sounds.
    ''' </summary>
    Private Sub mse_control_arrow_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseEnter
        Try
            _arrowsize = _minSize

            If _local_Main.clientUser.mseUserSettings(0).Sound_Interface Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            End If
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Leaving restores the full control size.
    ''' </summary>
    Private Sub mse_control_arrow_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseLeave
        Try
            _arrowsize = Me.Size
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' On release the pointer is still over the control, so the arrow returns to the hover size
    ''' rather than the full size.
    ''' </summary>
    Private Sub mse_control_arrow_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseUp
        Try
            _arrowsize = _minSize
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A press draws the arrow at _maxSize, the smallest of the three sizes. The click sound needs
    ''' both ArrowSound and the user's interface sound setting.
    ''' </summary>
    Private Sub mse_control_arrow_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown
        Try

            If _ArrowSound = True Then
                If _local_Main.clientUser.mseUserSettings(0).Sound_Interface Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
                End If
            End If

            _arrowsize = _maxSize
            Me.Invalidate()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' A resize resets only the drawing size. _minSize and _maxSize keep their old values until
    ''' SetSkinImages runs again, and DrawImage scales the images to fit.
    ''' </summary>
    Private Sub mse_control_arrow_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        Try
            _arrowsize = Me.Size
            Me.Invalidate()
        Catch ex As Exception

        End Try

    End Sub

#End Region


#Region "Animations"

    ''' <summary>
    ''' This only picks the mode and starts the timer. Opacity then changes one step per tick from
    ''' its current value.
    ''' </summary>
    Public Sub PlayAnimation(ByVal _mode As AnimationMode, Optional ByVal _interval As Integer = 30)
        Try
            TimerAnimationFade.Interval = _interval
            _animationmode = _mode
            TimerAnimationFade.Start()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub TimerAnimationFade_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerAnimationFade.Tick
        Try
            ' The timer is stopped at the start of each tick so the filtering work can't overlap
            ' the next tick. It is restarted only while more steps remain.
            TimerAnimationFade.Stop()

            Select Case _animationmode

                Case AnimationMode.hide

                    ' The fade stops once Opacity is at or below 0. For example, 0.05 steps to
                    ' -0.05 and the following tick stops the timer.
                    If Opacity > 0F Then
                        Opacity -= _animationIncrement
                        TimerAnimationFade.Start()
                    Else
                        TimerAnimationFade.Stop()
                        TimerAnimationFade.Enabled = False
                    End If

                Case AnimationMode.show

                    If Opacity < 1.0F Then
                        Opacity += _animationIncrement
                        TimerAnimationFade.Start()
                    Else
                        TimerAnimationFade.Stop()
                        TimerAnimationFade.Enabled = False
                    End If

                ' This fades out to 0, then switches to show and fades back in on the following
                ' ticks.
                Case AnimationMode.hideToshow

                    If Opacity > 0F Then
                        Opacity -= _animationIncrement
                        TimerAnimationFade.Start()
                    Else
                        _animationmode = AnimationMode.show
                        TimerAnimationFade.Start()
                    End If

                ' This first raises Opacity to 1, then switches to hide and fades out. If Opacity
                ' is already 1, it goes straight to hide on the first tick.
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

#End Region

    Private Sub mse_control_arrow_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try

        Catch ex As Exception

        End Try

    End Sub
End Class
