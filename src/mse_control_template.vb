Imports System.ComponentModel
Imports Mse_LocalDB
Imports System.Drawing.Drawing2D
Imports DORMELIO.MseService

''' <summary>
''' Draws a skinned panel by painting a glow image, then a background image over it, then four
''' corner ornaments inset from the background's edges. The images and the light flag are public
''' fields that the caller must assign before a paint. Every layer is placed against the background
''' image's own size rather than the control's size. Changing _mse_lightON only shows after the
''' control is invalidated. InitClientValues runs the key-binding step and then requests a repaint.
''' </summary>
Public Class mse_control_template

    Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' The background's width and height set the drawing frame. If this or any other image used in
    ''' OnPaint is Nothing, the exception handler drops the rest of the skin and only base painting
    ''' runs.
    ''' </summary>
    Public _mse_control_Background As Image = Nothing
    Public _mse_control_ShadowBlack As Image = Nothing
    Public _mse_control_ShadowColor As Image = Nothing

    ''' <summary>
    ''' When True, OnPaint draws the coloured glow; when False, it draws the black one. This flag is
    ''' read only in OnPaint.
    ''' </summary>
    Public _mse_lightON As Boolean = False

    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' Corner insets in pixels. The small one offsets corners from the left and top edges, and the
    ''' large one from the right and bottom. For example, with a 285-wide background, a 20-wide
    ''' top-right corner lands at x = 285 - 20 - 14 = 251.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14

    Private _loading As Boolean = False

#Region "properties"

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Stored and returned unchanged; OnPaint never reads it.
    ''' </summary>
    Private _mse_light_color As Integer = 0


    Public Property mse_light_color() As Integer
        Get
            Return _mse_light_color
        End Get
        Set(ByVal value As Integer)
            _mse_light_color = value
        End Set
    End Property

#End Region

    Public Sub New()
        InitializeComponent()
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()
        Init_mse_control()
    End Sub

    Private Sub Init_mse_control()
        Try
            ' A transparent back colour lets the parent show through wherever the skin images
            ' leave gaps.
            Me.BackColor = Color.Transparent
        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = SmoothingMode.HighQuality
                .CompositingQuality = CompositingQuality.HighSpeed
                ' The frame starts at the control's top-left corner. Both the glow and the
                ' background are stretched to it, so they always line up.
                Dim rect As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
                If _mse_lightON Then
                    .DrawImage(_mse_control_ShadowColor, rect)
                Else
                    .DrawImage(_mse_control_ShadowBlack, rect)
                End If

                ' Drawn after the glow, so the background sits on top of it.
                .DrawImage(_mse_control_Background, rect)

                '1st top left
                .DrawImage(_mse_TopLeft_Corner, rect.Left + _marginCorner_small, rect.Top + _marginCorner_small, _mse_TopLeft_Corner.Width, _mse_TopLeft_Corner.Height)
                '2nd top right
                .DrawImage(_mse_TopRight_Corner, rect.Right - _mse_TopRight_Corner.Width - _marginCorner_large, rect.Top + _marginCorner_small, _mse_TopRight_Corner.Width, _mse_TopRight_Corner.Height)

                '3rd bottom left
                .DrawImage(_mse_BottomLeft_Corner, rect.Left + _marginCorner_small, rect.Bottom - _mse_BottomLeft_Corner.Height - _marginCorner_large, _mse_BottomLeft_Corner.Width, _mse_BottomLeft_Corner.Height)
                '4th bottom right
                .DrawImage(_mse_BottomRight_Corner, rect.Right - _mse_BottomRight_Corner.Width - _marginCorner_large, rect.Bottom - _mse_BottomRight_Corner.Height - _marginCorner_large, _mse_BottomRight_Corner.Width, _mse_BottomRight_Corner.Height)
            End With
        Catch ex As Exception
        Finally
            ' Running this in Finally means base painting and Paint subscribers still run when
            ' skin drawing throws.
            MyBase.OnPaint(e)
        End Try
    End Sub

    Public Sub InitClientValues()
        Try

            LoadKeyBinding_Action()

            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub LoadKeyBinding_Action()
        Try
            ' The flag is set and cleared with nothing in between, so it is False again whenever
            ' this method returns.
            _loading = True

            _loading = False
        Catch ex As Exception

        End Try
    End Sub

End Class
