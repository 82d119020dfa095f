Namespace GUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ANSICfgForm
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.radANSI = New System.Windows.Forms.RadioButton
        Me.radASCII = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.nudSteps = New System.Windows.Forms.NumericUpDown
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.nudSteps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'radANSI
        '
        Me.radANSI.AutoSize = True
        Me.radANSI.Location = New System.Drawing.Point(131, 12)
        Me.radANSI.Name = "radANSI"
        Me.radANSI.Size = New System.Drawing.Size(50, 17)
        Me.radANSI.TabIndex = 0
        Me.radANSI.TabStop = True
        Me.radANSI.Text = "ANSI"
        Me.radANSI.UseVisualStyleBackColor = True
        '
        'radASCII
        '
        Me.radASCII.AutoSize = True
        Me.radASCII.Location = New System.Drawing.Point(73, 12)
        Me.radASCII.Name = "radASCII"
        Me.radASCII.Size = New System.Drawing.Size(52, 17)
        Me.radASCII.TabIndex = 1
        Me.radASCII.TabStop = True
        Me.radASCII.Text = "ASCII"
        Me.radASCII.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Contrast steps:"
        '
        'nudSteps
        '
        Me.nudSteps.Location = New System.Drawing.Point(95, 35)
        Me.nudSteps.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudSteps.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudSteps.Name = "nudSteps"
        Me.nudSteps.Size = New System.Drawing.Size(86, 20)
        Me.nudSteps.TabIndex = 3
        Me.nudSteps.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudSteps.Value = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(107, 74)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Encoding:"
        '
        'ANSICfgForm
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(194, 109)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.nudSteps)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.radASCII)
        Me.Controls.Add(Me.radANSI)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ANSICfgForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANSI/ASCII"
        CType(Me.nudSteps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents radANSI As System.Windows.Forms.RadioButton
    Friend WithEvents radASCII As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudSteps As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
End Namespace
