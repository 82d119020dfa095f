Namespace GUI
''' <summary>
''' Lets the user choose the character of a SingleCharPlugin from the ascii table. OK and Cancel
''' are the form's accept and cancel buttons; only OK with a chosen character changes it.
''' </summary>
Public Class SngCharForm
    Friend Overloads Sub ShowDialog(ByVal instance As Conversion.Methods.SingleCharPlugin)
        ' DEL (127) is left out: it cannot be seen, and under Mono it blanks the whole list.
        For Each b In Conversion.Methods.CharacterPlugin.ascii
            If Not Char.IsControl(ChrW(b)) Then lstChars.Items.Add(ChrW(b)).Selected = (ChrW(b) = instance.Chr)
        Next

        If MyBase.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso lstChars.SelectedItems.Count > 0 Then
            instance.Chr = lstChars.SelectedItems(0).Text
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
End Namespace
