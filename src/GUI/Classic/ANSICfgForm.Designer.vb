Namespace GUI.Classic
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ANSICfgForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ANSICfgForm))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grp16bg = New System.Windows.Forms.GroupBox
        Me.cmb16bg3 = New System.Windows.Forms.ComboBox
        Me.cmb16bg2 = New System.Windows.Forms.ComboBox
        Me.cmb16bg7 = New System.Windows.Forms.ComboBox
        Me.cmb16bg6 = New System.Windows.Forms.ComboBox
        Me.cmb16bg5 = New System.Windows.Forms.ComboBox
        Me.cmb16bg4 = New System.Windows.Forms.ComboBox
        Me.cmb16bg0 = New System.Windows.Forms.ComboBox
        Me.cmb16bg1 = New System.Windows.Forms.ComboBox
        Me.grp16fg = New System.Windows.Forms.GroupBox
        Me.cmb16fg3 = New System.Windows.Forms.ComboBox
        Me.cmb16fg2 = New System.Windows.Forms.ComboBox
        Me.cmb16fg7 = New System.Windows.Forms.ComboBox
        Me.cmb16fg6 = New System.Windows.Forms.ComboBox
        Me.cmb16fg5 = New System.Windows.Forms.ComboBox
        Me.cmb16fg4 = New System.Windows.Forms.ComboBox
        Me.cmb16fg0 = New System.Windows.Forms.ComboBox
        Me.cmb16fg1 = New System.Windows.Forms.ComboBox
        Me.cmb16fg9 = New System.Windows.Forms.ComboBox
        Me.cmb16fg8 = New System.Windows.Forms.ComboBox
        Me.cmb16fgb = New System.Windows.Forms.ComboBox
        Me.cmb16fga = New System.Windows.Forms.ComboBox
        Me.cmb16fgf = New System.Windows.Forms.ComboBox
        Me.cmb16fge = New System.Windows.Forms.ComboBox
        Me.cmb16fgd = New System.Windows.Forms.ComboBox
        Me.cmb16fgc = New System.Windows.Forms.ComboBox
        Me.grp16bg.SuspendLayout()
        Me.grp16fg.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(88, 180)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 24
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(169, 180)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 25
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'grp16bg
        '
        Me.grp16bg.Controls.Add(Me.cmb16bg3)
        Me.grp16bg.Controls.Add(Me.cmb16bg2)
        Me.grp16bg.Controls.Add(Me.cmb16bg7)
        Me.grp16bg.Controls.Add(Me.cmb16bg6)
        Me.grp16bg.Controls.Add(Me.cmb16bg5)
        Me.grp16bg.Controls.Add(Me.cmb16bg4)
        Me.grp16bg.Controls.Add(Me.cmb16bg0)
        Me.grp16bg.Controls.Add(Me.cmb16bg1)
        Me.grp16bg.Location = New System.Drawing.Point(198, 12)
        Me.grp16bg.Name = "grp16bg"
        Me.grp16bg.Size = New System.Drawing.Size(118, 144)
        Me.grp16bg.TabIndex = 1
        Me.grp16bg.TabStop = False
        Me.grp16bg.Text = "16 background colors"
        '
        'cmb16bg3
        '
        Me.cmb16bg3.FormattingEnabled = True
        Me.cmb16bg3.Location = New System.Drawing.Point(48, 64)
        Me.cmb16bg3.Name = "cmb16bg3"
        Me.cmb16bg3.Size = New System.Drawing.Size(39, 21)
        Me.cmb16bg3.TabIndex = 4
        '
        'cmb16bg2
        '
        Me.cmb16bg2.FormattingEnabled = True
        Me.cmb16bg2.Location = New System.Drawing.Point(48, 40)
        Me.cmb16bg2.Name = "cmb16bg2"
        Me.cmb16bg2.Size = New System.Drawing.Size(39, 21)
        Me.cmb16bg2.TabIndex = 3
        '
        'cmb16bg7
        '
        Me.cmb16bg7.FormattingEnabled = True
        Me.cmb16bg7.Location = New System.Drawing.Point(48, 112)
        Me.cmb16bg7.Name = "cmb16bg7"
        Me.cmb16bg7.Size = New System.Drawing.Size(39, 21)
        Me.cmb16bg7.TabIndex = 8
        '
        'cmb16bg6
        '
        Me.cmb16bg6.FormattingEnabled = True
        Me.cmb16bg6.Location = New System.Drawing.Point(48, 88)
        Me.cmb16bg6.Name = "cmb16bg6"
        Me.cmb16bg6.Size = New System.Drawing.Size(39, 21)
        Me.cmb16bg6.TabIndex = 7
        '
        'cmb16bg5
        '
        Me.cmb16bg5.FormattingEnabled = True
        Me.cmb16bg5.Location = New System.Drawing.Point(3, 112)
        Me.cmb16bg5.Name = "cmb16bg5"
        Me.cmb16bg5.Size = New System.Drawing.Size(39, 21)
        Me.cmb16bg5.TabIndex = 6
        '
        'cmb16bg4
        '
        Me.cmb16bg4.FormattingEnabled = True
        Me.cmb16bg4.Location = New System.Drawing.Point(3, 88)
        Me.cmb16bg4.Name = "cmb16bg4"
        Me.cmb16bg4.Size = New System.Drawing.Size(39, 21)
        Me.cmb16bg4.TabIndex = 5
        '
        'cmb16bg0
        '
        Me.cmb16bg0.FormattingEnabled = True
        Me.cmb16bg0.Location = New System.Drawing.Point(3, 16)
        Me.cmb16bg0.Name = "cmb16bg0"
        Me.cmb16bg0.Size = New System.Drawing.Size(39, 21)
        Me.cmb16bg0.TabIndex = 0
        '
        'cmb16bg1
        '
        Me.cmb16bg1.FormattingEnabled = True
        Me.cmb16bg1.Location = New System.Drawing.Point(3, 40)
        Me.cmb16bg1.Name = "cmb16bg1"
        Me.cmb16bg1.Size = New System.Drawing.Size(39, 21)
        Me.cmb16bg1.TabIndex = 1
        '
        'grp16fg
        '
        Me.grp16fg.Controls.Add(Me.cmb16fg3)
        Me.grp16fg.Controls.Add(Me.cmb16fg2)
        Me.grp16fg.Controls.Add(Me.cmb16fg7)
        Me.grp16fg.Controls.Add(Me.cmb16fg6)
        Me.grp16fg.Controls.Add(Me.cmb16fg5)
        Me.grp16fg.Controls.Add(Me.cmb16fg4)
        Me.grp16fg.Controls.Add(Me.cmb16fg0)
        Me.grp16fg.Controls.Add(Me.cmb16fg1)
        Me.grp16fg.Controls.Add(Me.cmb16fg9)
        Me.grp16fg.Controls.Add(Me.cmb16fg8)
        Me.grp16fg.Controls.Add(Me.cmb16fgb)
        Me.grp16fg.Controls.Add(Me.cmb16fga)
        Me.grp16fg.Controls.Add(Me.cmb16fgf)
        Me.grp16fg.Controls.Add(Me.cmb16fge)
        Me.grp16fg.Controls.Add(Me.cmb16fgd)
        Me.grp16fg.Controls.Add(Me.cmb16fgc)
        Me.grp16fg.Location = New System.Drawing.Point(12, 12)
        Me.grp16fg.Name = "grp16fg"
        Me.grp16fg.Size = New System.Drawing.Size(180, 144)
        Me.grp16fg.TabIndex = 0
        Me.grp16fg.TabStop = False
        Me.grp16fg.Text = "16 foreground colors"
        '
        'cmb16fg3
        '
        Me.cmb16fg3.FormattingEnabled = True
        Me.cmb16fg3.Location = New System.Drawing.Point(3, 64)
        Me.cmb16fg3.Name = "cmb16fg3"
        Me.cmb16fg3.Size = New System.Drawing.Size(39, 21)
        Me.cmb16fg3.TabIndex = 3
        '
        'cmb16fg2
        '
        Me.cmb16fg2.FormattingEnabled = True
        Me.cmb16fg2.Location = New System.Drawing.Point(3, 40)
        Me.cmb16fg2.Name = "cmb16fg2"
        Me.cmb16fg2.Size = New System.Drawing.Size(39, 21)
        Me.cmb16fg2.TabIndex = 2
        '
        'cmb16fg7
        '
        Me.cmb16fg7.FormattingEnabled = True
        Me.cmb16fg7.Location = New System.Drawing.Point(3, 112)
        Me.cmb16fg7.Name = "cmb16fg7"
        Me.cmb16fg7.Size = New System.Drawing.Size(39, 21)
        Me.cmb16fg7.TabIndex = 7
        '
        'cmb16fg6
        '
        Me.cmb16fg6.FormattingEnabled = True
        Me.cmb16fg6.Location = New System.Drawing.Point(3, 88)
        Me.cmb16fg6.Name = "cmb16fg6"
        Me.cmb16fg6.Size = New System.Drawing.Size(39, 21)
        Me.cmb16fg6.TabIndex = 6
        '
        'cmb16fg5
        '
        Me.cmb16fg5.FormattingEnabled = True
        Me.cmb16fg5.Location = New System.Drawing.Point(48, 112)
        Me.cmb16fg5.Name = "cmb16fg5"
        Me.cmb16fg5.Size = New System.Drawing.Size(39, 21)
        Me.cmb16fg5.TabIndex = 15
        '
        'cmb16fg4
        '
        Me.cmb16fg4.FormattingEnabled = True
        Me.cmb16fg4.Location = New System.Drawing.Point(48, 88)
        Me.cmb16fg4.Name = "cmb16fg4"
        Me.cmb16fg4.Size = New System.Drawing.Size(39, 21)
        Me.cmb16fg4.TabIndex = 14
        '
        'cmb16fg0
        '
        Me.cmb16fg0.FormattingEnabled = True
        Me.cmb16fg0.Location = New System.Drawing.Point(48, 16)
        Me.cmb16fg0.Name = "cmb16fg0"
        Me.cmb16fg0.Size = New System.Drawing.Size(39, 21)
        Me.cmb16fg0.TabIndex = 8
        '
        'cmb16fg1
        '
        Me.cmb16fg1.FormattingEnabled = True
        Me.cmb16fg1.Location = New System.Drawing.Point(48, 40)
        Me.cmb16fg1.Name = "cmb16fg1"
        Me.cmb16fg1.Size = New System.Drawing.Size(39, 21)
        Me.cmb16fg1.TabIndex = 9
        '
        'cmb16fg9
        '
        Me.cmb16fg9.FormattingEnabled = True
        Me.cmb16fg9.Location = New System.Drawing.Point(93, 64)
        Me.cmb16fg9.Name = "cmb16fg9"
        Me.cmb16fg9.Size = New System.Drawing.Size(39, 21)
        Me.cmb16fg9.TabIndex = 19
        '
        'cmb16fg8
        '
        Me.cmb16fg8.FormattingEnabled = True
        Me.cmb16fg8.Location = New System.Drawing.Point(93, 40)
        Me.cmb16fg8.Name = "cmb16fg8"
        Me.cmb16fg8.Size = New System.Drawing.Size(39, 21)
        Me.cmb16fg8.TabIndex = 18
        '
        'cmb16fgb
        '
        Me.cmb16fgb.FormattingEnabled = True
        Me.cmb16fgb.Location = New System.Drawing.Point(93, 112)
        Me.cmb16fgb.Name = "cmb16fgb"
        Me.cmb16fgb.Size = New System.Drawing.Size(39, 21)
        Me.cmb16fgb.TabIndex = 23
        '
        'cmb16fga
        '
        Me.cmb16fga.FormattingEnabled = True
        Me.cmb16fga.Location = New System.Drawing.Point(93, 88)
        Me.cmb16fga.Name = "cmb16fga"
        Me.cmb16fga.Size = New System.Drawing.Size(39, 21)
        Me.cmb16fga.TabIndex = 22
        '
        'cmb16fgf
        '
        Me.cmb16fgf.FormattingEnabled = True
        Me.cmb16fgf.Location = New System.Drawing.Point(48, 64)
        Me.cmb16fgf.Name = "cmb16fgf"
        Me.cmb16fgf.Size = New System.Drawing.Size(39, 21)
        Me.cmb16fgf.TabIndex = 11
        '
        'cmb16fge
        '
        Me.cmb16fge.FormattingEnabled = True
        Me.cmb16fge.Location = New System.Drawing.Point(93, 16)
        Me.cmb16fge.Name = "cmb16fge"
        Me.cmb16fge.Size = New System.Drawing.Size(39, 21)
        Me.cmb16fge.TabIndex = 16
        '
        'cmb16fgd
        '
        Me.cmb16fgd.FormattingEnabled = True
        Me.cmb16fgd.Location = New System.Drawing.Point(3, 16)
        Me.cmb16fgd.Name = "cmb16fgd"
        Me.cmb16fgd.Size = New System.Drawing.Size(39, 21)
        Me.cmb16fgd.TabIndex = 0
        '
        'cmb16fgc
        '
        Me.cmb16fgc.FormattingEnabled = True
        Me.cmb16fgc.Location = New System.Drawing.Point(138, 16)
        Me.cmb16fgc.Name = "cmb16fgc"
        Me.cmb16fgc.Size = New System.Drawing.Size(39, 21)
        Me.cmb16fgc.TabIndex = 1
        '
        'ANSICfgForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(327, 215)
        Me.Controls.Add(Me.grp16fg)
        Me.Controls.Add(Me.grp16bg)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ANSICfgForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "ANSI options"
        Me.grp16bg.ResumeLayout(False)
        Me.grp16fg.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents btnOK As System.Windows.Forms.Button
    Private WithEvents btnCancel As System.Windows.Forms.Button
    Private WithEvents grp16bg As System.Windows.Forms.GroupBox
    Private WithEvents grp16fg As System.Windows.Forms.GroupBox
    Private WithEvents cmb16fg3 As System.Windows.Forms.ComboBox
    Private WithEvents cmb16fg2 As System.Windows.Forms.ComboBox
    Private WithEvents cmb16fg7 As System.Windows.Forms.ComboBox
    Private WithEvents cmb16fg6 As System.Windows.Forms.ComboBox
    Private WithEvents cmb16fg5 As System.Windows.Forms.ComboBox
    Private WithEvents cmb16fg4 As System.Windows.Forms.ComboBox
    Private WithEvents cmb16fg0 As System.Windows.Forms.ComboBox
    Private WithEvents cmb16fg1 As System.Windows.Forms.ComboBox
    Private WithEvents cmb16fg9 As System.Windows.Forms.ComboBox
    Private WithEvents cmb16fg8 As System.Windows.Forms.ComboBox
    Private WithEvents cmb16fgb As System.Windows.Forms.ComboBox
    Private WithEvents cmb16fga As System.Windows.Forms.ComboBox
    Private WithEvents cmb16fgf As System.Windows.Forms.ComboBox
    Private WithEvents cmb16fge As System.Windows.Forms.ComboBox
    Private WithEvents cmb16fgd As System.Windows.Forms.ComboBox
    Private WithEvents cmb16fgc As System.Windows.Forms.ComboBox
    Private WithEvents cmb16bg3 As System.Windows.Forms.ComboBox
    Private WithEvents cmb16bg2 As System.Windows.Forms.ComboBox
    Private WithEvents cmb16bg7 As System.Windows.Forms.ComboBox
    Private WithEvents cmb16bg6 As System.Windows.Forms.ComboBox
    Private WithEvents cmb16bg5 As System.Windows.Forms.ComboBox
    Private WithEvents cmb16bg4 As System.Windows.Forms.ComboBox
    Private WithEvents cmb16bg0 As System.Windows.Forms.ComboBox
    Private WithEvents cmb16bg1 As System.Windows.Forms.ComboBox
End Class
End Namespace
