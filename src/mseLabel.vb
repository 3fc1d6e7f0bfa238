''' <summary>
''' The program's label. It draws its text as an outline path: first the shadow (ShadowState,
''' ShadowColor at ShadowOffset), then the glow (GlowState, Glow strokes of widening pens in
''' GlowColor), then the text in ForeColor. Checked shows in CheckedColor: as the glow for
''' eCheckedType.Glow (the default), as a check mark at the right edge for eCheckedType.Check.
''' With MouseOver, ForeColor and GlowColor take MouseOverForeColor and MouseOverColor while the
''' pointer is over the label and get their own values back when it leaves; the swap happens
''' before the MouseEnter/MouseLeave handlers run, so a handler's colours win.
''' Defaults are those the designers leave out: Glow 8 (the resting value the login page
''' restores), GlowColor RoyalBlue, GlowState True, transparent background.
''' </summary>
Public Class mseLabel
    Inherits Label

    Public Enum eCheckedType
        Glow
        Check
    End Enum

    Private _glow As Integer = 8
    Private _glowColor As Color = Color.RoyalBlue
    Private _glowState As Boolean = True
    Private _shadowColor As Color = Color.Black
    Private _shadowOffset As New Point(2, 2)
    Private _shadowState As Boolean
    Private _checked As Boolean
    Private _checkedColor As Color
    Private _checkedType As eCheckedType
    Private _restColors() As Color

    Public Property MouseOver As Boolean
    Public Property MouseOverColor As Color
    Public Property MouseOverForeColor As Color

    Public Sub New()
        BackColor = Color.Transparent
    End Sub

    Private Sub Repaint(Of T)(ByRef field As T, value As T)
        field = value
        Invalidate()
    End Sub

    Public Property Glow As Integer
        Get
            Return _glow
        End Get
        Set(value As Integer)
            Repaint(_glow, value)
        End Set
    End Property

    Public Property GlowColor As Color
        Get
            Return _glowColor
        End Get
        Set(value As Color)
            Repaint(_glowColor, value)
        End Set
    End Property

    Public Property GlowState As Boolean
        Get
            Return _glowState
        End Get
        Set(value As Boolean)
            Repaint(_glowState, value)
        End Set
    End Property

    Public Property ShadowColor As Color
        Get
            Return _shadowColor
        End Get
        Set(value As Color)
            Repaint(_shadowColor, value)
        End Set
    End Property

    Public Property ShadowOffset As Point
        Get
            Return _shadowOffset
        End Get
        Set(value As Point)
            Repaint(_shadowOffset, value)
        End Set
    End Property

    Public Property ShadowState As Boolean
        Get
            Return _shadowState
        End Get
        Set(value As Boolean)
            Repaint(_shadowState, value)
        End Set
    End Property

    Public Property Checked As Boolean
        Get
            Return _checked
        End Get
        Set(value As Boolean)
            Repaint(_checked, value)
        End Set
    End Property

    Public Property CheckedColor As Color
        Get
            Return _checkedColor
        End Get
        Set(value As Color)
            Repaint(_checkedColor, value)
        End Set
    End Property

    Public Property CheckedType As eCheckedType
        Get
            Return _checkedType
        End Get
        Set(value As eCheckedType)
            Repaint(_checkedType, value)
        End Set
    End Property

    Protected Overrides Sub OnMouseEnter(e As EventArgs)
        If MouseOver AndAlso _restColors Is Nothing Then
            _restColors = {ForeColor, GlowColor}
            ForeColor = MouseOverForeColor
            GlowColor = MouseOverColor
        End If
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        If _restColors IsNot Nothing Then
            ForeColor = _restColors(0)
            GlowColor = _restColors(1)
            _restColors = Nothing
        End If
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Dim glowChecked As Boolean = Checked AndAlso CheckedType = eCheckedType.Glow
        Using path As New Drawing2D.GraphicsPath, format As New StringFormat
            ' ContentAlignment: bits 1/2/4 left/centre/right of the top row, shifted by 4 per row.
            Dim a As Integer = TextAlign
            format.Alignment = If((a And &H444) <> 0, StringAlignment.Far, If((a And &H222) <> 0, StringAlignment.Center, StringAlignment.Near))
            format.LineAlignment = If(a >= &H100, StringAlignment.Far, If(a >= &H10, StringAlignment.Center, StringAlignment.Near))
            Dim box As New Rectangle(Padding.Left, Padding.Top, Width - Padding.Horizontal, Height - Padding.Vertical)
            path.AddString(Text, Font.FontFamily, Font.Style, g.DpiY * Font.SizeInPoints / 72, box, format)

            If ShadowState Then
                Dim state As Drawing2D.GraphicsState = g.Save()
                g.TranslateTransform(ShadowOffset.X, ShadowOffset.Y)
                Using b As New SolidBrush(Color.FromArgb(128, ShadowColor))
                    g.FillPath(b, path)
                End Using
                g.Restore(state)
            End If

            If (GlowState OrElse glowChecked) AndAlso Glow > 0 Then
                Dim halo As Color = If(glowChecked, CheckedColor, GlowColor)
                For i As Integer = 1 To Glow
                    Using p As New Pen(Color.FromArgb(Math.Max(1, 160 \ Glow), halo), i)
                        p.LineJoin = Drawing2D.LineJoin.Round
                        g.DrawPath(p, path)
                    End Using
                Next
            End If

            Using b As New SolidBrush(If(Enabled, ForeColor, Color.Gray))
                g.FillPath(b, path)
            End Using
        End Using

        If Checked AndAlso CheckedType = eCheckedType.Check Then
            Dim h As Single = Height
            Using p As New Pen(CheckedColor, Math.Max(2, h / 10))
                g.DrawLines(p, {New PointF(Width - h * 0.8F, h * 0.5F), New PointF(Width - h * 0.55F, h * 0.75F), New PointF(Width - h * 0.15F, h * 0.25F)})
            End Using
        End If
    End Sub

End Class
