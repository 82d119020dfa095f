Namespace GUI
''' <summary>
''' Layout only. OK and Cancel are the form's accept and cancel buttons.
''' </summary>
Public Class SngCharForm

End Class
End Namespace
