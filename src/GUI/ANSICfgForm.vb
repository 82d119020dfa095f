' Settings dialog of a CharacterPlugin: the radio button picks the byte table and the numeric
' control the step count, and every change rebuilds the plugin's source set at once.
Namespace GUI
Friend Class ANSICfgForm
    Private m As Conversion.Methods.CharacterPlugin

    Friend Overloads Sub ShowDialog(ByVal instance As Conversion.Methods.CharacterPlugin)
        ' Cleared first, so the change handlers below leave an earlier plugin alone.
        m = Nothing
        nudSteps.Value = instance.SourceSet.Length
        radASCII.Checked = (instance.DerivedFrom = Conversion.Methods.SourceSetType.ASCII)
        m = instance
        MyBase.ShowDialog()
    End Sub

    Private Sub Source_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radASCII.CheckedChanged, nudSteps.ValueChanged
        If m Is Nothing Then Exit Sub

        Dim arr() As Byte = If(radASCII.Checked, Conversion.Methods.CharacterPlugin.ascii, Conversion.Methods.CharacterPlugin.ansi)

        ' Capping the steps at the table's length keeps the count passed to CreateSourceSet within
        ' the table.
        nudSteps.Maximum = arr.Length

        m.CreateSourceSet(arr, CByte(nudSteps.Value))
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
End Namespace
