' Gives a pixel block the mean of its colors, averaging red, green and blue separately.
Imports System.Drawing

Namespace Conversion.Methods
    Public Class OriginalColorPlugin
        Implements IColorConversion
        Implements IMultiPixelConversion(Of Color)

        Public ReadOnly Property Name() As String Implements IConversion.Name
            Get
                Return "Original color"
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return Name
        End Function

        Public Function Convert(ByVal context As MultiPixelContext) As Color Implements IMultiPixelConversion(Of Color).Convert
            Dim R As Integer = 0, G As Integer = 0, B As Integer = 0
            Dim c As Color

            For Each c In context
                R += c.R
                G += c.G
                B += c.B
            Next

            ' CInt rounds halves to even: red values 100 and 101 average 100.5 and give 100. Alpha
            ' is not summed, so the result is always opaque.
            Return Color.FromArgb(CInt(R / context.PixelCount), _
                                       CInt(G / context.PixelCount), _
                                       CInt(B / context.PixelCount))
        End Function
    End Class
End Namespace
