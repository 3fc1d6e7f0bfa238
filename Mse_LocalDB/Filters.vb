Namespace Mse_LocalDB

    ' Image filters. Each returns a new image and leaves the one it is given as it was, so callers
    ' can filter a kept original again.
    Public MustInherit Class BasicFilter
        Implements IDisposable

        Public MustOverride Function ExecuteFilter(image As Image) As Image

        ' image drawn onto a new transparent bitmap of the given size, through matrix if one is given.
        Friend Shared Function Redraw(image As Image, size As Size, Optional matrix As ColorMatrix = Nothing) As Bitmap
            Dim result As New Bitmap(size.Width, size.Height, PixelFormat.Format32bppArgb)
            Using g = Graphics.FromImage(result), attributes As New ImageAttributes
                If matrix IsNot Nothing Then attributes.SetColorMatrix(matrix)
                g.DrawImage(image, New Rectangle(Point.Empty, size), 0, 0, image.Width, image.Height, GraphicsUnit.Pixel, attributes)
            End Using
            Return result
        End Function

        ' The matrix that turns each pixel into its brightness in colour c, keeping its alpha
        ' (white gives gray).
        Friend Shared Function LumaTo(c As Color) As ColorMatrix
            Dim weights = {0.3F, 0.59F, 0.11F}
            Dim matrix As New ColorMatrix
            For i = 0 To 2
                matrix(i, 0) = weights(i) * c.R / 255
                matrix(i, 1) = weights(i) * c.G / 255
                matrix(i, 2) = weights(i) * c.B / 255
            Next
            Return matrix
        End Function

        ' Filters hold nothing that needs releasing.
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

    Public Class OpacityFilter
        Inherits BasicFilter

        ' From 0 (invisible) to 1 (unchanged): the factor on each pixel's alpha.
        Public Property opacityvalue As Single = 1

        Public Overrides Function ExecuteFilter(image As Image) As Image
            Return Redraw(image, image.Size, New ColorMatrix With {.Matrix33 = opacityvalue})
        End Function

    End Class

    Public Class BlackWhiteFilter
        Inherits BasicFilter

        Public Function MakeGrayscale(original As Image) As Bitmap
            Return Redraw(original, original.Size, LumaTo(Color.White))
        End Function

        Public Overrides Function ExecuteFilter(image As Image) As Image
            Return MakeGrayscale(image)
        End Function

    End Class

    Public Class ResizeFilter
        Inherits BasicFilter

        Public Property Width As Integer
        Public Property Height As Integer

        Public Overrides Function ExecuteFilter(image As Image) As Image
            Return Redraw(image, New Size(Width, Height))
        End Function

    End Class

End Namespace
