Imports Mse_LocalDB

''' <summary>
''' Draws a palette image at offset (33,33) with cells of 60 by 15 pixels and tracks the selected
''' cell in skinXValue and skinYValue. Clicks and arrow presses change the selection and raise
''' SelectedSkin. All drawing state is rebuilt in SetSkinImages and painted in OnPaint.
''' </summary>
Public Class mse_skincustom_selector
    Public Sub New()
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

        'Setto lo stile del controllo per avere la DoubleBuffered
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        Me.UpdateStyles()
        ' In the constructor the control has no parent form yet, so the settings lookup inside
        ' InitClientValues fails before SetSkinImages runs; Load calls InitClientValues again once
        ' the control is on a form.
        InitClientValues()
        Me.BackColor = Color.Transparent
    End Sub
    ''' <summary>
    ''' Resets the four arrows to hidden with their orientation and skin images. It then reads the
    ''' light colour from the first user settings entry of the hosting main form and rebuilds the
    ''' palette images. Any exception, including a missing parent form or one of another type, ends
    ''' the method silently and skips the steps after it.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            With Me.LeftArrow
                .resetImage()
                .Orientation = mse_Orientation.left
                .BorderStyle = BorderStyle.None
                ' The arrows start invisible; the MouseEnter handler fades them in.
                .Opacity = 0

                .SetSkinImages()
            End With
            With Me.RightArrow
                .resetImage()
                .Orientation = mse_Orientation.right
                .BorderStyle = BorderStyle.None
                .Opacity = 0
                .SetSkinImages()
            End With
            With Me.TopArrow
                .resetImage()

                .Orientation = mse_Orientation.up
                .BorderStyle = BorderStyle.None
                .Opacity = 0
                .SetSkinImages()
            End With
            With Me.BottomArrow
                .resetImage()

                .Orientation = mse_Orientation.bottom
                .BorderStyle = BorderStyle.None
                .Opacity = 0

                .SetSkinImages()
            End With

            ' ParentForm is Nothing until the control sits on a form, and the member access then
            ' throws. The catch also skips SetSkinImages below.
            Me._skinLightColor = CType(Me.ParentForm(), mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor
            SetSkinImages()
        Catch ex As Exception

        End Try
    End Sub
    'Aumenta la velocita del controllo
    Private Sub mse_skincustom_selector_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.BackColor = Color.Transparent


            ' DoubleBuffered is protected on Control, so it can only be switched on for the two
            ' value labels through reflection with NonPublic.
            Dim DoubleBufferPropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            DoubleBufferPropertyInfo.SetValue(Me.SkinX_value, True, Nothing)
            DoubleBufferPropertyInfo.SetValue(Me.SkinY_value, True, Nothing)

            InitClientValues()



        Catch ex As Exception

        End Try
    End Sub

    Const CS_DROPSHADOW As Integer = &H20000

    ''' <summary>
    ''' Adds one extra extended window style bit to the window creation parameters; every other
    ''' parameter comes from the base class.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get

            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp

        End Get
    End Property
    ''' <summary>
    ''' Drawing order matters: the shadow, then the palette (its grey copy when isEnabled is False),
    ''' then the coloured shadow behind the selected cell, then the selection frame and, if set, the
    ''' hover frame. If an image is still Nothing, DrawImage throws and the catch leaves the rest of
    ''' this frame undrawn.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try

            Dim g As Graphics = e.Graphics

            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            g.DrawImage(_mse_skinselector_Shadow, _mse_skinselector_location.X, _mse_skinselector_location.Y, _mse_skinselector_Shadow.Width, _mse_skinselector_Shadow.Height)
            If Me.isEnabled Then
                g.DrawImage(_mse_skinselector_Image, _mse_skinselector_location.X, _mse_skinselector_location.Y, _mse_skinselector_Image.Width, _mse_skinselector_Image.Height)
            Else
                g.DrawImage(_mse_skinselector_ImageBW, _mse_skinselector_location.X, _mse_skinselector_location.Y, _mse_skinselector_ImageBW.Width, _mse_skinselector_ImageBW.Height)
            End If

            ' Places the coloured shadow 13 pixels up and left of the selected cell. For X=2, Y=3
            ' it is drawn at (33-13+120, 33-13+45) = (140, 65).
            g.DrawImage(_mse_skinselector_ShadowColor, _mse_skinselector_location.X - 13 + (_skinXValue * _skinSize.Width), _mse_skinselector_location.Y - 13 + (_skinYValue * _skinSize.Height), _mse_skinselector_ShadowColor.Width, _mse_skinselector_ShadowColor.Height)

            Using selectionPen As New Pen(_SelectionColor, 1.5)
                g.DrawRectangle(selectionPen, _rectSelected)
                If _hoverSkin Then
                    g.DrawRectangle(selectionPen, _rectHover)
                End If
            End Using
        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try

    End Sub


    ''' <summary>
    ''' Top-left corner of the palette inside the control; every hit test and cell rectangle is
    ''' measured from here.
    ''' </summary>
    Private _mse_skinselector_location As Point = New Point(33, 33)
    Private _mse_skinselector_Image As Image = Nothing
    Private _mse_skinselector_ImageBW As Image = Nothing
    Private _mse_skinselector_Shadow As Image = Nothing
    Private _mse_skinselector_ShadowColor As Image = Nothing
    Private _mse_skinselector_Selected As Image = Nothing
    Private _SelectionColor As Color = Color.White

    Private _mseSubscription As Integer = 1
    ''' <summary>
    ''' Highest valid cell indexes, giving columns and rows numbered 0 to 9.
    ''' </summary>
    Private _max_X As Integer = 9
    Private _max_Y As Integer = 9
    ''' <summary>
    ''' Size of one palette cell in pixels; cell (x, y) starts at (33 + 60x, 33 + 15y).
    ''' </summary>
    Private _skinSize As New Size(60, 15)
    Private _hoverSkin As Boolean = False
    Private _rectHover As New Rectangle
    Private _rectSelected As New Rectangle

    Private _skinXValue As Integer = 0
    ''' <summary>
    ''' Accepts only 0 to _max_X and throws otherwise. On success it updates the X label and
    ''' rebuilds the images, which repaints. It does not raise SelectedSkin, so setting it from
    ''' outside notifies nobody.
    ''' </summary>
    Public Property skinXValue As Integer
        Set(value As Integer)
            If value >= 0 And value <= _max_X Then
                _skinXValue = value
                SkinX_value.Text = _skinXValue.ToString
                SetSkinImages()
            Else
                Throw New Exception("Out of Limit!")
            End If

        End Set
        Get
            Return _skinXValue
        End Get
    End Property
    Private _skinYValue As Integer = 0
    ''' <summary>
    ''' Same rule as skinXValue, for rows 0 to _max_Y.
    ''' </summary>
    Public Property skinYValue As Integer
        Set(value As Integer)

            If value >= 0 And value <= _max_Y Then
                _skinYValue = value
                SkinY_value.Text = _skinYValue.ToString
                SetSkinImages()
            Else
                Throw New Exception("Out of Limit!")
            End If
        End Set
        Get
            Return _skinYValue
        End Get
    End Property
    Private _skinLightColor As Integer = 0
    ''' <summary>
    ''' Any integer is accepted; it drives the coloured shadow and the selection colour.
    ''' </summary>
    Public Property skinLightColor As Integer
        Set(value As Integer)

            _skinLightColor = value
            SetSkinImages()

        End Set
        Get
            Return _skinLightColor
        End Get
    End Property
    Private _isEnabled As Boolean = True
    ''' <summary>
    ''' Only switches which palette image OnPaint draws; it leaves Enabled and mouse input
    ''' unchanged.
    ''' </summary>
    Public Property isEnabled As Boolean
        Set(value As Boolean)
            _isEnabled = value
            SetSkinImages()
        End Set
        Get
            Return _isEnabled
        End Get
    End Property
    ''' <summary>
    ''' Rebuilds everything OnPaint needs from the current state, then invalidates the control.
    ''' Errors are swallowed, leaving the earlier images in place.
    ''' </summary>
    Private Sub SetSkinImages()
        Try

            Dim myProvider As mse_SkinProvider = New mse_SkinProvider(Me._mseSubscription)

            ' The palette and its shadow are fetched once and kept; later calls reuse them.
            If _mse_skinselector_Image Is Nothing Then
                _mse_skinselector_Image = myProvider.GetSkinSelector
                _mse_skinselector_Shadow = myProvider.GetSkinSelectorShadow

            End If

            If Not _mse_skinselector_Image Is Nothing Then
                Dim myFilter As BlackWhiteFilter = New BlackWhiteFilter
                ' The grey copy is made from a fresh palette image on each call, not from the
                ' cached one.
                Dim sourceImage As Image = myProvider.GetSkinSelector
                Dim oldImageBW As Image = _mse_skinselector_ImageBW
                _mse_skinselector_ImageBW = myFilter.MakeGrayscale(sourceImage)
                sourceImage.Dispose()
                If Not oldImageBW Is Nothing Then oldImageBW.Dispose()
                myFilter.Dispose()
                myFilter = Nothing
            End If

            ' Example: cell (2, 3) gives a frame at (153, 78) sized 60 by 15.
            _rectSelected = New Rectangle(New Point(_skinXValue * _skinSize.Width + _mse_skinselector_location.X, _skinYValue * _skinSize.Height + _mse_skinselector_location.Y), _skinSize)
            Dim oldShadowColor As Image = _mse_skinselector_ShadowColor
            _mse_skinselector_ShadowColor = myProvider.GetSkinSelectorShadowColor(_skinLightColor)
            If Not oldShadowColor Is Nothing AndAlso Not oldShadowColor Is _mse_skinselector_ShadowColor Then oldShadowColor.Dispose()

            ' The frame hue is the light colour plus 180, so a light colour of 30 gives hue 210 at
            ' full saturation and value.
            _SelectionColor = myProvider.ColorFromHSV(_skinLightColor + 180, 1, 1)


            myProvider.Dispose()
            myProvider = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Also handles entry into each child control, so the arrows appear even when the cursor enters
    ''' directly over an arrow or label. The opacity check keeps the show animation from restarting
    ''' once the arrows are fully visible.
    ''' </summary>
    Private Sub mse_skincustom_selector_MouseEnter(sender As Object, e As EventArgs) Handles RightArrow.MouseEnter, LeftArrow.MouseEnter, Me.MouseEnter, SkinY_value.MouseEnter, SkinX_value.MouseEnter, TopArrow.MouseEnter, BottomArrow.MouseEnter
        Try
            If LeftArrow.Opacity = 1 Then Exit Sub

            LeftArrow.PlayAnimation(AnimationMode.show, 25)
            RightArrow.PlayAnimation(AnimationMode.show, 25)
            TopArrow.PlayAnimation(AnimationMode.show, 25)
            BottomArrow.PlayAnimation(AnimationMode.show, 25)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub mse_skincustom_selector_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave, RightArrow.MouseLeave, LeftArrow.MouseLeave, SkinY_value.MouseLeave, SkinX_value.MouseLeave, TopArrow.MouseLeave, BottomArrow.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child control; the arrows hide
            ' only when the cursor is truly outside the control's area.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Windows.Forms.Cursor.Position)) Then
                Exit Sub
            End If


            LeftArrow.PlayAnimation(AnimationMode.hide, 25)
            RightArrow.PlayAnimation(AnimationMode.hide, 25)
            TopArrow.PlayAnimation(AnimationMode.hide, 25)
            BottomArrow.PlayAnimation(AnimationMode.hide, 25)
        Catch ex As Exception

        End Try
    End Sub
    Public Event SelectedSkin(x As Integer, y As Integer)

    ''' <summary>
    ''' The edge check keeps the setter from throwing, so a press at the last column does nothing
    ''' and raises no event. The event is raised only after the setter has updated the label and
    ''' images.
    ''' </summary>
    Private Sub RightArrow_MouseDown(sender As Object, e As MouseEventArgs) Handles RightArrow.MouseDown
        Try
            If _skinXValue = _max_X Then Exit Sub
            skinXValue = skinXValue + 1

            RaiseEvent SelectedSkin(skinXValue, skinYValue)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirrors RightArrow_MouseDown, stopping at column 0.
    ''' </summary>
    Private Sub LeftArrow_MouseDown(sender As Object, e As MouseEventArgs) Handles LeftArrow.MouseDown
        Try
            If _skinXValue = 0 Then Exit Sub
            skinXValue = skinXValue - 1

            RaiseEvent SelectedSkin(skinXValue, skinYValue)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Moves up one row, stopping at row 0.
    ''' </summary>
    Private Sub TopArrow_MouseDown(sender As Object, e As MouseEventArgs) Handles TopArrow.MouseDown
        Try
            If _skinYValue = 0 Then Exit Sub

            skinYValue = skinYValue - 1

            RaiseEvent SelectedSkin(skinXValue, skinYValue)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Moves down one row, stopping at row _max_Y.
    ''' </summary>
    Private Sub BottomArrow_MouseDown(sender As Object, e As MouseEventArgs) Handles BottomArrow.MouseDown
        Try
            If _skinYValue = _max_Y Then Exit Sub

            skinYValue = skinYValue + 1

            RaiseEvent SelectedSkin(skinXValue, skinYValue)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Finds the cell under the cursor and shows a hover frame there, unless it is the selected
    ''' cell, which already has its frame.
    ''' </summary>
    Private Sub mse_skincustom_selector_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        Try

            ' The hit area is the palette image inset by one pixel. It needs the palette image to
            ' be loaded; otherwise the exception is swallowed and nothing changes.
            Dim Rect_selector As New Rectangle(_mse_skinselector_location.X + 1, _mse_skinselector_location.Y + 1, _mse_skinselector_Image.Size.Width - 1, _mse_skinselector_Image.Size.Height - 2)

            If (Rect_selector.Contains(e.Location)) Then
                Me.Cursor = Cursors.Hand
                Me._hoverSkin = True
                ' Integer division maps pixels to cells: e.X = 200, e.Y = 70 gives ((200-33)\60,
                ' (70-33)\15) = (2, 2).
                Dim x As Integer = (e.X - _mse_skinselector_location.X) \ _skinSize.Width
                Dim y As Integer = (e.Y - _mse_skinselector_location.Y) \ _skinSize.Height


                If x <> _skinXValue Or y <> _skinYValue Then


                    Dim rectX As Integer = _mse_skinselector_location.X + (x * _skinSize.Width)

                    Dim rectY As Integer = _mse_skinselector_location.Y + (y * _skinSize.Height)

                    _rectHover = New Rectangle(rectX, rectY, _skinSize.Width, _skinSize.Height)
                Else
                    Me._hoverSkin = False
                    _rectHover = New Rectangle

                End If
            Else
                Me.Cursor = Cursors.Default
                Me._hoverSkin = False

                _rectHover = New Rectangle
            End If

            ' Repaints on every mouse move, even when the hover state is unchanged.
            Me.Invalidate()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' A click inside the palette selects the cell under the cursor, clears the hover frame and
    ''' raises SelectedSkin.
    ''' </summary>
    Private Sub mse_skincustom_selector_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        Try

            Dim Rect_selector As New Rectangle(_mse_skinselector_location.X + 1, _mse_skinselector_location.Y + 1, _mse_skinselector_Image.Size.Width - 1, _mse_skinselector_Image.Size.Height - 1)

            If Rect_selector.Contains(e.Location) Then
                Me._hoverSkin = False
                _rectHover = New Rectangle
                ' X and Y are set one after the other, so the images are rebuilt twice. If a
                ' computed index is above its maximum, the setter throws and the catch ends the
                ' handler without raising the event; an X already set stays set.
                skinXValue = (e.X - _mse_skinselector_location.X) \ _skinSize.Width

                skinYValue = (e.Y - _mse_skinselector_location.Y) \ _skinSize.Height
                _rectSelected = New Rectangle(New Point(_skinXValue * _skinSize.Width + _mse_skinselector_location.X, _skinYValue * _skinSize.Height + _mse_skinselector_location.Y), _skinSize)
                RaiseEvent SelectedSkin(skinXValue, skinYValue)
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
