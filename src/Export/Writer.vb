' Writes the converted characters as plain text, one line per result row; with addGaps a space
' follows every character, the last in a row included.
Imports System.IO

Imports ImageTyper.Conversion

Namespace Export
    Friend Class Writer
        Public Shared Sub WriteText(ByVal streamW As StreamWriter, ByVal addGaps As Boolean)
            For y As Integer = 0 To Converter.ResultSize.Height - 1
                For x As Integer = 0 To Converter.ResultSize.Width - 1
                    streamW.Write(Converter.Characters(x, y))
                    If addGaps Then streamW.Write(" "c)
                Next
                streamW.WriteLine()
            Next
        End Sub
    End Class
End Namespace
