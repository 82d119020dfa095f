' Converts one vertical strip of the source on its own thread, cell by cell, into Converter's
' shared result arrays. The shared pixel buffer is filled by ReadBytes before any worker starts
' and dropped by DeleteBytes when the run ends. An instance is built with its strip, started with
' start(), and then either reports to Converter.closeThread or is stopped with Abort and Join.
Imports System.Threading
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Namespace Conversion
Public Class ConversionThread
    Private clp As Rectangle
    ''' <summary>
    ''' Pixels of the whole source as 32-bit ARGB, shared by all workers; stride is the byte length
    ''' of one row as LockBits reports it.
    ''' </summary>
    Private Shared bytes() As Byte
    Private Shared stride As Integer
    Private Shared srcWidth As Integer
    Private Shared srcHeight As Integer

    Private workerThread As Thread
    Friend Sub New(ByVal c As Rectangle)

        clp = c
        workerThread = New Thread(AddressOf Me.convert)
        workerThread.Name = "Conversion " & clp.ToString
    End Sub

    ''' <summary>
    ''' The abort lands in convert's Catch before closeThread is reached, so the caller must remove
    ''' this instance from Converter.threads itself.
    ''' </summary>
    Friend Sub Abort()
        workerThread.Abort()
    End Sub

    Friend Sub Join()
        If workerThread.IsAlive Then workerThread.Join()
    End Sub

    Friend Sub start()
        workerThread.Start()
    End Sub

    Friend Shared Sub ReadBytes()
        Dim srcImage As Bitmap = Converter.Source
        srcWidth = srcImage.Width
        srcHeight = srcImage.Height

        ' Locking as Format32bppArgb gives four bytes per pixel, whatever the file's own format.
        Dim srcBD As BitmapData = srcImage.LockBits(New Rectangle(New Point(0, 0), srcImage.Size), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)

        stride = srcBD.Stride

        ReDim bytes(stride * srcHeight - 1)
        Marshal.Copy(srcBD.Scan0, bytes, 0, bytes.Length)

        srcImage.UnlockBits(srcBD)
    End Sub

    Friend Shared Sub DeleteBytes()
        bytes = Nothing
    End Sub

    Friend Function GetPixel(ByVal x As Integer, ByVal y As Integer) As Color
        Dim pos As Integer = (y + x / srcWidth) * stride

        ' A 32bpp ARGB pixel sits in memory as blue, green, red, alpha, so offset 3 is alpha and
        ' offset 0 is blue.
        Return Color.FromArgb(bytes(pos + 3), bytes(pos + 2), bytes(pos + 1), bytes(pos))
    End Function

    Private Sub convert()
        Dim srcY As Integer
        Dim srcX As Integer = clp.X
        Dim cellWidth As Integer
        Dim cellHeight As Integer

        Try

            ' The column range is inclusive and rounded by CInt; the cellWidth test below ends it
            ' once the strip is used up. Example: a strip at 0, 250 wide, root 5, runs columns 0
            ' to 50, and at column 50 srcX is 250, so cellWidth is 0 and the loop exits.
            For resultColumn As Integer = clp.X / Converter.MergeCountRoot To clp.Right / Converter.MergeCountRoot

                ' A strip's last cell is narrower than the root when the strip width is not a
                ' multiple of it.
                cellWidth = Math.Min(Converter.MergeCountRoot, clp.Right - srcX)
                If cellWidth = 0 Then Exit For

                srcY = clp.Y

                For resultRow As Integer = clp.Y / Converter.MergeCountRoot To clp.Bottom / Converter.MergeCountRoot

                    cellHeight = Math.Min(Converter.MergeCountRoot, clp.Bottom - srcY)
                    If cellHeight = 0 Then Exit For

                    Dim resultPosition As Point = New Point(resultColumn, resultRow)

                    For Each c In Converter.AppliedConversions
                        Select Case True
                            Case TypeOf c Is Methods.ICharacterConversion
                                Select Case True
                                    ' A multi-pixel method gets the whole cell rectangle, a
                                    ' single-pixel one only the cell's top-left pixel.
                                    Case TypeOf c Is Methods.IMultiPixelConversion(Of Char)
                                        Converter.charResult(resultColumn, resultRow) = DirectCast(c, Methods.IMultiPixelConversion(Of Char)).Convert(New MultiPixelContext(New Rectangle(srcX, srcY, cellWidth, cellHeight), resultPosition, Me))

                                    Case TypeOf c Is Methods.ISinglePixelConversion(Of Char)
                                        Converter.charResult(resultColumn, resultRow) = DirectCast(c, Methods.ISinglePixelConversion(Of Char)).Convert(New SinglePixelContext(New Point(srcX, srcY), resultPosition, Me))
                                End Select
                        End Select

                        ' Kept separate from the character Select, so a method of both kinds
                        ' writes both arrays.
                        Select Case True
                            Case TypeOf c Is Methods.IColorConversion
                                Select Case True
                                    Case TypeOf c Is Methods.IMultiPixelConversion(Of Color)
                                        Converter.colorResult(resultColumn, resultRow) = DirectCast(c, Methods.IMultiPixelConversion(Of Color)).Convert(New MultiPixelContext(New Rectangle(srcX, srcY, cellWidth, cellHeight), resultPosition, Me))

                                    Case TypeOf c Is Methods.ISinglePixelConversion(Of Color)
                                        Converter.colorResult(resultColumn, resultRow) = DirectCast(c, Methods.ISinglePixelConversion(Of Color)).Convert(New SinglePixelContext(New Point(srcX, srcY), resultPosition, Me))
                                End Select
                        End Select
                    Next

                    ' Steps over all cells total about 0.99, so only closeThread sets progress to
                    ' exactly 1. Workers add under the lock, so no step is lost.
                    SyncLock Converter.threads
                        Converter.prg += Converter.prgStep
                    End SyncLock

                    srcY += cellHeight
                Next

                srcX += cellWidth
            Next

            Converter.closeThread(Me)
        Catch x As ThreadAbortException
        End Try
    End Sub

End Class

End Namespace
