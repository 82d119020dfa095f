Imports System.Threading
Imports ImageTyper.Conversion
Imports ImageTyper.Conversion.Methods

''' <summary>
''' Runs the converter the way MainForm's Convert button does and waits until every Finished
''' handler has run.
''' </summary>
Friend Module Conversions
    ''' <summary>
    ''' 4x2 pixels: a red-over-blue 2x2 block on the left, a black block on the right.
    ''' </summary>
    Function TwoBlocks() As Bitmap
        ' Columns 0 and 1 are red in row 0 and blue in row 1, and columns 2 and 3 are black. With
        ' the merge count of 4 set by Convert, this gives one mixed cell and one black cell.
        Dim b As New Bitmap(4, 2)
        For x As Integer = 0 To 3
            For y As Integer = 0 To 1
                b.SetPixel(x, y, If(x >= 2, Color.Black, If(y = 0, Color.Red, Color.Blue)))
            Next
        Next
        Return b
    End Function

    ''' <summary>
    ''' Whether the first 8x8 cell holds a pixel of the purple that TwoBlocks' left block averages to.
    ''' </summary>
    Function HasPurple(ByVal bmp As Bitmap) As Boolean
        For x As Integer = 0 To 7
            For y As Integer = 0 To 7
                ' The first cell of a drawing on a white background only matches where a coloured
                ' glyph pixel sits. White fails on green and black fails on blue. The bitmap must
                ' be at least 8x8 or GetPixel throws.
                If bmp.GetPixel(x, y).G < 128 And bmp.GetPixel(x, y).B > 64 Then Return True
            Next
        Next
        Return False
    End Function

    ''' <summary>
    ''' The list is cleared before adding, and the list rejects a second method of the same kind. So
    ''' each call must pass at most one character method and one colour method. A merge count of 4
    ''' makes each result cell cover 2x2 source pixels.
    ''' </summary>
    Sub Convert(ByVal src As Bitmap, ByVal ParamArray methods() As IConversion)
        Converter.AppliedConversions.Clear()
        For Each m In methods
            Converter.AppliedConversions.Add(m)
        Next
        Converter.Source = src
        Converter.MergeCount = 4
        RunAndWait(2)
    End Sub

    ''' <summary>
    ''' The handler is attached before Run so that a conversion finishing at once still sets the
    ''' event. It is removed in Finally so that repeated calls don't pile up handlers. On a 10
    ''' second timeout, Abort stops the run so later tests don't find the converter busy.
    ''' </summary>
    Sub RunAndWait(ByVal threadCount As Integer)
        Dim done As New ManualResetEvent(False)
        Dim handler As Converter.FinishedEventHandler = Sub() done.Set()
        AddHandler Converter.Finished, handler
        Try
            Converter.Run(threadCount)
            Dim finished As Boolean = done.WaitOne(10000)
            If Not finished Then Converter.Abort()
            Assert.True(finished, "the conversion did not finish")
        Finally
            RemoveHandler Converter.Finished, handler
        End Try
    End Sub
End Module

Public Class ConversionTests
    <Fact>
    Public Sub CharactersAndOriginalColorMergeEachBlock()
        Convert(TwoBlocks(), New CharacterPlugin, New OriginalColorPlugin)

        ' 4x2 pixels in 2x2 blocks give 2 cells across and 1 down.
        Assert.Equal(New Size(2, 1), Converter.ResultSize)
        ' Red and blue average to a third of full brightness: entry 32 of 96, X. Black is the first.
        Assert.Equal("X"c, Converter.Characters(0, 0))
        Assert.Equal("M"c, Converter.Characters(1, 0))
        ' Two red and two blue pixels average to 127.5 in red and blue. The test expects 128, so
        ' the half rounds up.
        Assert.Equal(Color.FromArgb(128, 0, 128).ToArgb, Converter.Colors(0, 0).ToArgb)
        Assert.Equal(Color.Black.ToArgb, Converter.Colors(1, 0).ToArgb)
    End Sub

    <Fact>
    Public Sub SingleCharacterAndSingleColorFillEveryCell()
        Dim col As New SingleColorPlugin
        col.Color = Color.Blue
        ' A new bitmap's pixels are never read for content here. The single character and single
        ' colour fill 6x4 pixels as 3x2 cells.
        Convert(New Bitmap(6, 4), New SingleCharPlugin, col)

        Assert.Equal(New Size(3, 2), Converter.ResultSize)
        For x As Integer = 0 To 2
            For y As Integer = 0 To 1
                Assert.Equal("W"c, Converter.Characters(x, y))
                Assert.Equal(Color.Blue.ToArgb, Converter.Colors(x, y).ToArgb)
            Next
        Next
    End Sub

    <Fact>
    Public Sub ManyStripsEndingTogetherStillFinish()
        Convert(New Bitmap(100, 2), New SingleCharPlugin)
        ' With a merge count of 1, each pixel is its own cell. 100 threads over 100x2 pixels give
        ' many small pieces of work ending close together. Sixty runs make a lost Finished event
        ' show up as a timeout in RunAndWait.
        Converter.MergeCount = 1
        For i As Integer = 1 To 60
            RunAndWait(100)
        Next
    End Sub

    <Fact>
    Public Sub ListTakesOneCharacterAndOneColorMethod()
        Converter.AppliedConversions.Clear()
        Converter.AppliedConversions.Add(New CharacterPlugin)
        Converter.AppliedConversions.Add(New OriginalColorPlugin)

        ' The failed adds throw ArgumentException and leave the count at 2.
        Assert.Throws(Of ArgumentException)(Sub() Converter.AppliedConversions.Add(New SingleCharPlugin))
        Assert.Throws(Of ArgumentException)(Sub() Converter.AppliedConversions.Add(New SingleColorPlugin))
        Assert.Equal(2, Converter.AppliedConversions.Count)
    End Sub

    <Fact>
    Public Sub RunningConversionRefusesChangesAndAbortEndsIt()
        Converter.AppliedConversions.Clear()
        Converter.AppliedConversions.Add(New CharacterPlugin)
        ' A million one-pixel cells keep the run busy long enough to test it while it is running.
        ' SpinUntil allows up to 10 seconds for IsConverting to turn on.
        Converter.Source = New Bitmap(1000, 1000)
        Converter.MergeCount = 1
        Converter.Run(2)
        Assert.True(SpinWait.SpinUntil(Function() Converter.IsConverting, 10000))

        Assert.Throws(Of InvalidOperationException)(Sub() Converter.AppliedConversions.Add(New OriginalColorPlugin))
        Assert.Throws(Of InvalidOperationException)(Sub() Converter.AppliedConversions.Clear())
        Assert.Throws(Of InvalidOperationException)(Sub() Converter.MergeCount = 4)
        Assert.Throws(Of InvalidOperationException)(Sub() Converter.Source = New Bitmap(2, 2))

        ' Abort is expected to have ended the run by the time it returns. The list is then cleared
        ' so later tests start empty.
        Converter.Abort()
        Assert.False(Converter.IsConverting)
        Converter.AppliedConversions.Clear()
    End Sub

    <Fact>
    Public Sub MergeCountMustBeSquare()
        ' 24 is not a perfect square. 36 is, and its root is 6.
        Assert.Throws(Of ArgumentException)(Sub() Converter.MergeCount = 24)
        Converter.MergeCount = 36
        Assert.Equal(6, Converter.MergeCountRoot)
    End Sub

    <Fact>
    Public Sub RunNeedsAThreadAndASource()
        ' A source is set first so that the failure of Run(0) can come only from the thread count.
        Converter.Source = New Bitmap(2, 2)
        Assert.Throws(Of ArgumentException)(Sub() Converter.Run(0))
        Converter.Source = Nothing
        Assert.Throws(Of InvalidOperationException)(Sub() Converter.Run(1))
    End Sub

    <Fact>
    Public Sub SourceSetSpreadsFromFirstToLastEntry()
        Dim p As New CharacterPlugin
        ' Four entries spread over ten bytes take indices 0, 3, 6 and 9, a step of (10 - 1) / (4 -
        ' 1) = 3.
        p.CreateSourceSet(New Byte() {65, 66, 67, 68, 69, 70, 71, 72, 73, 74}, 4)
        Assert.Equal("ADGJ".ToCharArray, p.SourceSet)

        p.CreateSourceSet(CharacterPlugin.ansi, 2)
        Assert.Equal(SourceSetType.ANSI, p.DerivedFrom)
        ' Asking for more entries than the table holds throws.
        Assert.Throws(Of ArgumentException)(Sub() p.CreateSourceSet(New Byte() {65, 66}, 3))
    End Sub
End Class
