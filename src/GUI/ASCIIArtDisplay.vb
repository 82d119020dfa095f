' A control that shows the result image held by Export.Drawer, scrolled inside its client area, or
' a status line when there is no valid buffer. Refresh first sets up the scroll bars and then
' repaints. The Paint handler turns each scroll bar's value into a pixel offset into the image.
' Resizing re-runs the scroll bar setup, and moving either bar triggers Refresh.
Namespace GUI
Partial Friend Class ASCIIArtDisplay

    Private hMaxScroll, vMaxScroll As Integer

#Region "Constructor and inits"
    Public Sub New()
        DoubleBuffered = True
        InitializeComponent()
        ' This has to run after InitializeComponent so it reads the designer's Maximum and
        ' LargeChange.
        initScrollBars()
    End Sub
#End Region

    Public Overrides Sub Refresh()
        If InvokeRequired Then
            ' Re-enters Refresh on the UI thread, so the scroll bar setup and the repaint never
            ' run off that thread.
            Invoke(New MethodInvoker(AddressOf Refresh))
        Else
            setupScrollBars()
            MyBase.Refresh()
        End If
    End Sub

    Private Shared Function invert(ByVal c As System.Drawing.Color) As System.Drawing.Color
        ' Alpha stays opaque; a white background gives black text.
        Return System.Drawing.Color.FromArgb(255 - c.R, 255 - c.G, 255 - c.B)
    End Function

#Region "Drawing"
    Private Sub ASCIIArtDisplay_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If Export.Drawer.BufferValid Then     'Result
            ' The part of the image wider than the control is scaled by the scroll fraction. With
            ' an image 1000 wide, a control 400 wide and the bar at its top reachable value, the
            ' offset is 600.
            Dim left As Integer = CInt((Export.Drawer.ImageSize.Width - Width) * hScroll.Value / hMaxScroll) + e.ClipRectangle.Left
            Dim top As Integer = CInt((Export.Drawer.ImageSize.Height - Height) * vScroll.Value / vMaxScroll) + e.ClipRectangle.Top
            Export.Drawer.Draw(e.Graphics, e.ClipRectangle, New System.Drawing.Rectangle(New System.Drawing.Point(left, top), e.ClipRectangle.Size))
        ElseIf Conversion.Converter.IsConverting Then   'Converting
            Using b As New System.Drawing.SolidBrush(invert(BackColor))
                e.Graphics.DrawString("Converting...", Drawing.SystemFonts.DefaultFont, b, 0, 0)
            End Using
        Else            'No result
            Using b As New System.Drawing.SolidBrush(invert(BackColor))
                e.Graphics.DrawString("No result image", Drawing.SystemFonts.DefaultFont, b, 0, 0)
            End Using
        End If
    End Sub
#End Region

    Private Sub initScrollBars()
        ' This is the highest value a user can scroll to. Maximum 100 with LargeChange 10 gives
        ' 91.
        hMaxScroll = hScroll.Maximum - hScroll.LargeChange + 1
        vMaxScroll = vScroll.Maximum - vScroll.LargeChange + 1
    End Sub


    Private Sub setupScrollBars()
        hScroll.Visible = ImageTyper.Export.Drawer.ImageSize.Width > Width
        vScroll.Visible = ImageTyper.Export.Drawer.ImageSize.Height > Height
        ' Resetting a hidden bar to 0 keeps the image offset at 0 along that axis.
        If Not hScroll.Visible Then hScroll.Value = 0
        If Not vScroll.Visible Then vScroll.Value = 0
    End Sub

    Private Sub Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles hScroll.ValueChanged, vScroll.ValueChanged
        Refresh()
    End Sub

    Private Sub ASCIIArtDisplay_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        setupScrollBars()
    End Sub
End Class
End Namespace
