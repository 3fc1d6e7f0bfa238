''' <summary>
''' What mseLabel decides: how Checked shows for each CheckedType, and the mouse-over colours
''' swapping in while the pointer is over it and back out when it leaves.
''' </summary>
Public Class OwnTypesTests

    ' Opens the label's protected paint and mouse handlers to the tests.
    Private Class ProbeLabel
        Inherits mseLabel

        Public Sub New()
            Size = New Size(120, 40)
            Font = New Font(FontFamily.GenericSansSerif, 18)
            ForeColor = Color.Black
            ShadowState = False
            CheckedColor = Color.Lime
        End Sub

        ' Counts the pixels painted in (nearly) pure CheckedColor green.
        Public Function GreenPixels() As Integer
            Dim n As Integer = 0
            Using bmp As New Bitmap(Width, Height), g As Graphics = Graphics.FromImage(bmp)
                OnPaint(New PaintEventArgs(g, ClientRectangle))
                For x As Integer = 0 To bmp.Width - 1
                    For y As Integer = 0 To bmp.Height - 1
                        Dim c As Color = bmp.GetPixel(x, y)
                        If c.A > 0 AndAlso c.G > 200 AndAlso c.R < 60 AndAlso c.B < 60 Then n += 1
                    Next
                Next
            End Using
            Return n
        End Function

        Public Sub Enter()
            OnMouseEnter(EventArgs.Empty)
        End Sub

        Public Sub Leave()
            OnMouseLeave(EventArgs.Empty)
        End Sub
    End Class

    <Fact>
    Public Sub CheckTypeDrawsACheckMarkOnlyWhenChecked()
        Using l As New ProbeLabel With {.Text = "", .CheckedType = mseLabel.eCheckedType.Check}
            Assert.Equal(0, l.GreenPixels())
            l.Checked = True
            Assert.True(l.GreenPixels() > 20)
        End Using
    End Sub

    <Fact>
    Public Sub DefaultTypeShowsCheckedAsAGlowEvenWithTheGlowOff()
        ' The login page's "remember me": GlowState False, so only Checked lights it.
        Using l As New ProbeLabel With {.Text = "WM", .GlowState = False, .Glow = 12, .GlowColor = Color.Red}
            Assert.Equal(0, l.GreenPixels())
            l.Checked = True
            Assert.True(l.GreenPixels() > 20)
        End Using
    End Sub

    <Fact>
    Public Sub MouseOverColoursSwapInAndBackOut()
        Using l As New ProbeLabel With {.MouseOver = True, .ForeColor = Color.AliceBlue, .GlowColor = Color.DarkRed,
                                        .MouseOverColor = Color.RoyalBlue, .MouseOverForeColor = Color.Snow}
            l.Enter()
            Assert.Equal(Color.Snow, l.ForeColor)
            Assert.Equal(Color.RoyalBlue, l.GlowColor)
            l.Leave()
            Assert.Equal(Color.AliceBlue, l.ForeColor)
            Assert.Equal(Color.DarkRed, l.GlowColor)
        End Using
    End Sub

    <Fact>
    Public Sub WithoutMouseOverTheColoursStay()
        Using l As New ProbeLabel With {.ForeColor = Color.AliceBlue, .GlowColor = Color.DarkRed,
                                        .MouseOverColor = Color.RoyalBlue, .MouseOverForeColor = Color.Snow}
            l.Enter()
            Assert.Equal(Color.AliceBlue, l.ForeColor)
            Assert.Equal(Color.DarkRed, l.GlowColor)
            l.Leave()
            Assert.Equal(Color.AliceBlue, l.ForeColor)
        End Using
    End Sub

End Class
