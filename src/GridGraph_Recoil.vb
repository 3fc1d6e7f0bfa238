Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Class cblPointer
    Public Property pPos As Single
    Public Property pColor As Color
    Public Property pIsCurr As Boolean

    Sub New(pt As Single, c As Color, IsCurr As Boolean)
        pPos = pt
        pColor = c
        pIsCurr = IsCurr
    End Sub
End Class
Public Class GridGraph_Recoil
    ''' <summary>
    ''' Grid spacing in pixels; at the default 168x287 size this gives horizontal lines at y = 0,
    ''' 18, ... 270 and vertical lines at x = 0, 18, ... 162.
    ''' </summary>
    Dim cellSize As New Size(18, 18) 'this is needed to draw rows and columns of the grid
    Private ReadOnly recoilRandom As New Random()
    Public Sub New()
        'SINGLE BUFFERING
        InitializeComponent()
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            Try
                MyBase.OnPaint(e)

                Dim g As Graphics = e.Graphics
                g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality 'TO SMOOTH OUT CURVES
                g.CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighSpeed 'THE FASTER IT RUNS

                ' The grid is drawn first so that the recoil path is painted over it.
                Using gridPen As New Pen(Color.Teal, 1)
                    DrawGrid(g, gridPen, cellSize)
                End Using

                DrawRecoil(g)
            Catch ex As Exception

            End Try

        Finally


        End Try

    End Sub

    Private Sub DrawRecoil(ByVal g As Graphics)
        Dim ownG As Graphics = Nothing
        Try
            ownG = Me.CreateGraphics()
            g = ownG

            ' barWidth is the vertical rise between consecutive points, so ten points climb 270
            ' pixels from the bottom edge.
            Dim barWidth As Integer = 30
            ' The path starts at the bottom centre; at the default size that is (84, 287).
            Dim startX As Integer = CInt(Me.Width / 2)
            Dim startY As Integer = Me.Height
            Dim X2 As Integer
            Dim Y2 As Integer

            Dim mPen As New Pen(Color.WhiteSmoke, 2)
            Dim PointPen As New Pen(Color.Cyan, 4)
            Dim lblFont As New Font("Vermin Vibes", 8)

            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            mPen.DashCap = Drawing2D.DashCap.Round
            mPen.DashPattern = New Single() {1.3, 0.4}

            'DRAW CURRENT POINT
            g.DrawEllipse(PointPen, New Rectangle(startX - 2, startY - 8.0, 4, 4))
            g.DrawString(1, lblFont, Brushes.Gold, New Point(startX + 10, startY - 12)) '1 will be index

            Dim n As Integer
            Dim index As Integer
            ' Points 2 to 10 each take one segment; point 1 was already drawn at the start
            ' position.
            For index = 2 To 10
                Randomize()
                ' Next(1, 12) returns 1 to 11 pixels of drift, and Next(1, 4) returns 1 to 3,
                ' which picks no drift (1), left (2) or right (3).
                X2 = recoilRandom.Next(1, 12)
                n = recoilRandom.Next(1, 4)
                If n = 1 Then
                    X2 = 0
                ElseIf n = 2 Then
                    X2 = X2 * -1
                Else
                    X2 = X2 * 1
                End If

                ' Turns the offset into an absolute x; for example, 84 with n = 2 and a drift of 5
                ' gives 79.
                X2 = startX + X2
                Y2 = startY - barWidth
                g.DrawLine(mPen, New Point(startX, startY - 3.9F), New Point(X2, Y2))


                g.DrawEllipse(PointPen, New Rectangle(X2 - 2, Y2 - 4, 4, 4))
                g.DrawString(index.ToString, lblFont, Brushes.Gold, New Point(X2 + 10, Y2 - 12))

                ' The new point becomes the start of the next segment, which chains the path.
                startX = X2
                startY = Y2

                ' Each point pauses the paint for 50 ms, so one full paint waits about 450 ms.
                Threading.Thread.Sleep(50)
            Next

            ' One more segment, drawn with the same drift rule, extends past point 10 with no
            ' marker or label.
            X2 = recoilRandom.Next(1, 12)
            n = recoilRandom.Next(1, 4)
            If n = 1 Then
                X2 = 0
            ElseIf n = 2 Then
                X2 = X2 * -1
            Else
                X2 = X2 * 1
            End If

            X2 = startX + X2
            Y2 = startY - barWidth
            g.DrawLine(mPen, New Point(startX, startY - 3.9F), New Point(X2, Y2))

            mPen.Dispose()
            PointPen.Dispose()
            lblFont.Dispose()
        Catch ex As Exception

        Finally
            If ownG IsNot Nothing Then ownG.Dispose()
        End Try
    End Sub

    Public Sub DrawGrid(ByVal g As Graphics, gridcolor As Pen, cellSize As Size)
        'DRAW HORIZONTAL LINES
        Dim y As Integer
        Dim a, b As Point
        ' The upper bound is inclusive, so a line is drawn on the bottom edge when the height is a
        ' multiple of the cell height.
        For y = 0 To Me.Height Step cellSize.Height
            a = New Point(0, y)
            b = New Point(Me.Width, y)
            g.DrawLine(gridcolor, a, b)
        Next

        'DRAW VERTICAL LINES
        For x As Integer = 0 To Me.Width Step cellSize.Width
            Dim c As New Point(x, 0)
            Dim d As New Point(x, Me.Height)
            g.DrawLine(gridcolor, c, d)
        Next
    End Sub

End Class
