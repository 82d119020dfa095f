Namespace Conversion.Methods

''' <summary>
''' Base of every method app collects. ConversionList allows one character and one colour method at
''' a time.
''' </summary>
Public Interface IConversion
    ReadOnly Property Name() As String
End Interface

''' <summary>
''' The table a character set was sampled from.
''' </summary>
Public Enum SourceSetType
    ASCII
    ANSI
End Enum

Public Interface ICharacterConversion
    Inherits IConversion

    ''' <summary>
    ''' The characters the method picks from.
    ''' </summary>
    ReadOnly Property SourceSet() As Char()
    ReadOnly Property DerivedFrom() As SourceSetType
End Interface

''' <summary>
''' A method with its own settings dialog, opened by MainForm's Configure button.
''' </summary>
Public Interface IConfigurable
    Sub ShowCfgGUI()
End Interface

Public Interface IColorConversion
    Inherits IConversion
End Interface

Public Interface IPixelConversion
    Inherits IConversion
End Interface

Public Interface ISinglePixelConversion
    Inherits IPixelConversion
End Interface

''' <summary>
''' ConversionThread calls only the generic forms, choosing by T being Char or Color.
''' </summary>
Public Interface ISinglePixelConversion(Of T)
    Inherits ISinglePixelConversion

    Function Convert(ByVal c As SinglePixelContext) As T

End Interface


Public Interface IMultiPixelConversion
    Inherits IPixelConversion
End Interface

Public Interface IMultiPixelConversion(Of T)
    Inherits IMultiPixelConversion

    ''' <summary>
    ''' Receives the whole cell rectangle, which is smaller at strip and image edges.
    ''' </summary>
    Function Convert(ByVal c As MultiPixelContext) As T

End Interface
End Namespace
