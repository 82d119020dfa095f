Namespace GUI.Classic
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.dlgOpenImage = New System.Windows.Forms.OpenFileDialog
        Me.dlgSaveConversion = New System.Windows.Forms.SaveFileDialog
        Me.pic = New System.Windows.Forms.PictureBox
        Me.prgConverting = New System.Windows.Forms.ProgressBar
        Me.lblResult = New System.Windows.Forms.Label
        Me.lblSource = New System.Windows.Forms.Label
        Me.btnOpenSrc = New System.Windows.Forms.Button
        Me.btnSavePreview = New System.Windows.Forms.Button
        Me.btnSaveResult = New System.Windows.Forms.Button
        Me.btnConvert = New System.Windows.Forms.Button
        Me.panMerge = New System.Windows.Forms.Panel
        Me.numMerge = New System.Windows.Forms.NumericUpDown
        Me.chkMerge = New System.Windows.Forms.CheckBox
        Me.cmbThreads = New System.Windows.Forms.ComboBox
        Me.lblThreads = New System.Windows.Forms.Label
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.dlgSavePreview = New System.Windows.Forms.SaveFileDialog
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.panMain = New System.Windows.Forms.Panel
        Me.panPreview = New System.Windows.Forms.Panel
        Me.panResult = New System.Windows.Forms.Panel
        Me.cmbMethods = New System.Windows.Forms.ComboBox
        Me.tmrThreads = New System.Windows.Forms.Timer
        Me.picContainer = New System.Windows.Forms.Panel
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMerge.SuspendLayout()
        CType(Me.numMerge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu.SuspendLayout()
        Me.panMain.SuspendLayout()
        Me.panPreview.SuspendLayout()
        Me.panResult.SuspendLayout()
        Me.picContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'dlgOpenImage
        '
        '
        'dlgSaveConversion
        '
        '
        'pic
        '
        Me.pic.BackColor = System.Drawing.Color.White
        Me.pic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic.Location = New System.Drawing.Point(3, 3)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(200, 200)
        Me.pic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic.TabIndex = 0
        Me.pic.TabStop = False
        '
        'prgConverting
        '
        Me.prgConverting.Location = New System.Drawing.Point(3, 265)
        Me.prgConverting.Name = "prgConverting"
        Me.prgConverting.Size = New System.Drawing.Size(409, 13)
        Me.prgConverting.Step = 1
        Me.prgConverting.TabIndex = 11
        Me.prgConverting.Visible = False
        '
        'lblResult
        '
        Me.lblResult.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResult.AutoSize = True
        Me.lblResult.Location = New System.Drawing.Point(1, 2)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(42, 13)
        Me.lblResult.TabIndex = 2
        Me.lblResult.Text = "Preview"
        Me.lblResult.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSource
        '
        Me.lblSource.AutoSize = True
        Me.lblSource.Location = New System.Drawing.Point(1, 2)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Size = New System.Drawing.Size(41, 13)
        Me.lblSource.TabIndex = 1
        Me.lblSource.Text = "Source"
        Me.lblSource.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOpenSrc
        '
        Me.btnOpenSrc.Image = CType(resources.GetObject("btnOpenSrc.Image"), System.Drawing.Image)
        Me.btnOpenSrc.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOpenSrc.Location = New System.Drawing.Point(50, 229)
        Me.btnOpenSrc.Name = "btnOpenSrc"
        Me.btnOpenSrc.Size = New System.Drawing.Size(63, 21)
        Me.btnOpenSrc.TabIndex = 8
        Me.btnOpenSrc.Text = "Open"
        Me.btnOpenSrc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpenSrc.UseVisualStyleBackColor = True
        '
        'btnSavePreview
        '
        Me.btnSavePreview.Image = CType(resources.GetObject("btnSavePreview.Image"), System.Drawing.Image)
        Me.btnSavePreview.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSavePreview.Location = New System.Drawing.Point(50, 229)
        Me.btnSavePreview.Name = "btnSavePreview"
        Me.btnSavePreview.Size = New System.Drawing.Size(63, 21)
        Me.btnSavePreview.TabIndex = 8
        Me.btnSavePreview.Text = "Save"
        Me.btnSavePreview.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSavePreview.UseVisualStyleBackColor = True
        '
        'btnSaveResult
        '
        Me.btnSaveResult.Image = CType(resources.GetObject("btnSaveResult.Image"), System.Drawing.Image)
        Me.btnSaveResult.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveResult.Location = New System.Drawing.Point(119, 229)
        Me.btnSaveResult.Name = "btnSaveResult"
        Me.btnSaveResult.Size = New System.Drawing.Size(63, 21)
        Me.btnSaveResult.TabIndex = 12
        Me.btnSaveResult.Text = "Save"
        Me.btnSaveResult.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveResult.UseVisualStyleBackColor = True
        '
        'btnConvert
        '
        Me.btnConvert.BackColor = System.Drawing.SystemColors.Control
        Me.btnConvert.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnConvert.Enabled = False
        Me.btnConvert.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConvert.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnConvert.Location = New System.Drawing.Point(217, 204)
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.Size = New System.Drawing.Size(106, 46)
        Me.btnConvert.TabIndex = 9
        Me.btnConvert.Text = "Start"
        Me.btnConvert.UseCompatibleTextRendering = True
        Me.btnConvert.UseVisualStyleBackColor = False
        '
        'panMerge
        '
        Me.panMerge.Controls.Add(Me.numMerge)
        Me.panMerge.Controls.Add(Me.chkMerge)
        Me.panMerge.Location = New System.Drawing.Point(3, 204)
        Me.panMerge.Name = "panMerge"
        Me.panMerge.Size = New System.Drawing.Size(111, 23)
        Me.panMerge.TabIndex = 17
        '
        'numMerge
        '
        Me.numMerge.DecimalPlaces = 2
        Me.numMerge.Enabled = False
        Me.numMerge.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.numMerge.Location = New System.Drawing.Point(65, 1)
        Me.numMerge.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.numMerge.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.numMerge.Name = "numMerge"
        Me.numMerge.Size = New System.Drawing.Size(42, 20)
        Me.numMerge.TabIndex = 11
        Me.numMerge.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numMerge.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkMerge
        '
        Me.chkMerge.Location = New System.Drawing.Point(1, 0)
        Me.chkMerge.Name = "chkMerge"
        Me.chkMerge.Size = New System.Drawing.Size(110, 24)
        Me.chkMerge.TabIndex = 10
        Me.chkMerge.Text = "Min. quality"
        Me.chkMerge.UseVisualStyleBackColor = True
        '
        'cmbThreads
        '
        Me.cmbThreads.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbThreads.Enabled = False
        Me.cmbThreads.FormattingEnabled = True
        Me.cmbThreads.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "16", "32"})
        Me.cmbThreads.Location = New System.Drawing.Point(320, 204)
        Me.cmbThreads.Name = "cmbThreads"
        Me.cmbThreads.Size = New System.Drawing.Size(57, 21)
        Me.cmbThreads.TabIndex = 18
        '
        'lblThreads
        '
        Me.lblThreads.AutoSize = True
        Me.lblThreads.Enabled = False
        Me.lblThreads.Location = New System.Drawing.Point(289, 208)
        Me.lblThreads.Name = "lblThreads"
        Me.lblThreads.Size = New System.Drawing.Size(30, 13)
        Me.lblThreads.TabIndex = 19
        Me.lblThreads.Text = "Cores"
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuHelp})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(411, 24)
        Me.MainMenu.TabIndex = 14
        '
        'mnuFile
        '
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "File"
        '
        'dlgSavePreview
        '
        '
        'mnuHelp
        '
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "Help"
        '
        'panMain
        '
        Me.panMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panMain.Controls.Add(Me.panPreview)
        Me.panMain.Controls.Add(Me.panResult)
        Me.panMain.Location = New System.Drawing.Point(3, 25)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(410, 227)
        Me.panMain.TabIndex = 16
        '
        'panPreview
        '
        Me.panPreview.Controls.Add(Me.lblResult)
        Me.panPreview.Controls.Add(Me.btnSavePreview)
        Me.panPreview.Location = New System.Drawing.Point(3, 16)
        Me.panPreview.Name = "panPreview"
        Me.panPreview.Size = New System.Drawing.Size(111, 49)
        Me.panPreview.TabIndex = 14
        '
        'panResult
        '
        Me.panResult.Controls.Add(Me.lblSource)
        Me.panResult.Controls.Add(Me.btnOpenSrc)
        Me.panResult.Controls.Add(Me.btnSaveResult)
        Me.panResult.Location = New System.Drawing.Point(169, 16)
        Me.panResult.Name = "panResult"
        Me.panResult.Size = New System.Drawing.Size(185, 257)
        Me.panResult.TabIndex = 13
        '
        'cmbMethods
        '
        Me.cmbMethods.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMethods.FormattingEnabled = True
        Me.cmbMethods.Items.AddRange(New Object() {"Pixel"})
        Me.cmbMethods.Location = New System.Drawing.Point(158, 204)
        Me.cmbMethods.Name = "cmbMethods"
        Me.cmbMethods.Size = New System.Drawing.Size(53, 21)
        Me.cmbMethods.TabIndex = 15
        '
        'tmrThreads
        '
        Me.tmrThreads.Interval = 2000
        '
        'picContainer
        '
        Me.picContainer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.picContainer.AutoScroll = True
        Me.picContainer.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.picContainer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picContainer.Controls.Add(Me.pic)
        Me.picContainer.Location = New System.Drawing.Point(172, 44)
        Me.picContainer.Name = "picContainer"
        Me.picContainer.Size = New System.Drawing.Size(205, 205)
        Me.picContainer.TabIndex = 20
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(411, 255)
        Me.Controls.Add(Me.cmbMethods)
        Me.Controls.Add(Me.lblThreads)
        Me.Controls.Add(Me.cmbThreads)
        Me.Controls.Add(Me.MainMenu)
        Me.Controls.Add(Me.prgConverting)
        Me.Controls.Add(Me.panMerge)
        Me.Controls.Add(Me.btnConvert)
        Me.Controls.Add(Me.picContainer)
        Me.Controls.Add(Me.panMain)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(250, 250)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ImageTyper"
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMerge.ResumeLayout(False)
        CType(Me.numMerge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.panMain.ResumeLayout(False)
        Me.panPreview.ResumeLayout(False)
        Me.panPreview.PerformLayout()
        Me.panResult.ResumeLayout(False)
        Me.panResult.PerformLayout()
        Me.picContainer.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents dlgOpenImage As System.Windows.Forms.OpenFileDialog
    Private WithEvents dlgSaveConversion As System.Windows.Forms.SaveFileDialog
    Private WithEvents lblResult As System.Windows.Forms.Label
    Private WithEvents lblSource As System.Windows.Forms.Label
    Private WithEvents pic As System.Windows.Forms.PictureBox
    Private WithEvents btnOpenSrc As System.Windows.Forms.Button
    Private WithEvents btnSaveResult As System.Windows.Forms.Button
    Private WithEvents prgConverting As System.Windows.Forms.ProgressBar
    Private WithEvents btnConvert As System.Windows.Forms.Button
    Private WithEvents panMerge As System.Windows.Forms.Panel
    Private WithEvents chkMerge As System.Windows.Forms.CheckBox
    Private WithEvents cmbThreads As System.Windows.Forms.ComboBox
    Private WithEvents lblThreads As System.Windows.Forms.Label
    Private WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Private WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents dlgSavePreview As System.Windows.Forms.SaveFileDialog
    Private WithEvents btnSavePreview As System.Windows.Forms.Button
    Private WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents panMain As System.Windows.Forms.Panel
    Private WithEvents panResult As System.Windows.Forms.Panel
    Private WithEvents panPreview As System.Windows.Forms.Panel
    Private WithEvents cmbMethods As System.Windows.Forms.ComboBox
    Private WithEvents numMerge As System.Windows.Forms.NumericUpDown
    Private WithEvents tmrThreads As System.Windows.Forms.Timer
    Private WithEvents picContainer As System.Windows.Forms.Panel

End Class
End Namespace
