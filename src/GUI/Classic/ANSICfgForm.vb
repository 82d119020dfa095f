' Declares the classic settings form; it adds no code here.
Namespace GUI.Classic
Public Class ANSICfgForm

End Class
End Namespace
