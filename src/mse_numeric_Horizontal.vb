Imports Mse_LocalDB

''' <summary>
''' Holds an integer between a minimum and a maximum, and lets the user change it with left and
''' right arrow controls on either side of a glowing label. Pressing an arrow steps the value once.
''' A timer then keeps stepping in the stored direction, with a halving interval, until the button
''' is released or a limit is reached. Every change goes into the label text, whose TextChanged
''' handler sets the glow colour from the value's sign and raises Value_Changed. Hovering fades the
''' arrows in, and leaving the whole control fades them out.
''' </summary>
Public Class mse_numeric_Horizontal
    Private Const CS_DROPSHADOW As Integer = &H20000

    Sub New()
        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        UpdateStyles()

        InitClientValues()
    End Sub

    ''' <summary>
    ''' Also runs again on Load, so the arrows are reset to hidden when the control is first shown.
    ''' </summary>
    Private Sub InitClientValues()
        Try
            'INSERIRE QUI VALORI DI DEFAULT PROPRIETA PANNELLO
            Me.BackColor = Color.Transparent
            numeric_value.Text = _numericValue.ToString

            With LeftArrow
                .Orientation = mse_Orientation.oLeft
                .BorderStyle = BorderStyle.None
                ' Opacity 0 keeps the arrow invisible until the MouseEnter handler plays its show
                ' animation.
                .Opacity = 0
                .SetSkinImages()
            End With

            With RightArrow
                .Orientation = mse_Orientation.oRight
                .BorderStyle = BorderStyle.None
                .Opacity = 0
                .SetSkinImages()
            End With

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_numeric_Horizontal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim prop As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' Each child has its own Try, so one failed reflection call does not stop the rest
            ' from being set.
            For Each child As Control In MyBase.Controls
                Try
                    prop.SetValue(child, True, Nothing)
                Catch ex As Exception
                End Try
            Next

            InitClientValues()
        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' The base params are rebuilt on every read, so the extra style bit is OR-ed in each
            ' time the window handle is created.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Private _minSize As Integer = 0
    Public Property minSize As Integer
        Get
            Return _minSize
        End Get
        Set(ByVal valore As Integer)
            Try
                ' An out-of-range minimum hits the Catch below and is dropped silently, leaving
                ' every field unchanged.
                If valore > _maxSize Then
                    Throw New Exception("Min cant be >= Max!")
                ElseIf valore > _numericValue Then
                    ' Raising the minimum above the current value pulls the value up with it. For
                    ' example, with min 0, max 100 and value 40, setting minSize to 50 makes the
                    ' value 50.
                    _minSize = valore
                    numericValue = _minSize
                Else
                    _minSize = valore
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
        Set(ByVal valore As Integer)
            Try
                If valore < _minSize Then
                    Throw New Exception("Max cant be <= Min!")
                ElseIf valore < _numericValue Then
                    _maxSize = valore
                    numericValue = valore
                Else
                    _maxSize = valore
                End If
            Catch ex As Exception
            End Try
        End Set
    End Property

    Private _numericValue As Integer = 100
    Public Property numericValue As Integer
        Get
            Return _numericValue
        End Get
        Set(ByVal valore As Integer)
            Try
                ' A value outside the limits is caught and ignored, so the caller never sees the
                ' exception and the value stays as it was.
                If valore >= _minSize And valore <= _maxSize Then
                    _numericValue = valore
                    numeric_value.Text = _numericValue.ToString
                Else
                    Throw New Exception("Out of limit min and max!")
                End If
            Catch ex As Exception
            End Try
        End Set
    End Property

    Public Event Value_Changed()

    ''' <summary>
    ''' Also handles the children's MouseEnter, because moving onto a child raises MouseLeave on the
    ''' control itself.
    ''' </summary>
    Private Sub mse_numeric_Horizontal_MouseEnter(sender As Object, e As EventArgs) Handles numeric_value.MouseEnter, LeftArrow.MouseEnter, RightArrow.MouseEnter, Me.MouseEnter
        Try
            Me.numeric_value.Glow = 10
            ' Only the left arrow's opacity is checked, on the assumption that both arrows are
            ' shown and hidden together.
            If LeftArrow.Opacity <> 1 Then
                LeftArrow.PlayAnimation(AnimationMode.show, 25)
                RightArrow.PlayAnimation(AnimationMode.show, 25)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_numeric_Horizontal_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave, numeric_value.MouseLeave, LeftArrow.MouseLeave, RightArrow.MouseLeave
        Try
            ' Skips hiding while the cursor is still inside, which happens when it has only moved
            ' onto a child control.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Exit Sub
            Me.numeric_value.Glow = 8
            LeftArrow.PlayAnimation(AnimationMode.hide, 25)
            RightArrow.PlayAnimation(AnimationMode.hide, 25)
        Catch ex As Exception
        End Try
    End Sub

    Private _countdirection As mse_Orientation = mse_Orientation.oLeft
    Private Sub PlayAnimation(_dir As mse_Orientation)
        Try
            _countdirection = _dir
            TimerAnimationCount.Interval = 500
            TimerAnimationCount.Start()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TimerAnimationCount_Tick(sender As Object, e As EventArgs) Handles TimerAnimationCount.Tick
        Try
            ' The timer is restarted only after a successful step, so reaching a limit ends the
            ' repeat.
            TimerAnimationCount.Stop()
            Select Case _countdirection
                Case mse_Orientation.oLeft
                    If Not _numericValue = _minSize Then
                        _numericValue -= 1
                        numeric_value.Text = _numericValue.ToString
                        TimerAnimationCount.Start()
                    End If
                Case mse_Orientation.oRight
                    If Not _numericValue = _maxSize Then
                        _numericValue += 1
                        numeric_value.Text = _numericValue.ToString
                        TimerAnimationCount.Start()
                    End If
            End Select

            ' Integer halving gives intervals of 500, 250, 125, 62, 31, 15, 7, 3 and 1 ms, after
            ' which the interval stays at 1. PlayAnimation resets it to 500 on the next press.
            If Not TimerAnimationCount.Interval = 1 Then TimerAnimationCount.Interval \= 2
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RightArrow_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles RightArrow.MouseDown
        Try
            ' Checking for equality with the limit is enough, because the value only moves one
            ' step at a time from inside the range.
            If Not _numericValue = _maxSize Then
                _numericValue += 1
                numeric_value.Text = _numericValue.ToString
                PlayAnimation(mse_Orientation.oRight)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RightArrow_MouseUp(sender As Object, e As Windows.Forms.MouseEventArgs) Handles RightArrow.MouseUp, LeftArrow.MouseUp
        Try
            ' Raised on the release of either arrow, even when no step happened, and in addition
            ' to the event raised for each text change.
            RaiseEvent Value_Changed()
            TimerAnimationCount.Stop()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LeftArrow_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles LeftArrow.MouseDown
        Try
            If Not _numericValue = _minSize Then
                _numericValue -= 1
                numeric_value.Text = _numericValue.ToString
                PlayAnimation(mse_Orientation.oLeft)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub numeric_value_TextChanged(sender As Object, e As EventArgs) Handles numeric_value.TextChanged
        Try
            ' Picks the glow from the sign: for example, 5 gives DarkGreen, 0 gives RoyalBlue and
            ' -3 gives DarkRed.
            If _numericValue > 0 Then
                numeric_value.GlowColor = Color.DarkGreen
            ElseIf _numericValue = 0 Then
                numeric_value.GlowColor = Color.RoyalBlue
            ElseIf _numericValue < 0 Then
                numeric_value.GlowColor = Color.DarkRed
            End If

            RaiseEvent Value_Changed()
        Catch ex As Exception
        End Try
    End Sub
End Class
