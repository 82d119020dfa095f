' Two conversions that ignore the pixel handed to them and return a fixed, user-chosen value: one
' character or one color. Each keeps that value in a field exposed as a property, and ShowCfgGUI
' lets the user change it through a dialog before conversion uses it.
Imports System.Drawing
Imports ImageTyper.GUI

Namespace Conversion.Methods
    ''' <summary>
    ''' Represents an IConversion which converts a single pixel into a single character.
    ''' </summary>
    Public Class SingleCharPlugin
        Implements ICharacterConversion
        Implements ISinglePixelConversion(Of Char)
        Implements IConfigurable

        Public Property Chr() As Char
            Get
                Return ch
            End Get
            Set(ByVal value As Char)
                ch = value
            End Set
        End Property

        Public ReadOnly Property Name() As String Implements IConversion.Name
            Get
                Return "Single character"
            End Get
        End Property

        ''' <summary>
        ''' The one character, taken from the ascii table by its dialog.
        ''' </summary>
        Public ReadOnly Property SourceSet() As Char() Implements ICharacterConversion.SourceSet
            Get
                ' A new one-element array is built on each read, so a caller changing it does not
                ' reach ch.
                Return New Char() {ch}
            End Get
        End Property

        Public ReadOnly Property DerivedFrom() As SourceSetType Implements ICharacterConversion.DerivedFrom
            Get
                ' Reported as ASCII whatever character ch holds.
                Return SourceSetType.ASCII
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return Name
        End Function

        ''' <summary>
        ''' Using disposes the form once the modal dialog closes; the plugin itself is passed to it.
        ''' </summary>
        Public Sub ShowCfgGUI() Implements IConfigurable.ShowCfgGUI
            Using f As New SngCharForm
                f.ShowDialog(Me)
            End Using
        End Sub

        Public Function Convert(ByVal context As SinglePixelContext) As Char Implements ISinglePixelConversion(Of Char).Convert
            ' The context is never read, so no source pixel is fetched.
            Return ch
        End Function

        ' The default character is W.
        Private ch As Char = "W"c
    End Class

    Public Class SingleColorPlugin
        Implements IColorConversion
        Implements ISinglePixelConversion(Of Color)
        Implements IConfigurable

        Public Property Color() As Color
            Get
                Return col
            End Get
            Set(ByVal value As Color)
                col = value
            End Set
        End Property

        Public ReadOnly Property Name() As String Implements IConversion.Name
            Get
                Return "Single color"
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return Name
        End Function

        Public Sub ShowCfgGUI() Implements IConfigurable.ShowCfgGUI
            Dim f As New ColorDialog
            f.Color = col
            ' Any result other than OK, such as Cancel, keeps the previous color.
            If f.ShowDialog = Windows.Forms.DialogResult.OK Then col = f.Color
        End Sub

        Public Function Convert(ByVal context As SinglePixelContext) As Color Implements ISinglePixelConversion(Of Color).Convert
            Return col
        End Function

        ' The default color is black.
        Private col As Color = Color.Black
    End Class
End Namespace
