Imports System.IO
Imports System.Threading
Imports ImageTyper.Conversion.Methods
Imports ImageTyper.Export

Public Class ExportTests
    ''' <summary>
    ''' The writer is flushed before the stream is read because it buffers. Any leading byte-order
    ''' mark is trimmed so that only the text is compared.
    ''' </summary>
    Private Shared Function text(ByVal gaps As Boolean) As String
        Dim mem As New MemoryStream
        Dim w As New StreamWriter(mem)
        Writer.WriteText(w, gaps)
        w.Flush()
        Return w.Encoding.GetString(mem.ToArray).TrimStart(ChrW(&HFEFF))
    End Function

    <Fact>
    Public Sub TextHasOneLinePerRowWithOrWithoutSpaces()
        ' 4x4 pixels merged 2x2 give two rows of two cells. With gaps, each character is followed
        ' by a space, the last one included.
        Convert(New Bitmap(4, 4), New SingleCharPlugin, New SingleColorPlugin)

        Assert.Equal("WW" & Environment.NewLine & "WW" & Environment.NewLine, text(False))
        Assert.Equal("W W " & Environment.NewLine & "W W " & Environment.NewLine, text(True))
    End Sub

    <Fact>
    Public Sub DrawerPaintsTheCharactersInTheirColors()
        Convert(TwoBlocks(), New CharacterPlugin, New OriginalColorPlugin)
        Drawer.CharRange = New Size(8, 8)
        ' After a new run and before a refresh, Draw throws instead of painting a stale buffer.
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

        ' Two cells of 8x8 pixels make a 16x8 image. HasPurple looks only at the first cell, which
        ' holds the X.
        Assert.Equal(New Size(16, 8), bmp.Size)
        Assert.True(HasPurple(bmp), "the X in the first cell is not drawn in its colour")
    End Sub

    <Fact>
    Public Sub DrawDuringASecondRefreshShowsAWholePicture()
        ' 300x300 pixels give 150x150 cells, and so a 1200x1200 image that takes a while to
        ' refresh.
        Convert(New Bitmap(300, 300), New SingleCharPlugin, New SingleColorPlugin)
        Drawer.CharRange = New Size(8, 8)
        Dim drawn As New ManualResetEvent(False)
        Drawer.BeginRefreshBuffer(Sub() drawn.Set())
        Assert.True(drawn.WaitOne(60000), "the buffer was not drawn")

        ' The last cell's W must be there in every frame drawn while the buffer is drawn again.
        drawn.Reset()
        Drawer.BeginRefreshBuffer(Sub() drawn.Set())
        Dim frames As Integer = 0
        Do
            Dim bmp As New Bitmap(8, 8)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                ' Each frame copies the last 8x8 cell of the image into a white bitmap. A
                ' dark-red-channel pixel there means the W is present even while the second
                ' refresh is running.
                Drawer.Draw(g, New Rectangle(0, 0, 8, 8), New Rectangle(Drawer.ImageSize.Width - 8, Drawer.ImageSize.Height - 8, 8, 8))
            End Using
            Assert.True(Enumerable.Range(0, 64).Any(Function(i) bmp.GetPixel(i Mod 8, i \ 8).R < 128), "frame " & frames & " lacks the last W")
            frames += 1
        Loop Until drawn.WaitOne(0)
    End Sub

    <Fact>
    Public Sub RunOfASmallerPictureLetsARunningRefreshEnd()
        Convert(New Bitmap(600, 600), New SingleCharPlugin, New SingleColorPlugin)
        Drawer.CharRange = New Size(8, 8)
        Dim drawn As New ManualResetEvent(False)
        Drawer.BeginRefreshBuffer(Sub() drawn.Set())
        ' The loop waits until the refresh is strictly in progress, neither unstarted nor done.
        Do Until Drawer.RefreshProgress > 0 And Drawer.RefreshProgress < 1
            Thread.Sleep(1)
        Loop

        ' The second run finishes while the large refresh is still working. The first assert
        ' checks that this overlap really happened.
        Convert(New Bitmap(4, 4), New SingleCharPlugin, New SingleColorPlugin)
        Assert.False(drawn.WaitOne(0), "the refresh ended before the run, so the case proves nothing")
        Assert.True(drawn.WaitOne(60000), "the refresh begun before the run did not end")
    End Sub
End Class
