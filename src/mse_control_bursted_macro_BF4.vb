Imports Mse_LocalDB
Imports DORMELIO.MseService
''' <summary>
''' Shows and edits the burst count and burst timing of one fire mode of a BF4 macro record, over a
''' skinned background whose shadow changes on hover. The host sets _clientuser, _localMacro and
''' _isPrimary and then calls InitClientValues. That call builds the skin images from the user's
''' light color and copies the primary or secondary values into the two numeric boxes. User edits in
''' either box are passed on as Value_Changed, but writes made while loading are not. Until the
''' images exist, OnPaint throws inside its Try, so only the base paint is drawn.
''' </summary>
Public Class mse_control_bursted_macro_BF4
    Inherits System.Windows.Forms.UserControl

#Region "SkinPainter"

    ''' <summary>
    ''' Carries the numeric box that changed, so a listener can tell burst from timing by comparing
    ''' sender with burst_value or time_value.
    ''' </summary>
    Public Event Value_Changed(ByVal sender As Object)
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False

    ''' <summary>
    ''' This class never assigns these corner images. If any of them is Nothing, DrawImage throws in
    ''' OnPaint and the catch skips the remaining corners.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' The left and top corners sit 6 px in. The right and bottom corners sit 14 px in from the far
    ''' edge, plus the 15 px corner size. For a 200 px wide background, the top-right corner is
    ''' drawn at x = 200 - 15 - 14 = 171, y = 6.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 15
    Private _cornerHeight As Integer = 15

#End Region


    Private Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' Set only while LoadNormalBursted writes into the boxes, so those writes are not reported as
    ''' edits. If loading throws, the Finally still clears it.
    ''' </summary>
    Private _loading As Boolean = False
    Public _localMacro As mseBF4MacroDto
    ''' <summary>
    ''' Declared without a type. Left unset it is Nothing, which the If in LoadNormalBursted treats
    ''' as False, so the secondary values are loaded.
    ''' </summary>
    Public _isPrimary

    Public _clientuser As mseUserDto
    Private _hover As Boolean = False


    ''' <summary>
    ''' ORs an extra extended style bit into the window's creation parameters. It takes effect only
    ''' when the handle is created.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or 33554432
            Return cp
        End Get
    End Property

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        ' draw all ocntrol canvas
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.UpdateStyles()
        Init_mse_control()

    End Sub

    Private Sub Init_mse_control()
        Try

            Me.BackColor = Color.Transparent

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' The colored shadow is passed through a 0.2 opacity filter, while the black shadow is used
    ''' as-is. This needs _clientuser with at least one settings entry. On failure the catch leaves
    ''' the earlier images in place.
    ''' </summary>
    Private Sub SetSkinImages()
        Try

            Dim skin As New Mse_LocalDB.mse_SkinProvider
            Dim shadowfilter As New Mse_LocalDB.OpacityFilter


            shadowfilter.opacityvalue = 0.2


            _mse_control_Background = skin.GetBackGround(Mse_LocalDB.mse_BackGround.mse_control_canvas_strech)
            _mse_control_ShadowBlack = skin.GetSkinwSelectorShadowBlack()
            _mse_control_ShadowColor = shadowfilter.ExecuteFilter(skin.GetSkinwSelectorShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))


            shadowfilter.Dispose()
            shadowfilter = Nothing
            skin.Dispose()
            skin = Nothing

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Everything is sized from the background image, not from the control. The shadow is drawn
    ''' first, so the background covers all of it except what shows through.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try

            Dim skinG As System.Drawing.Graphics = e.Graphics

            skinG.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
            skinG.CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighSpeed
            Dim canvaslocation As New System.Drawing.Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)


            If _hover Then

                skinG.DrawImage(_mse_control_ShadowColor, canvaslocation)

            Else

                skinG.DrawImage(_mse_control_ShadowBlack, canvaslocation)

            End If


            skinG.DrawImage(_mse_control_Background, canvaslocation)

            ''draw corners


            skinG.DrawImage(_mse_TopLeft_Corner, canvaslocation.Left + _marginCorner_small, canvaslocation.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            skinG.DrawImage(_mse_TopRight_Corner, canvaslocation.Right - _cornerWidth - _marginCorner_large, canvaslocation.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            skinG.DrawImage(_mse_BottomLeft_Corner, canvaslocation.Left + _marginCorner_small, canvaslocation.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            skinG.DrawImage(_mse_BottomRight_Corner, canvaslocation.Right - _cornerWidth - _marginCorner_large, canvaslocation.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

        Catch ex As Exception
        Finally

            MyBase.OnPaint(e)

        End Try
    End Sub

    ''' <summary>
    ''' The skin must be set before the values, and the repaint comes last, so the first paint
    ''' already has the images.
    ''' </summary>
    Public Sub InitClientValues()
        Try

            SetSkinImages()
            LoadNormalBursted()
            Invalidate()


        Catch ex As Exception

        End Try
    End Sub



    Public Sub LoadNormalBursted()


        Try
            ' Raised before the writes because assigning numericValue raises the boxes'
            ' Value_Changed, which burst_value_Value_Changed checks against this flag.
            Me._loading = True
            If _isPrimary Then

                burst_value.numericValue = Me._localMacro.Primary_Normal_BurstValue
                time_value.numericValue = Me._localMacro.Primary_Normal_BurstTime

            Else


                burst_value.numericValue = Me._localMacro.Secondary_Normal_BurstValue
                time_value.numericValue = Me._localMacro.Secondary_Normal_BurstTime

            End If
        Catch ex As Exception

        Finally
            Me._loading = False
        End Try
    End Sub

    Private Sub mse_control_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try

            ' The sound plays and the repaint happens only on the change into hover, never on
            ' repeated enters.
            If _hover Then Exit Sub
            _hover = True
            If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            Invalidate()


        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto one of the numeric boxes. While the
            ' cursor is still inside the panel, the hover state is kept.
            If Me.DisplayRectangle.Contains(Me.PointToClient(System.Windows.Forms.Cursor.Position)) Then
                Return
            End If
            _hover = False
            Invalidate()


        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' One handler serves both boxes, forwarding whichever box changed.
    ''' </summary>
    Private Sub burst_value_Value_Changed(sender As mse_small_numeric_Horizontal) Handles burst_value.Value_Changed, time_value.Value_Changed
        Try
            If _loading Then Exit Sub
            RaiseEvent Value_Changed(sender)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' DoubleBuffered is non-public, so it is set through reflection. This reaches only direct
    ''' child controls, and each child gets its own Try, so one failure does not stop the rest.
    ''' </summary>
    Private Sub mse_control_bursted_macro_BF4_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim aProp = GetType(System.Windows.Forms.Control).GetProperty("DoubleBuffered", _
                System.Reflection.BindingFlags.Instance Or _
                System.Reflection.BindingFlags.NonPublic)
            For Each ctl As Control In Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler ctl.MouseLeave, AddressOf mse_control_MouseLeave
                Try
                    aProp.SetValue(ctl, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub
End Class
