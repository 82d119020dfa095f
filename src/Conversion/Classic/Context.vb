' Carries what a conversion method may read for one result cell: the source pixels it covers, the
' result position in the output grid, and the shared source bitmap. The two subclasses differ only
' in the clip they build.
Imports System.Drawing

Namespace Conversion.Classic

Public MustInherit Class Context
    Private clp As Rectangle
    Private resPos As Point
    Private thrd As ConversionThread

    Friend Sub New(ByVal t As ConversionThread, ByVal clp As Rectangle, ByVal res As Point)
        Me.clp = clp
        resPos = res

        thrd = t
    End Sub

    Public ReadOnly Property ResultPosition() As Point
        Get
            Return resPos
        End Get
    End Property

    Public ReadOnly Property Clip() As Rectangle
        Get
            Return clp
        End Get
    End Property

    Public ReadOnly Property SourceInfo() As Bitmap
        Get
            Return Converter.Source
        End Get
    End Property

End Class

Public Class SinglePixelContext
    Inherits Context

    Friend Sub New(ByVal p As Point, ByVal resPos As Point, ByVal t As ConversionThread)
        ' The clip is a 1×1 rectangle at the cell's top-left pixel, so a single-pixel method sees
        ' exactly one pixel.
        MyBase.New(t, New Rectangle(p, New Size(1, 1)), resPos)
    End Sub

End Class

Public Class MultiPixelContext
    Inherits Context

    Friend Sub New(ByVal a As Rectangle, ByVal resPos As Point, ByVal t As ConversionThread)
        MyBase.New(t, a, resPos)
    End Sub

End Class
End Namespace
