Namespace GUI
Partial Friend Class ASCIIArtDisplay
    Inherits Control

    Private WithEvents vScroll As VScrollBar
    Private WithEvents hScroll As HScrollBar

    Private Sub InitializeComponent()
        Me.vScroll = New System.Windows.Forms.VScrollBar()
        Me.hScroll = New System.Windows.Forms.HScrollBar()
        Me.SuspendLayout()
        '
        'vScroll
        '
        Me.vScroll.Dock = System.Windows.Forms.DockStyle.Right
        Me.vScroll.LargeChange = 20
        Me.vScroll.Location = New System.Drawing.Point(-17, 0)
        Me.vScroll.Maximum = 200
        Me.vScroll.Name = "vScroll"
        Me.vScroll.Size = New System.Drawing.Size(17, -17)
        Me.vScroll.TabIndex = 0
        '
        'hScroll
        '
        Me.hScroll.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.hScroll.LargeChange = 20
        Me.hScroll.Location = New System.Drawing.Point(0, -17)
        Me.hScroll.Maximum = 200
        Me.hScroll.Name = "hScroll"
        Me.hScroll.Size = New System.Drawing.Size(0, 17)
        Me.hScroll.TabIndex = 1
        '
        'ASCIIArtDisplay
        '
        Me.Controls.Add(Me.vScroll)
        Me.Controls.Add(Me.hScroll)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
