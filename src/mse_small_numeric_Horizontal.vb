Imports Mse_LocalDB
''' <summary>
''' Keeps an integer within an inclusive minimum and maximum, shows it in a glowing label, and steps
''' it with two arrow controls. Pressing an arrow steps once straight away, then starts a timer that
''' keeps stepping that way, ever faster, until release or a limit. Every label text change
''' recolours the glow by sign and raises Value_Changed, which is raised once more when an arrow is
''' released. Hover handlers fade the arrows in and out, and the setters quietly ignore values that
''' would break min ≤ value ≤ max.
''' </summary>
Public Class mse_small_numeric_Horizontal

    Private Const CS_DROPSHADOW = &H20000
    Private _minSize As Integer = 0
    Private _maxSize As Integer = 100
    Private _numericValue As Integer = 100
    Public Event Value_Changed(ByVal sender As mse_small_numeric_Horizontal)
    ''' <summary>
    ''' Direction the repeat timer steps in: Left counts down, Right counts up.
    ''' </summary>
    Private _countdirection As mse_Orientation = mse_Orientation.Left

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()
        ' Also called again from Load, so the arrows are reset once the control is shown.
        InitClientValues()
    End Sub

    Private Sub InitClientValues()
        Try
            Me.BackColor = Color.Transparent
            Me.numeric_value.Text = _numericValue.ToString

            With LeftArrow
                .Orientation = mse_Orientation.Left
                .BorderStyle = BorderStyle.None
                ' Arrows start fully transparent and only appear through the hover fade-in.
                .Opacity = 0
                .SetSkinImages()
            End With

            With RightArrow
                .Orientation = mse_Orientation.Right
                .BorderStyle = BorderStyle.None
                .Opacity = 0
                .SetSkinImages()
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_numeric_Horizontal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is not public on Control, so reflection is used to set it on each
            ' child; a child that rejects it is skipped and the loop goes on.
            Dim dbProp As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
            For Each ctrl As Control In Me.Controls
                Try
                    dbProp.SetValue(ctrl, True, Nothing)
                Catch ex As Exception

                End Try
            Next
            InitClientValues()
        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim customCreateParams As CreateParams = MyBase.CreateParams
            ' ORs one more bit into the base class's extended styles rather than replacing them,
            ' so nothing the base sets is lost.
            customCreateParams.ExStyle = customCreateParams.ExStyle Or &H2000000

            Return customCreateParams
        End Get
    End Property

    Public Property minSize() As Integer
        Get
            Return _minSize
        End Get
        Set(ByVal value As Integer)
            Try
                ' The thrown exception is caught just below, so an invalid minimum is silently
                ' ignored and the old one kept; a minimum equal to the maximum is accepted.
                If value > _maxSize Then
                    Throw New Exception("Min cant be >= Max!")
                Else
                    If value > _numericValue Then
                        ' The minimum is stored first so the numericValue setter's range check
                        ' passes; e.g. value 5 with a new minimum of 10 becomes 10.
                        _minSize = value
                        Me.numericValue = _minSize
                    Else
                        _minSize = value
                    End If
                End If
            Catch ex As Exception
            End Try
        End Set
    End Property

    Public Property maxSize() As Integer
        Get
            Return _maxSize
        End Get
        Set(ByVal value As Integer)
            Try
                If value < _minSize Then
                    Throw New Exception("Max cant be <= Min!")
                Else
                    If value < _numericValue Then
                        ' Stored before assigning numericValue so the new value is in range; e.g.
                        ' value 50 with a new maximum of 20 becomes 20.
                        _maxSize = value
                        Me.numericValue = value
                    Else
                        _maxSize = value
                    End If
                End If
            Catch ex As Exception
            End Try
        End Set
    End Property

    Public Property numericValue() As Integer
        Get
            Return _numericValue
        End Get
        Set(ByVal value As Integer)
            Try
                ' Bounds are inclusive; an out-of-range value is dropped without error and the old
                ' value stays.
                If value >= _minSize And value <= _maxSize Then
                    _numericValue = value
                    ' Changing the label text fires numeric_value_TextChanged, which sets the glow
                    ' colour and raises Value_Changed.
                    Me.numeric_value.Text = _numericValue.ToString
                Else
                    Throw New Exception("Out of limit min and max!")
                End If
            Catch ex As Exception
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Handles the children too, so moving from the background onto an arrow or the label keeps the
    ''' arrows shown.
    ''' </summary>
    Private Sub mse_numeric_Horizontal_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter, RightArrow.MouseEnter, LeftArrow.MouseEnter, numeric_value.MouseEnter
        Try
            Me.numeric_value.Glow = 10
            ' Only the left arrow's opacity is checked; both arrows are always faded together.
            If Me.LeftArrow.Opacity <> 1 Then
                Me.LeftArrow.PlayAnimation(AnimationMode.show, 25)
                Me.RightArrow.PlayAnimation(AnimationMode.show, 25)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_numeric_Horizontal_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave, RightArrow.MouseLeave, LeftArrow.MouseLeave, numeric_value.MouseLeave
        Try
            ' Moving onto a child also raises MouseLeave on this control, so the arrows are hidden
            ' only when the cursor is really outside its area.
            If Not Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                Me.numeric_value.Glow = 8
                Me.LeftArrow.PlayAnimation(AnimationMode.hide, 25)
                Me.RightArrow.PlayAnimation(AnimationMode.hide, 25)
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub PlayAnimation(ByVal _dir As mse_Orientation)
        Try
            _countdirection = _dir
            ' First repeat comes after half a second; each tick then halves the delay.
            Me.TimerAnimationCount.Interval = 500
            Me.TimerAnimationCount.Start()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TimerAnimationCount_Tick(sender As Object, e As EventArgs) Handles TimerAnimationCount.Tick
        Try
            ' Stopped first and restarted only if a step was made, so repeating ends by itself at
            ' a limit.
            TimerAnimationCount.Stop()

            Select Case _countdirection
                Case mse_Orientation.Left
                    If _numericValue <> _minSize Then
                        ' Steps the field directly; since it moves by one and stops at the limit,
                        ' it never leaves the range.
                        _numericValue -= 1
                        Me.numeric_value.Text = _numericValue.ToString
                        TimerAnimationCount.Start()
                    End If

                Case mse_Orientation.Right
                    If _numericValue <> _maxSize Then
                        _numericValue += 1
                        Me.numeric_value.Text = _numericValue.ToString
                        TimerAnimationCount.Start()
                    End If
            End Select

            If Me.TimerAnimationCount.Interval <> 1 Then
                ' Delays run 500, 250, 125, 62, 31, 15, 7, 3, 1 ms; the check keeps it from
                ' reaching 0, which Timer does not accept.
                Me.TimerAnimationCount.Interval \= 2
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub RightArrow_MouseDown(sender As Object, e As MouseEventArgs) Handles RightArrow.MouseDown
        Try
            ' At the maximum nothing happens and no repeat timer starts.
            If _numericValue <> _maxSize Then
                _numericValue += 1
                Me.numeric_value.Text = _numericValue.ToString
                PlayAnimation(mse_Orientation.Right)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub RightArrow_MouseUp(sender As Object, e As MouseEventArgs) Handles RightArrow.MouseUp, LeftArrow.MouseUp
        Try
            ' Shared by both arrows: ends any repeat and reports the final value once more,
            ' besides the per-step events.
            RaiseEvent Value_Changed(Me)
            TimerAnimationCount.Stop()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LeftArrow_MouseDown(sender As Object, e As MouseEventArgs) Handles LeftArrow.MouseDown
        Try
            If _numericValue <> _minSize Then
                _numericValue -= 1
                Me.numeric_value.Text = _numericValue.ToString
                PlayAnimation(mse_Orientation.Left)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub numeric_value_TextChanged(sender As Object, e As EventArgs) Handles numeric_value.TextChanged
        Try

            ' Glow colour follows the sign: e.g. -3 gives DarkRed, 0 RoyalBlue, 7 DarkGreen.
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

End Class
