' Turns a block of pixels into one character whose position in a character set follows the block's
' mean brightness. CreateSourceSet builds that set by sampling evenly spaced entries from one of
' the two shared byte tables and decoding each with the system default code page. The constructor
' starts from the full ascii table, and Convert maps mean brightness linearly onto the set, from
' its first entry for black to its last for white.
Imports System.Text
Imports ImageTyper.GUI

Namespace Conversion.Methods
    Public Class CharacterPlugin
        Implements ICharacterConversion
        Implements IMultiPixelConversion(Of Char)
        Implements IConfigurable

        ''' <summary>
        ''' Both tables are used through CreateSourceSet, which decodes selected bytes one at a
        ''' time; comparing the caller's array with these by reference is what sets DerivedFrom.
        ''' </summary>
        Public Shared ReadOnly ascii() As Byte = {77, 35, 78, 72, 64, 75, 127, 87, 66, 69, 82, 68, _
                                                  85, 80, 113, 52, 107, 112, 104, 103, 83, 84, _
                                                  65, 81, 70, 54, 86, 109, 90, 100, 98, 57, _
                                                  88, 89, 121, 71, 36, 76, 97, 119, 106, 102, _
                                                  117, 110, 79, 122, 56, 38, 37, 48, 116, 74, _
                                                  53, 115, 50, 49, 67, 120, 114, 55, 73, 101, _
                                                  118, 51, 61, 108, 43, 42, 93, 91, 125, 123, _
                                                  111, 105, 47, 62, 99, 92, 60, 124, 40, 63, _
                                                  41, 95, 34, 33, 126, 94, 45, 59, 39, 44, _
                                                  46, 58, 96, 32}
        Public Shared ReadOnly ansi() As Byte = {209, 77, 198, 174, 197, 140, 35, 182, 78, 229, _
                                                 165, 195, 202, 167, 72, 64, 75, 227, 201, 203, _
                                                 200, 127, 141, 129, 144, 157, 87, 208, 213, 219, _
                                                 241, 216, 143, 220, 218, 222, 82, 194, 254, 199, _
                                                 190, 142, 217, 138, 169, 69, 66, 68, 221, 192, _
                                                 189, 128, 137, 159, 226, 193, 196, 158, 163, 223, _
                                                 212, 104, 107, 112, 224, 230, 135, 52, 228, 153, _
                                                 225, 80, 253, 181, 85, 188, 251, 103, 113, 252, _
                                                 81, 154, 245, 88, 86, 90, 231, 70, 65, 89, _
                                                 57, 177, 100, 84, 211, 109, 214, 54, 156, 250, _
                                                 98, 83, 249, 36, 210, 234, 206, 71, 240, 106, _
                                                 119, 97, 102, 76, 121, 122, 38, 164, 37, 48, _
                                                 117, 204, 233, 232, 207, 235, 79, 205, 56, 110, _
                                                 50, 170, 248, 115, 53, 67, 131, 134, 74, 244, _
                                                 116, 49, 120, 73, 51, 187, 101, 55, 242, 114, _
                                                 61, 243, 171, 118, 238, 246, 91, 236, 237, 239, _
                                                 179, 43, 108, 93, 162, 42, 215, 47, 176, 111, _
                                                 178, 172, 123, 125, 105, 60, 92, 62, 99, 40, _
                                                 41, 63, 124, 247, 191, 185, 152, 34, 148, 147, _
                                                 151, 175, 184, 166, 132, 95, 33, 126, 150, 161, _
                                                 59, 186, 173, 94, 45, 139, 149, 155, 44, 136, _
                                                 146, 145, 133, 130, 39, 46, 96, 168, 58, 180, _
                                                 183, 32, 160}

        Public Sub New()
            ' A step count equal to the table length makes every index i map to i itself, so the
            ' whole table is taken in order.
            CreateSourceSet(ascii, ascii.Length)
        End Sub

        Public ReadOnly Property Name() As String Implements IConversion.Name
            Get
                Return "ANSI/ASCII"
            End Get
        End Property

        ''' <summary>
        ''' stepCount is a Byte, so at most 255 characters can be chosen; asking for more than the
        ''' source holds throws ArgumentException before any state changes.
        ''' </summary>
        Public Sub CreateSourceSet(ByVal source() As Byte, ByVal stepCount As Byte)
            If stepCount > source.Length Then _
                Throw New ArgumentException("'stepCount' may not be higher than the length of the source array!", "stepCount")

            ' Identity, not content, decides the type: a copy of ascii matches neither branch and
            ' leaves DerivedFrom at its previous value.
            If source Is ascii Then
                sType = SourceSetType.ASCII
            ElseIf source Is ansi Then
                sType = SourceSetType.ANSI
            End If

            ReDim usedSet(stepCount - 1)

            ' Index i*(n-1)/(stepCount-1) spreads the picks from the first byte to the last, and
            ' CInt rounds to nearest: with an 11-byte source and stepCount = 4, i = 1 gives 3.33,
            ' so byte 3, and i = 2 gives 6.67, so byte 7.
            For i As Integer = 0 To stepCount - 1
                '                     into which index?                scale between index ranges...
                usedSet(i) = Encoding.Default.GetChars(source, CInt(i * (source.Length - 1) / (stepCount - 1)), 1)(0)
            Next
        End Sub

        ''' <summary>
        ''' Returns the field's array itself, so changing its elements changes what Convert picks.
        ''' </summary>
        Public ReadOnly Property SourceSet() As Char() Implements ICharacterConversion.SourceSet
            Get
                Return usedSet
            End Get
        End Property

        Public ReadOnly Property DerivedFrom() As SourceSetType Implements ICharacterConversion.DerivedFrom
            Get
                Return sType
            End Get
        End Property

        ''' <summary>
        ''' The form is shown modally with this plugin passed in, and Using disposes it once it
        ''' closes.
        ''' </summary>
        Public Sub ShowCfgGUI() Implements IConfigurable.ShowCfgGUI
            Using f As New ANSICfgForm
                f.ShowDialog(Me)
            End Using
        End Sub

        Public Overrides Function ToString() As String
            Return Name
        End Function

        Public Function Convert(ByVal context As MultiPixelContext) As Char Implements IMultiPixelConversion(Of Char).Convert
            Dim total As Integer = 0
            Dim c As Drawing.Color

            ' For Each over the context makes it read every pixel of its clip before yielding any.
            For Each c In context
                ' Calculate the average between the rgb components.
                total += c.R
                total += c.G
                total += c.B
            Next

            ' total/(PixelCount*3) is the mean channel value from 0 to 255, scaled onto the last
            ' index; / yields a Double and the index conversion rounds to nearest. With 10
            ' characters and four pixels of (128,128,128), total is 1536 and 9*1536/12/255 = 4.52
            ' gives index 5; all black gives 0, all white 9.
            Return usedSet( _
                                       ((usedSet.Length - 1) * total) _
                                       / (context.PixelCount * 3) _
                                       / 255 _
            )
        End Function

        Private usedSet() As Char
        Private sType As SourceSetType
    End Class
End Namespace
