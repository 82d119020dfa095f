' A classic about box that closes itself when OK is clicked.
Namespace GUI.Classic
Public Class AboutForm

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
End Namespace
