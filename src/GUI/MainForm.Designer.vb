Namespace GUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.tsmFile = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmExport = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmAsImage = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmExUnformatted = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmExUnformattedSpaces = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tsbConvert = New System.Windows.Forms.ToolStripButton
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.tabSource = New System.Windows.Forms.TabPage
        Me.picSource = New System.Windows.Forms.PictureBox
        Me.btnBrowseSource = New System.Windows.Forms.Button
        Me.tabMethods = New System.Windows.Forms.TabPage
        Me.Label5 = New System.Windows.Forms.Label
        Me.nudThreads = New System.Windows.Forms.NumericUpDown
        Me.btnConfig = New System.Windows.Forms.Button
        Me.clstConversions = New System.Windows.Forms.CheckedListBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.nudMerge = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.tabDisplay = New System.Windows.Forms.TabPage
        Me.btnBackColor = New System.Windows.Forms.Button
        Me.btnFont = New System.Windows.Forms.Button
        Me.grpGaps = New System.Windows.Forms.GroupBox
        Me.nudChrHeight = New System.Windows.Forms.NumericUpDown
        Me.nudChrWidth = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Splitter = New System.Windows.Forms.Splitter
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ProgressBar = New System.Windows.Forms.ToolStripProgressBar
        Me.ProgressTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Display = New ImageTyper.GUI.ASCIIArtDisplay
        Me.sourceOpenDlg = New System.Windows.Forms.OpenFileDialog
        Me.saveFileDlg = New System.Windows.Forms.SaveFileDialog
        Me.MainMenu.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.tabSource.SuspendLayout()
        CType(Me.picSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMethods.SuspendLayout()
        CType(Me.nudThreads, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMerge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDisplay.SuspendLayout()
        Me.grpGaps.SuspendLayout()
        CType(Me.nudChrHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudChrWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmFile, Me.tsmInfo})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MainMenu.Size = New System.Drawing.Size(751, 24)
        Me.MainMenu.TabIndex = 0
        Me.MainMenu.Text = "MenuStrip1"
        '
        'tsmFile
        '
        Me.tsmFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmExport})
        Me.tsmFile.Name = "tsmFile"
        Me.tsmFile.Size = New System.Drawing.Size(35, 20)
        Me.tsmFile.Text = "File"
        '
        'tsmExport
        '
        Me.tsmExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAsImage, Me.tsmExUnformatted, Me.tsmExUnformattedSpaces})
        Me.tsmExport.Enabled = False
        Me.tsmExport.Name = "tsmExport"
        Me.tsmExport.Size = New System.Drawing.Size(152, 22)
        Me.tsmExport.Text = "Export..."
        '
        'tsmAsImage
        '
        Me.tsmAsImage.Image = My.Resources.Resources.image
        Me.tsmAsImage.Name = "tsmAsImage"
        Me.tsmAsImage.Size = New System.Drawing.Size(183, 22)
        Me.tsmAsImage.Text = "Image file"
        '
        'tsmExUnformatted
        '
        Me.tsmExUnformatted.Image = My.Resources.Resources.page_white_text
        Me.tsmExUnformatted.Name = "tsmExUnformatted"
        Me.tsmExUnformatted.Size = New System.Drawing.Size(183, 22)
        Me.tsmExUnformatted.Text = "Text file"
        '
        'tsmExUnformattedSpaces
        '
        Me.tsmExUnformattedSpaces.Image = My.Resources.Resources.page_white_text
        Me.tsmExUnformattedSpaces.Name = "tsmExUnformattedSpaces"
        Me.tsmExUnformattedSpaces.Size = New System.Drawing.Size(183, 22)
        Me.tsmExUnformattedSpaces.Text = "Text file with spaces"
        '
        'tsmInfo
        '
        Me.tsmInfo.Name = "tsmInfo"
        Me.tsmInfo.Size = New System.Drawing.Size(39, 20)
        Me.tsmInfo.Text = "Info"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbConvert})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(751, 25)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbConvert
        '
        Me.tsbConvert.Image = My.Resources.Resources.control_play_blue
        Me.tsbConvert.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbConvert.Name = "tsbConvert"
        Me.tsbConvert.Size = New System.Drawing.Size(66, 22)
        Me.tsbConvert.Text = "Convert"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.tabSource)
        Me.TabControl.Controls.Add(Me.tabMethods)
        Me.TabControl.Controls.Add(Me.tabDisplay)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Left
        Me.TabControl.Location = New System.Drawing.Point(0, 49)
        Me.TabControl.MinimumSize = New System.Drawing.Size(191, 245)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(191, 438)
        Me.TabControl.TabIndex = 5
        '
        'tabSource
        '
        Me.tabSource.Controls.Add(Me.picSource)
        Me.tabSource.Controls.Add(Me.btnBrowseSource)
        Me.tabSource.Location = New System.Drawing.Point(4, 22)
        Me.tabSource.Name = "tabSource"
        Me.tabSource.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSource.Size = New System.Drawing.Size(183, 412)
        Me.tabSource.TabIndex = 1
        Me.tabSource.Text = "Source image"
        Me.tabSource.UseVisualStyleBackColor = True
        '
        'picSource
        '
        Me.picSource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.picSource.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picSource.Location = New System.Drawing.Point(6, 6)
        Me.picSource.Name = "picSource"
        Me.picSource.Size = New System.Drawing.Size(171, 351)
        Me.picSource.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSource.TabIndex = 0
        Me.picSource.TabStop = False
        '
        'btnBrowseSource
        '
        Me.btnBrowseSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseSource.Image = My.Resources.Resources.folder_image
        Me.btnBrowseSource.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBrowseSource.Location = New System.Drawing.Point(102, 363)
        Me.btnBrowseSource.Name = "btnBrowseSource"
        Me.btnBrowseSource.Size = New System.Drawing.Size(75, 43)
        Me.btnBrowseSource.TabIndex = 1
        Me.btnBrowseSource.Text = "Change..."
        Me.btnBrowseSource.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBrowseSource.UseVisualStyleBackColor = True
        '
        'tabMethods
        '
        Me.tabMethods.Controls.Add(Me.Label5)
        Me.tabMethods.Controls.Add(Me.nudThreads)
        Me.tabMethods.Controls.Add(Me.btnConfig)
        Me.tabMethods.Controls.Add(Me.clstConversions)
        Me.tabMethods.Controls.Add(Me.Label4)
        Me.tabMethods.Controls.Add(Me.nudMerge)
        Me.tabMethods.Controls.Add(Me.Label1)
        Me.tabMethods.Location = New System.Drawing.Point(4, 22)
        Me.tabMethods.Name = "tabMethods"
        Me.tabMethods.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMethods.Size = New System.Drawing.Size(183, 412)
        Me.tabMethods.TabIndex = 2
        Me.tabMethods.Text = "Conversion"
        Me.tabMethods.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Thread count:"
        '
        'nudThreads
        '
        Me.nudThreads.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudThreads.Location = New System.Drawing.Point(88, 34)
        Me.nudThreads.Maximum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.nudThreads.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudThreads.Name = "nudThreads"
        Me.nudThreads.Size = New System.Drawing.Size(89, 20)
        Me.nudThreads.TabIndex = 8
        Me.nudThreads.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudThreads.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnConfig
        '
        Me.btnConfig.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConfig.Image = My.Resources.Resources.wrench
        Me.btnConfig.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnConfig.Location = New System.Drawing.Point(102, 365)
        Me.btnConfig.Name = "btnConfig"
        Me.btnConfig.Size = New System.Drawing.Size(75, 39)
        Me.btnConfig.TabIndex = 7
        Me.btnConfig.Text = "Configure..."
        Me.btnConfig.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnConfig.UseVisualStyleBackColor = True
        '
        'clstConversions
        '
        Me.clstConversions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clstConversions.FormattingEnabled = True
        Me.clstConversions.Location = New System.Drawing.Point(6, 106)
        Me.clstConversions.Name = "clstConversions"
        Me.clstConversions.Size = New System.Drawing.Size(171, 229)
        Me.clstConversions.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Applied conversions:"
        '
        'nudMerge
        '
        Me.nudMerge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudMerge.Location = New System.Drawing.Point(88, 8)
        Me.nudMerge.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudMerge.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMerge.Name = "nudMerge"
        Me.nudMerge.Size = New System.Drawing.Size(89, 20)
        Me.nudMerge.TabIndex = 3
        Me.nudMerge.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudMerge.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Merge pixels:"
        '
        'tabDisplay
        '
        Me.tabDisplay.Controls.Add(Me.btnBackColor)
        Me.tabDisplay.Controls.Add(Me.btnFont)
        Me.tabDisplay.Controls.Add(Me.grpGaps)
        Me.tabDisplay.Location = New System.Drawing.Point(4, 22)
        Me.tabDisplay.Name = "tabDisplay"
        Me.tabDisplay.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDisplay.Size = New System.Drawing.Size(183, 412)
        Me.tabDisplay.TabIndex = 3
        Me.tabDisplay.Text = "Display"
        Me.tabDisplay.UseVisualStyleBackColor = True
        '
        'btnBackColor
        '
        Me.btnBackColor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBackColor.BackColor = System.Drawing.Color.White
        Me.btnBackColor.Image = My.Resources.Resources.color_wheel
        Me.btnBackColor.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBackColor.Location = New System.Drawing.Point(8, 124)
        Me.btnBackColor.Name = "btnBackColor"
        Me.btnBackColor.Size = New System.Drawing.Size(169, 30)
        Me.btnBackColor.TabIndex = 3
        Me.btnBackColor.Text = "Background color"
        Me.btnBackColor.UseVisualStyleBackColor = False
        '
        'btnFont
        '
        Me.btnFont.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFont.Image = My.Resources.Resources.font
        Me.btnFont.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFont.Location = New System.Drawing.Point(8, 88)
        Me.btnFont.Name = "btnFont"
        Me.btnFont.Size = New System.Drawing.Size(169, 30)
        Me.btnFont.TabIndex = 2
        Me.btnFont.Text = "Font"
        Me.btnFont.UseVisualStyleBackColor = True
        '
        'grpGaps
        '
        Me.grpGaps.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGaps.Controls.Add(Me.nudChrHeight)
        Me.grpGaps.Controls.Add(Me.nudChrWidth)
        Me.grpGaps.Controls.Add(Me.Label3)
        Me.grpGaps.Controls.Add(Me.Label2)
        Me.grpGaps.Location = New System.Drawing.Point(8, 6)
        Me.grpGaps.Name = "grpGaps"
        Me.grpGaps.Size = New System.Drawing.Size(169, 76)
        Me.grpGaps.TabIndex = 1
        Me.grpGaps.TabStop = False
        Me.grpGaps.Text = "Character clip"
        '
        'nudChrHeight
        '
        Me.nudChrHeight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudChrHeight.Location = New System.Drawing.Point(53, 45)
        Me.nudChrHeight.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudChrHeight.Name = "nudChrHeight"
        Me.nudChrHeight.Size = New System.Drawing.Size(110, 20)
        Me.nudChrHeight.TabIndex = 3
        Me.nudChrHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudChrHeight.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'nudChrWidth
        '
        Me.nudChrWidth.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudChrWidth.Location = New System.Drawing.Point(53, 19)
        Me.nudChrWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudChrWidth.Name = "nudChrWidth"
        Me.nudChrWidth.Size = New System.Drawing.Size(110, 20)
        Me.nudChrWidth.TabIndex = 2
        Me.nudChrWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudChrWidth.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Height:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Width:"
        '
        'Splitter
        '
        Me.Splitter.Location = New System.Drawing.Point(191, 49)
        Me.Splitter.Name = "Splitter"
        Me.Splitter.Size = New System.Drawing.Size(5, 438)
        Me.Splitter.TabIndex = 6
        Me.Splitter.TabStop = False
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel, Me.ProgressBar})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 487)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(751, 22)
        Me.StatusStrip.TabIndex = 8
        Me.StatusStrip.Text = "StatusStrip1"
        '
        'StatusLabel
        '
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(38, 17)
        Me.StatusLabel.Text = "Ready"
        '
        'ProgressBar
        '
        Me.ProgressBar.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ProgressBar.AutoSize = False
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(200, 16)
        Me.ProgressBar.Visible = False
        '
        'ProgressTimer
        '
        '
        'Display
        '
        Me.Display.BackColor = System.Drawing.Color.White
        Me.Display.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Display.Location = New System.Drawing.Point(196, 49)
        Me.Display.Name = "Display"
        Me.Display.Size = New System.Drawing.Size(555, 438)
        Me.Display.TabIndex = 7
        Me.Display.Text = "AsciiArtDisplay1"
        '
        'sourceOpenDlg
        '
        Me.sourceOpenDlg.DefaultExt = "png"
        Me.sourceOpenDlg.Filter = "Image files|*.bmp;*.jpg;*.png;*.gif|All files|*.*"
        Me.sourceOpenDlg.Title = "Open source file"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(751, 509)
        Me.Controls.Add(Me.Display)
        Me.Controls.Add(Me.Splitter)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MainMenu)
        Me.Controls.Add(Me.StatusStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(350, 350)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ImageTyper"
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.tabSource.ResumeLayout(False)
        CType(Me.picSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMethods.ResumeLayout(False)
        Me.tabMethods.PerformLayout()
        CType(Me.nudThreads, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMerge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDisplay.ResumeLayout(False)
        Me.grpGaps.ResumeLayout(False)
        Me.grpGaps.PerformLayout()
        CType(Me.nudChrHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudChrWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbConvert As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents tabSource As System.Windows.Forms.TabPage
    Friend WithEvents picSource As System.Windows.Forms.PictureBox
    Friend WithEvents btnBrowseSource As System.Windows.Forms.Button
    Friend WithEvents tabMethods As System.Windows.Forms.TabPage
    Friend WithEvents nudMerge As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tabDisplay As System.Windows.Forms.TabPage
    Friend WithEvents Splitter As System.Windows.Forms.Splitter
    Friend WithEvents grpGaps As System.Windows.Forms.GroupBox
    Friend WithEvents nudChrHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudChrWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnFont As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnConfig As System.Windows.Forms.Button
    Friend WithEvents clstConversions As System.Windows.Forms.CheckedListBox
    Friend WithEvents tsmFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAsImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmExUnformatted As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ProgressTimer As System.Windows.Forms.Timer
    Friend WithEvents btnBackColor As System.Windows.Forms.Button
    Friend WithEvents Display As ImageTyper.GUI.ASCIIArtDisplay
    Friend WithEvents tsmInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmExUnformattedSpaces As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudThreads As System.Windows.Forms.NumericUpDown
    Friend WithEvents sourceOpenDlg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents saveFileDlg As System.Windows.Forms.SaveFileDialog

End Class
End Namespace
