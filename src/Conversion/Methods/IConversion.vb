Namespace Conversion.Methods

''' <summary>
''' Base of every method app collects. ConversionList allows one character and one colour method at
''' a time.
''' </summary>
Public Interface IConversion
    ReadOnly Property MethodName() As String
End Interface

Public Interface ICharacterConversion
    Inherits IConversion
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
