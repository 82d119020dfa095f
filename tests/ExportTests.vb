Imports System.IO
Imports System.Threading
Imports ImageTyper.Conversion.Methods
Imports ImageTyper.Export

Public Class ExportTests
    Private Shared Function text(ByVal gaps As Boolean) As String
        Dim mem As New MemoryStream
        Dim w As New StreamWriter(mem)
        Writer.WriteText(w, gaps)
        w.Flush()
        Return w.Encoding.GetString(mem.ToArray).TrimStart(ChrW(&HFEFF))
    End Function

    <Fact>
    Public Sub TextHasOneLinePerRowWithOrWithoutSpaces()
        Convert(New Bitmap(4, 4), New SingleCharPlugin, New SingleColorPlugin)

        Assert.Equal("WW" & Environment.NewLine & "WW" & Environment.NewLine, text(False))
        Assert.Equal("W W " & Environment.NewLine & "W W " & Environment.NewLine, text(True))
    End Sub

    <Fact>
    Public Sub DrawerPaintsTheCharactersInTheirColors()
        Convert(TwoBlocks(), New CharacterPlugin, New OriginalColorPlugin)
        Drawer.CharRange = New Size(8, 8)
        Assert.Throws(Of InvalidOperationException)(Sub() Drawer.Draw(Graphics.FromImage(New Bitmap(1, 1)), Rectangle.Empty, Rectangle.Empty))

        Dim drawn As New ManualResetEvent(False)
        Drawer.BeginRefreshBuffer(Sub() drawn.Set())
        Assert.True(drawn.WaitOne(10000), "the buffer was not drawn")

        Dim bmp As New Bitmap(Drawer.ImageSize.Width, Drawer.ImageSize.Height)
        Dim bounds As New Rectangle(0, 0, bmp.Width, bmp.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            Drawer.Draw(g, bounds, bounds)
        End Using

        Assert.Equal(New Size(16, 8), bmp.Size)
        Assert.True(HasPurple(bmp), "the X in the first cell is not drawn in its colour")
    End Sub
End Class
