Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing
Imports Mse_LocalDB
Imports System.Reflection

''' <summary>
''' Shows an integer between minSize and maxSize as a glowing label flanked by two arrows, with a
''' skin-supplied swatch for the current value painted to the right. Every change goes through the
''' label's Text, so numeric_value_TextChanged is the single place that refreshes the swatch, picks
''' the glow colour by sign and raises Value_Changed. Pressing an arrow steps once at once and arms
''' TimerAnimationCount, whose ticks keep stepping the same way ever faster until MouseUp stops it.
''' Hovering anywhere over the control fades both arrows in, and leaving its bounds fades them out.
''' </summary>
Public Class mse_numeric_colorpicker : Inherits Windows.Forms.UserControl


    Private mse_image_colorpicker As Image = Nothing
    Private Const CS_DROPSHADOW As Integer = &H20000

    Private _minSize As Integer = 0
    Public Property minSize As Integer
        Get
            Return _minSize
        End Get
        Set(ByVal val As Integer)
            Try
                ' A minimum above the maximum is thrown and swallowed, so the old minimum stays; a
                ' minimum equal to the maximum is accepted despite the message.
                If val > _maxSize Then Throw New Exception("Min cant be >= Max!")
                If val > _numericValue Then
                    _minSize = val
                    ' Going through the property rather than the field updates the label, so a
                    ' clamped value is still reported through TextChanged.
                    numericValue = _minSize

                Else
                    _minSize = val
                End If
            Catch ex As Exception
            End Try
        End Set
    End Property
    Private _maxSize As Integer = 100
    Public Property maxSize As Integer
        Get
            Return _maxSize
        End Get
        Set(ByVal val As Integer)
            Try
                If val < _minSize Then Throw New Exception("Max cant be <= Min!")
                ' Lowering the maximum below the current value pulls the value down to it, e.g.
                ' value 80 and new maximum 50 gives 50.
                If val < _numericValue Then
                    _maxSize = val
                    numericValue = val

                Else
                    _maxSize = val

                End If
            Catch ex As Exception
            End Try
        End Set
    End Property
    Private _numericValue As Integer = 0
    Public Property numericValue As Integer
        Get
            Return _numericValue
        End Get
        Set(ByVal val As Integer)
            Try
                ' Out-of-range values throw into the empty Catch and are dropped without notice,
                ' leaving the old value.
                If val >= _minSize And val <= _maxSize Then
                    _numericValue = val
                    numeric_value.Text = _numericValue.ToString
                Else
                    Throw New Exception("Out of limit min and max!")
                End If
            Catch ex As Exception
            End Try
        End Set
    End Property


    Public Event Value_Changed(ByVal sender As mse_numeric_colorpicker)
    Dim _countdirection As mse_Orientation = mse_Orientation.left

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        InitClientValues()

    End Sub

    ''' <summary>
    ''' Runs both from the constructor and again on Load; arrows start fully transparent and only
    ''' fade in on hover.
    ''' </summary>
    Private Sub InitClientValues()
        Try
            Me.BackColor = Color.Transparent
            With Me.LeftArrow
                .Orientation = mse_Orientation.left
                .BorderStyle = BorderStyle.None

                .Opacity = 0
                .SetSkinImages()
            End With
            With Me.RightArrow
                .Orientation = mse_Orientation.right
                .BorderStyle = BorderStyle.None

                .Opacity = 0
                .SetSkinImages()
            End With
            SetSkinImages()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub mse_numeric_Horizontal_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is protected on Control, so reflection is the only way to set it on
            ' the child controls; a child that rejects it is skipped.
            Dim doubleBufferPropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)

            For Each control As Control In Controls
                Try
                    doubleBufferPropertyInfo.SetValue(control, True, Nothing)
                Catch ex As Exception

                End Try
            Next
            InitClientValues()
        Catch ex As Exception

        End Try
    End Sub
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds the Win32 WS_EX_COMPOSITED extended style, so the window and its children are
            ' painted together off-screen, reducing flicker from the glowing label and fading
            ' arrows.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Private Sub SetSkinImages()
        Try
            Dim _skin As New mse_SkinProvider
            ' The swatch depends on the current value, so this is called again on every text
            ' change; Invalidate triggers OnPaint to draw the new image.
            mse_image_colorpicker = _skin.GetGlowColor(_numericValue)
            _skin.Dispose()
            _skin = Nothing

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                ' Drawn at (114, 7) at the image's own size, to the right of the right arrow,
                ' which ends at x = 105. If no image was loaded this throws, but the Finally still
                ' runs the base paint.
                .DrawImage(mse_image_colorpicker, 114, 7, mse_image_colorpicker.Width, mse_image_colorpicker.Height)
            End With
        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)

        End Try
    End Sub
    ''' <summary>
    ''' Also bound to the children because moving onto a child leaves the parent; the opacity check
    ''' avoids restarting the fade-in while the arrows are already fully shown.
    ''' </summary>
    Private Sub mse_numeric_Horizontal_MouseEnter(sender As Object, e As System.EventArgs) Handles Me.MouseEnter, LeftArrow.MouseEnter, RightArrow.MouseEnter, numeric_value.MouseEnter
        Try
            numeric_value.Glow = 10
            If LeftArrow.Opacity <> 1 Then
                LeftArrow.PlayAnimation(AnimationMode.show, 25)
                RightArrow.PlayAnimation(AnimationMode.show, 25)

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_numeric_Horizontal_MouseLeave(sender As Object, e As System.EventArgs) Handles Me.MouseLeave, LeftArrow.MouseLeave, RightArrow.MouseLeave, numeric_value.MouseLeave
        Try
            ' Moving onto a child raises MouseLeave on the parent, so the arrows are hidden only
            ' when the cursor is really outside the control.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Exit Sub
            numeric_value.Glow = 8
            LeftArrow.PlayAnimation(AnimationMode.hide, 25)
            RightArrow.PlayAnimation(AnimationMode.hide, 25)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub PlayAnimation(ByVal _dir As mse_Orientation)
        Try
            _countdirection = _dir
            ' The first repeat waits 500 ms, so a quick click gives just the single step taken in
            ' MouseDown.
            TimerAnimationCount.Interval = 500
            TimerAnimationCount.Start()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TimerAnimationCount_Tick(sender As Object, e As System.EventArgs) Handles TimerAnimationCount.Tick
        Try
            ' Stopped first and restarted only after a successful step, so repeating ends by
            ' itself when a bound is reached.
            TimerAnimationCount.Stop()
            Select Case _countdirection
                Case mse_Orientation.left
                    If _numericValue <> _minSize Then
                        _numericValue -= 1
                        numeric_value.Text = _numericValue.ToString
                        TimerAnimationCount.Start()
                    End If

                Case mse_Orientation.right
                    If _numericValue <> _maxSize Then
                        _numericValue += 1
                        numeric_value.Text = _numericValue.ToString
                        TimerAnimationCount.Start()
                    End If
            End Select
            ' Halves the delay each tick with integer division: 500, 250, 125, 62, 31, 15, 7, 3,
            ' 1, after which it stays at 1 ms.
            If TimerAnimationCount.Interval <> 1 Then TimerAnimationCount.Interval = (TimerAnimationCount.Interval \ 2)

        Catch ex As Exception

        End Try
    End Sub
    Private Sub RightArrow_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles RightArrow.MouseDown
        Try
            If _numericValue <> _maxSize Then
                _numericValue += 1
                numeric_value.Text = _numericValue.ToString
                ' The repeat timer is armed only when a step happened, so pressing at the maximum
                ' does nothing.
                PlayAnimation(mse_Orientation.right)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub RightArrow_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles RightArrow.MouseUp, LeftArrow.MouseUp
        Try
            ' Shared by both arrows; it reports the value on every release, even when nothing
            ' changed.
            RaiseEvent Value_Changed(Me)
            TimerAnimationCount.Stop()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LeftArrow_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LeftArrow.MouseDown
        Try
            If _numericValue <> _minSize Then
                _numericValue -= 1
                numeric_value.Text = _numericValue.ToString
                PlayAnimation(mse_Orientation.left)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub numeric_value_TextChanged(sender As Object, e As System.EventArgs) Handles numeric_value.TextChanged
        Try
            SetSkinImages()
            ' Values above zero glow green, zero blue, below zero red; Value_Changed is then
            ' raised for every step, including each timer tick.
            If _numericValue > 0 Then
                numeric_value.GlowColor = Color.DarkGreen
            ElseIf _numericValue = 0 Then
                numeric_value.GlowColor = Color.RoyalBlue
            ElseIf _numericValue < 0 Then
                numeric_value.GlowColor = Color.DarkRed
            End If

            RaiseEvent Value_Changed(Me)
        Catch ex As Exception

        End Try
    End Sub


End Class
