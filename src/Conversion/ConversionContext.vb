' Hands conversion methods the pixels they read, fetched on demand through the ConversionThread
' that created the context and cached in a field so repeated reads skip the thread.
' MultiPixelContext covers a source rectangle and SinglePixelContext one source point; both carry
' the destination point, and a cached value of Color.Empty marks a pixel not yet read.
Imports System.Drawing

Namespace Conversion
    Public MustInherit Class ConversionContext
        Protected Sub New(ByVal dest As Point, ByVal thread As ConversionThread)
            dst = dest
            t = thread
        End Sub

        Public ReadOnly Property Destination() As Point
            Get
                Return dst
            End Get
        End Property

        ''' <summary>
        ''' Every pixel read by the subclasses goes through here, so the coordinates are absolute
        ''' positions in the thread's source, not offsets within a clip.
        ''' </summary>
        Protected Function GetPixel(ByVal x As Integer, ByVal y As Integer) As Color
            Return t.GetPixel(x, y)
        End Function

        Private dst As Point
        Private t As ConversionThread
    End Class

    ''' <summary>
    ''' Context for two or more pixel conversions.
    ''' </summary>
    Public Class MultiPixelContext
        Inherits ConversionContext
        Implements IEnumerable

        Friend Sub New(ByVal source As Rectangle, ByVal dst As Point, ByVal creator As ConversionThread)
            MyBase.New(dst, creator)
            src = source
            ' One cache cell per pixel of the clip, indexed by offsets from its top-left corner;
            ' the cells of a new array start as Color.Empty, which the getters treat as unread.
            ReDim col(source.Width - 1, source.Height - 1)

            pxCount = source.Width * source.Height
        End Sub

        Public ReadOnly Property SourceClip() As Rectangle
            Get
                Return src
            End Get
        End Property

        Default Public ReadOnly Property Pixels(ByVal x As Integer, ByVal y As Integer) As Color
            Get
                ' x and y are offsets within the clip: for a clip at (16, 8), Pixels(2, 1) reads
                ' source pixel (18, 9).
                If col(x, y) = Drawing.Color.Empty Then col(x, y) = GetPixel(src.Left + x, src.Top + y)

                Return col(x, y)
            End Get
        End Property

        Public ReadOnly Property PixelCount() As Integer
            Get
                Return pxCount
            End Get
        End Property

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Dim x, y As Integer

            ' Fills every still unread cell first, so the enumeration yields read colors rather
            ' than Color.Empty placeholders.
            For x = 0 To src.Width - 1
                For y = 0 To src.Height - 1
                    If col(x, y) = Drawing.Color.Empty Then col(x, y) = GetPixel(src.Left + x, src.Top + y)
                Next
            Next

            ' A two-dimensional array enumerates with its last index fastest, so pixels come
            ' column by column: every y for x = 0, then every y for x = 1.
            Return col.GetEnumerator
        End Function

        Private src As Rectangle
        Private col(,) As Color
        Private pxCount As Integer
    End Class

    ''' <summary>
    ''' Context for single pixel conversions.
    ''' </summary>
    Public Class SinglePixelContext
        Inherits ConversionContext

        Friend Sub New(ByVal source As Point, ByVal destination As Point, ByVal creator As ConversionThread)
            MyBase.New(destination, creator)

            src = source
        End Sub

        Public ReadOnly Property SourceLocation() As Point
            Get
                Return src
            End Get
        End Property

        Public ReadOnly Property Pixel() As Color
            Get
                If col = Color.Empty Then col = GetPixel(src.X, src.Y)
                Return col
            End Get
        End Property

        Private src As Point, col As Color = Color.Empty
    End Class
End Namespace
