Imports System.Drawing
Imports System.Threading

Imports ImageTyper.Conversion
Imports ImageTyper.Conversion.Methods

Namespace Export
    ''' <summary>
    ''' Called by Drawer once the buffer is drawn, on the refresh thread.
    ''' </summary>
    Public Delegate Sub RefreshCallback()

    ''' <summary>
    ''' Renders the converted characters and colours into a shared bitmap for preview. All state is
    ''' shared, so there is only one buffer for the whole program.
    ''' </summary>
    Friend Class Drawer
        ''' <summary>
        ''' Callers should check BufferValid first. Moving the window during a conversion triggers a
        ''' repaint, and without a valid buffer that repaint throws here.
        ''' </summary>
        Public Shared Sub Draw(ByVal g As Graphics, ByVal dstRect As Rectangle, ByVal srcRect As Rectangle)
            ' User activity during conversion is rather useless.
            ' This if is for the error which is raised when you
            ' move the main window during converting.
            If buffValid = False Then
                Throw New InvalidOperationException("The buffer image cannot be drawn unless it is valid!")
            End If

            SyncLock buffer
                g.DrawImage(buffer, dstRect, srcRect, GraphicsUnit.Pixel)
            End SyncLock
        End Sub

        ''' <summary>
        ''' Worker thread body. cb arrives as Object because it is passed through Thread.Start. An
        ''' abort lands in the catch below, so buffValid is not set by that run.
        ''' </summary>
        Private Shared Sub refreshBuffer(ByVal cb As Object)
            Thread.CurrentThread.Name = "Buffer refresh"

            Try
                rfsProgress = 0

                ' A zero-sized bitmap cannot be created. In that case progress stays 0, the buffer
                ' stays invalid and the callback is not invoked.
                If ImageSize.IsEmpty Then Return

                ' Read once: a run that starts meanwhile replaces the result and its size, and this
                ' refresh goes on drawing the result it began with.
                Dim cells As Size = Converter.ResultSize
                Dim chars(,) As Char = Converter.Characters, colors(,) As Color = Converter.Colors

                ' Progress share of one cell. For example, an 80x25 result gives 1/2000 = 0.0005
                ' per cell.
                Dim segment As Double = 1 / (cells.Width * cells.Height)

                ' One character cell per result cell. For example, 80 columns of 8 px give a width
                ' of 640. It is filled aside, so Draw keeps showing the previous buffer meanwhile.
                Dim bmp As New Bitmap(ImageSize.Width, ImageSize.Height)

                ' Fill buffer
                Using g As Graphics = Graphics.FromImage(bmp)
                    For x As Integer = 0 To cells.Width - 1
                        For y As Integer = 0 To cells.Height - 1
                            ' Each character is drawn at the top-left of its cell. Glyphs wider
                            ' than charWidth overlap the next cell.
                            Using b As New SolidBrush(colors(x, y))
                                g.DrawString(chars(x, y), f, b, x * charWidth, y * charHeight)
                            End Using
                            rfsProgress += segment
                        Next
                    Next
                End Using

                ' The previous buffer is disposed once a Draw that holds it is done.
                Dim old As Bitmap = buffer
                buffer = bmp
                If old IsNot Nothing Then
                    SyncLock old
                        old.Dispose()
                    End SyncLock
                End If

                ' Set exactly to 1 so that rounding in the summed segments cannot leave it short.
                rfsProgress = 1

                ' Marked valid before the callback runs, so the callback can call Draw.
                buffValid = True
                refreshThread = Nothing

                ' The callback runs on this worker thread, not the UI thread.
                If cb IsNot Nothing AndAlso TypeOf cb Is RefreshCallback Then CType(cb, RefreshCallback).Invoke()
            Catch tae As ThreadAbortException
                ' The buffer is invalid.
            End Try
        End Sub

        ''' <summary>
        ''' Any running refresh is aborted and joined first. That happens even if the call then
        ''' throws because a conversion is running.
        ''' </summary>
        Public Shared Sub BeginRefreshBuffer(ByVal callback As RefreshCallback)
            ' Read once: a refresh clears the field itself when it is done.
            Dim t As Thread = refreshThread
            If t IsNot Nothing Then
                t.Abort()
                t.Join()
                refreshThread = Nothing
            End If

            If Converter.IsConverting Then
                Throw New InvalidOperationException("The buffer image cannot be refreshed during conversion!")
            End If

            refreshThread = New Thread(AddressOf refreshBuffer)
            refreshThread.Start(callback)
        End Sub

        ''' <summary>
        ''' Size of one character cell in pixels. Changing it invalidates the buffer until the next
        ''' refresh.
        ''' </summary>
        Public Shared Property CharRange() As Size
            Get
                Return New Size(charWidth, charHeight)
            End Get
            Set(ByVal value As Size)
                charWidth = value.Width
                charHeight = value.Height
                buffValid = False
            End Set
        End Property

        ''' <summary>
        ''' Changing the font invalidates the buffer until the next refresh.
        ''' </summary>
        Public Shared Property Font() As Font
            Get
                Return f
            End Get
            Set(ByVal value As Font)
                f = value
                buffValid = False
            End Set
        End Property

        ''' <summary>
        ''' Result cells times cell size. For example, 80x25 cells of 8x8 give 640x200.
        ''' </summary>
        Public Shared ReadOnly Property ImageSize() As Size
            Get
                Return New Size(Converter.ResultSize.Width * charWidth, Converter.ResultSize.Height * charHeight)
            End Get
        End Property

        ''' <summary>
        ''' Runs from 0 to 1 during a refresh. It is NaN before the first refresh.
        ''' </summary>
        Public Shared ReadOnly Property RefreshProgress() As Double
            Get
                Return rfsProgress
            End Get
        End Property

        Public Shared ReadOnly Property BufferValid() As Boolean
            Get
                Return buffValid
            End Get
        End Property

        Private Shared f As New Font("Courier New", 8, FontStyle.Regular, GraphicsUnit.Point)
        Private Shared charWidth As Integer = 8, charHeight As Integer = 8
        ' The buffer image will be ready under this ratio.
        Private Shared rfsProgress As Double = Double.NaN
        Private Shared buffValid As Boolean = False
        Private Shared buffer As Bitmap
        Private Shared refreshThread As Thread
    End Class
End Namespace
