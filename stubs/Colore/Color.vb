' Stand-in for the Razer Chroma library (Corale.Colore): the colour its devices are given.
Namespace Corale.Colore.Core

    ''' <summary>
    ''' An RGB colour. As a number it is packed 0xRRGGBB, the way the program packs the channels
    ''' for FromRgb; it converts to and from System.Drawing.Color, alpha included.
    ''' </summary>
    Public Structure Color

        Private ReadOnly _value As System.Drawing.Color

        Private Sub New(value As System.Drawing.Color)
            _value = value
        End Sub

        Public Shared ReadOnly Black As Color = System.Drawing.Color.Black
        Public Shared ReadOnly DarkOrange As Color = System.Drawing.Color.DarkOrange
        Public Shared ReadOnly Gold As Color = System.Drawing.Color.Gold
        Public Shared ReadOnly Green As Color = System.Drawing.Color.Green
        Public Shared ReadOnly Purple As Color = System.Drawing.Color.Purple
        Public Shared ReadOnly Red As Color = System.Drawing.Color.Red
        Public Shared ReadOnly RoyalBlue As Color = System.Drawing.Color.RoyalBlue
        Public Shared ReadOnly Transparent As Color = System.Drawing.Color.Transparent
        Public Shared ReadOnly White As Color = System.Drawing.Color.White

        ''' <summary>An opaque colour from 0xRRGGBB; higher bits are ignored.</summary>
        Public Shared Function FromRgb(rgb As UInteger) As Color
            Return New Color(System.Drawing.Color.FromArgb(255, System.Drawing.Color.FromArgb(CInt(rgb And &HFFFFFFUI))))
        End Function

        Public ReadOnly Property R As Byte
            Get
                Return _value.R
            End Get
        End Property

        Public ReadOnly Property G As Byte
            Get
                Return _value.G
            End Get
        End Property

        Public ReadOnly Property B As Byte
            Get
                Return _value.B
            End Get
        End Property

        Public Shared Widening Operator CType(rgb As UInteger) As Color
            Return FromRgb(rgb)
        End Operator

        Public Shared Widening Operator CType(color As Color) As UInteger
            Return CUInt(color.R) << 16 Or CUInt(color.G) << 8 Or color.B
        End Operator

        Public Shared Widening Operator CType(color As System.Drawing.Color) As Color
            Return New Color(color)
        End Operator

        Public Shared Widening Operator CType(color As Color) As System.Drawing.Color
            Return color._value
        End Operator

    End Structure

End Namespace
