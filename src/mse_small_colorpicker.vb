Imports System.ComponentModel
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Spin
Imports Mse_LocalDB
''' <summary>
''' Holds an integer in _numericValue within the inclusive range _minSize.._maxSize. The arrow
''' buttons step it, and each new label text refreshes the swatch and glow and raises Value_Changed.
''' _stateON switches the picker between live and "OFF".
''' </summary>
Public Class mse_small_colorpicker
    ''' <summary>
    ''' Colour swatch for the current value; SetSkinImages rebuilds it together with its grayscale
    ''' copy, and OnPaint draws one of the two.
    ''' </summary>
    Private mse_image_colorpicker As Image = Nothing
    Private mse_image_colorpicker_BW As Image = Nothing
    ''' <summary>
    ''' When False, the arrows are disabled, the label reads "OFF", the grayscale swatch is drawn
    ''' and mouse enter/leave skip the arrow animations.
    ''' </summary>
    Public _stateON As Boolean = True


    Private Const CS_DROPSHADOW = 131072
    ''' <summary>
    ''' Default range is -180..180 inclusive; numericValue accepts only values inside it.
    ''' </summary>
    Private _minSize As Integer = -180
    Private _maxSize As Integer = 180
    Private _numericValue As Integer = 0

#Region "INIT"

    Public Sub New()
        InitializeComponent()
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()

        ' InitClientValues runs here and again on Load, so everything it sets must be safe to
        ' repeat.
        InitClientValues()
    End Sub

    Private Sub InitClientValues()
        Try
            '//Back color is allways transparent.
            MyBase.BackColor = Color.Transparent

            With Me.LeftArrow
                .Orientation = mse_Orientation.LEFT
                .BorderStyle = Windows.Forms.BorderStyle.None
                ' Opacity 0 keeps the arrows invisible until MouseEnter plays their show
                ' animation.
                .Opacity = 0
                .SetSkinImages()
            End With

            With Me.RightArrow
                .Orientation = mse_Orientation.RIGHT
                .BorderStyle = Windows.Forms.BorderStyle.None
                .Opacity = 0
                .SetSkinImages()
            End With

            '//load the skin images.
            Me.SetSkinImages()

        Catch ex As Exception
        End Try
    End Sub
    Private Sub mse_numeric_Horizontal_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is protected on Control, so reflection with NonPublic is needed to
            ' set it on the child controls.
            Dim prop As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)

            For Each ctrl As Control In Me.Controls
                ' Each control has its own Try, so one failure does not stop the rest from being
                ' set.
                Try
                    'disable flickering
                    prop.SetValue(ctrl, True, Nothing)
                Catch ex As Exception
                End Try
            Next

            Me.InitClientValues()
        Catch ex As Exception
        End Try
    End Sub
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or 33554432
            Return cp
        End Get
    End Property

#End Region
#Region "PAINT"
    Private Sub SetSkinImages()
        Try
            Dim myProvider = New mse_SkinProvider
            Dim myFilter = New BlackWhiteFilter
            ' The grayscale copy is derived from the same bitmap, so both images always match the
            ' same value; this runs on every label text change.
            Dim oldImage As Image = mse_image_colorpicker
            Dim oldImageBW As Image = mse_image_colorpicker_BW
            mse_image_colorpicker = myProvider.GetGlowColor(_numericValue)
            mse_image_colorpicker_BW = myFilter.MakeGrayscale(DirectCast(mse_image_colorpicker, Bitmap))
            If oldImage IsNot Nothing AndAlso oldImage IsNot mse_image_colorpicker Then oldImage.Dispose()
            If oldImageBW IsNot Nothing AndAlso oldImageBW IsNot mse_image_colorpicker_BW Then oldImageBW.Dispose()
            myProvider.Dispose()
            myFilter.Dispose()
            myProvider = Nothing
            myFilter = Nothing

            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            With e.Graphics
                '//smoothing mode.
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                '//draw the skin.
                If Me.Enabled And _stateON Then

                    .DrawImage(mse_image_colorpicker, 100, 3, mse_image_colorpicker.Width, mse_image_colorpicker.Height)
                Else
                    .DrawImage(mse_image_colorpicker_BW, 100, 3, mse_image_colorpicker_BW.Width, mse_image_colorpicker_BW.Height)
                End If
            End With

        Catch ex As Exception
        Finally
            ' Base painting sits in Finally, so Paint handlers still run if DrawImage throws, for
            ' example while the images are still Nothing.
            MyBase.OnPaint(e)
        End Try
    End Sub


#End Region

#Region "Public_interface"
    Public Property minSize As Integer
        Get
            Return _minSize
        End Get
        Set(value As Integer)
            Try
                ' The thrown exception lands in this setter's own Catch, so a minimum above the
                ' maximum is silently ignored; a minimum equal to the maximum is accepted.
                If value > _maxSize Then
                    Throw New Exception("Min cant be >= Max!")
                End If
                ' Raising the minimum above the current value pulls the value up. With value 0 and
                ' a new minimum of 10, the value becomes 10, the label shows "10" and the swatch
                ' refreshes.
                If value > _numericValue Then
                    _minSize = value
                    Me.numericValue = _minSize
                Else
                    _minSize = value
                End If
            Catch ex As Exception
            End Try
        End Set
    End Property

    Public Property maxSize As Integer
        Get
            Return _maxSize
        End Get
        Set(value As Integer)
            Try
                If value < _minSize Then
                    Throw New Exception("Max cant be <= Min!")
                End If
                ' Lowering the maximum below the current value pulls it down. With value 50 and a
                ' new maximum of 20, the value becomes 20.
                If value < _numericValue Then
                    _maxSize = value
                    Me.numericValue = value
                Else
                    _maxSize = value
                End If
            Catch ex As Exception
            End Try
        End Set
    End Property

    Public Property numericValue As Integer
        Get
            Return _numericValue
        End Get
        Set(value As Integer)
            Try
                ' The bounds are inclusive, and values outside them are ignored without error.
                ' Writing the label text is what drives the swatch, glow and Value_Changed.
                If (value >= _minSize And value <= _maxSize) Then
                    _numericValue = value
                    Me.numeric_value.Text = _numericValue.ToString
                Else
                    Throw New Exception("Out of limit min and max!")
                End If
            Catch ex As Exception
            End Try

        End Set
    End Property


    ''' <summary>
    ''' Raised from numeric_value_TextChanged and from arrow mouse-up, so a single click that steps
    ''' the value raises it twice.
    ''' </summary>
    Public Event Value_Changed(ByVal sender As mse_small_colorpicker) 'Evento pubblico dichiarato come funzione ByVal.
#End Region

#Region "Events"
    ''' <summary>
    ''' Stops repeated MouseEnter events from replaying the show animation while the arrows are
    ''' already shown.
    ''' </summary>
    Private _hover As Boolean = False
    Private Sub mse_numeric_Horizontal_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If _stateON = False Then Exit Sub

            If _hover = False Then
                _hover = True
                Me.LeftArrow.PlayAnimation(Mse_LocalDB.AnimationMode.show, 25)
                Me.RightArrow.PlayAnimation(Mse_LocalDB.AnimationMode.show, 25)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub mse_numeric_Horizontal_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave, RightArrow.MouseLeave, LeftArrow.MouseLeave, numeric_value.MouseLeave
        Try
            If _stateON = False Then Exit Sub

            ' MouseLeave also fires when the pointer moves onto a child arrow; checking the cursor
            ' against DisplayRectangle hides the arrows only when the pointer has really left the
            ' control.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) = False Then
                _hover = False
                Me.LeftArrow.PlayAnimation(Mse_LocalDB.AnimationMode.hide, 25)
                Me.RightArrow.PlayAnimation(Mse_LocalDB.AnimationMode.hide, 25)
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private _countdirection As mse_Orientation = mse_Orientation.LEFT
    ''' <summary>
    ''' Arms the auto-repeat for a held arrow, with the first repeat after 500 ms; this is separate
    ''' from the arrows' own PlayAnimation.
    ''' </summary>
    Private Sub PlayAnimation(_dir As Mse_LocalDB.mse_Orientation)
        Try
            _countdirection = _dir
            Me.TimerAnimationCount.Interval = 500
            Me.TimerAnimationCount.Start()
        Catch ex As Exception
        End Try

    End Sub
    Private Sub TimerAnimationCount_Tick(sender As Object, e As EventArgs) Handles TimerAnimationCount.Tick
        Try
            ' The timer restarts only after a step is taken, so reaching a limit ends the repeat.
            ' Steps write _numericValue directly, bypassing the numericValue setter.
            Me.TimerAnimationCount.Stop()

            Select Case _countdirection
                Case mse_Orientation.LEFT
                    If _numericValue = _minSize Then Exit Select
                    _numericValue -= 1
                    Me.numeric_value.Text = _numericValue.ToString
                    Me.TimerAnimationCount.Start()
                Case mse_Orientation.RIGHT
                    If _numericValue = _maxSize Then Exit Select
                    _numericValue += 1
                    Me.numeric_value.Text = _numericValue.ToString
                    Me.TimerAnimationCount.Start()
            End Select

            If Me.TimerAnimationCount.Interval = 1 Then Exit Sub
            ' Halving speeds up the repeat: 500, 250, 125, 62, 31, 15, 7, 3, 1 ms. At 1 the line
            ' above exits, so the interval stays at 1 for the rest of the hold.
            Me.TimerAnimationCount.Interval \= 2

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The first step happens at once on press, and the timer continues from there. At the limit,
    ''' nothing steps and the timer is not started.
    ''' </summary>
    Private Sub RightArrow_MouseDown(sender As Object, e As MouseEventArgs) Handles RightArrow.MouseDown
        Try
            If _numericValue = _maxSize Then Exit Sub
            _numericValue += 1
            Me.numeric_value.Text = _numericValue.ToString
            Me.PlayAnimation(mse_Orientation.RIGHT)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shared by both arrows: releasing either one stops the auto-repeat and notifies hosts.
    ''' </summary>
    Private Sub RightArrow_MouseUp(sender As Object, e As MouseEventArgs) Handles RightArrow.MouseUp, LeftArrow.MouseUp
        Try
            RaiseEvent Value_Changed(Me)
            Me.TimerAnimationCount.Stop() 'ferma l'animazione.
        Catch ex As Exception
        End Try
    End Sub
    Private Sub LeftArrow_MouseDown(sender As Object, e As MouseEventArgs) Handles LeftArrow.MouseDown
        Try
            If _numericValue = _minSize Then Exit Sub
            _numericValue -= 1
            Me.numeric_value.Text = _numericValue.ToString
            Me.PlayAnimation(mse_Orientation.LEFT)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The single place where the swatch and glow follow the value. It also fires when CheckStateON
    ''' writes "OFF"; the glow then reflects the stored, unchanged value.
    ''' </summary>
    Private Sub numeric_value_TextChanged(sender As Object, e As EventArgs) Handles numeric_value.TextChanged
        Try
            SetSkinImages()

            ' Positive values glow DarkGreen, zero RoyalBlue and negative values DarkRed, so -5
            ' shows DarkRed.
            If _numericValue > 0 Then
                Me.numeric_value.GlowColor = Color.DarkGreen
            ElseIf _numericValue = 0 Then
                Me.numeric_value.GlowColor = Color.RoyalBlue
            ElseIf _numericValue < 0 Then
                Me.numeric_value.GlowColor = Color.DarkRed
            End If

            RaiseEvent Value_Changed(Me)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_small_colorpicker_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick
        Try
            _stateON = Not _stateON
            If _stateON Then
                ' The pointer is over the control when it is double-clicked, so _hover is set to
                ' match the arrows being shown.
                _hover = True
                Me.LeftArrow.Enabled = True
                Me.RightArrow.Enabled = True
                Me.LeftArrow.PlayAnimation(Mse_LocalDB.AnimationMode.show, 25)
                Me.RightArrow.PlayAnimation(Mse_LocalDB.AnimationMode.show, 25)
            Else
                Me.LeftArrow.PlayAnimation(Mse_LocalDB.AnimationMode.hide, 25)
                Me.RightArrow.PlayAnimation(Mse_LocalDB.AnimationMode.hide, 25)

                Me.LeftArrow.Enabled = False
                Me.RightArrow.Enabled = False
            End If

            ' Brings the enabled state and the label text in line with the new _stateON.
            CheckStateON()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Public, so a host that sets _stateON directly can call this to resync the arrows and label.
    ''' </summary>
    Public Sub CheckStateON()
        Try
            If _stateON Then
                ' Restoring the number in place of "OFF" changes the text, which re-runs
                ' numeric_value_TextChanged and raises Value_Changed.
                Me.numeric_value.Text = _numericValue.ToString
                Me.LeftArrow.Enabled = True
                Me.RightArrow.Enabled = True
            Else
                Me.LeftArrow.Enabled = False
                Me.RightArrow.Enabled = False
                Me.numeric_value.Text = "OFF"
            End If
        Catch ex As Exception
        End Try
    End Sub


#End Region
End Class
