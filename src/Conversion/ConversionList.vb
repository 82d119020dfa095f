' Holds the conversion methods applied in a run, as a list that refuses every change while
' Converter reports a conversion in progress. Reads and enumeration pass straight to the inner
' List and stay open during a run, which the worker threads use when they walk the methods for
' each cell. Add also keeps the list to one character method and one color method; only Add makes
' that check, while Insert and the indexer setter pass items through.
Namespace Conversion
Friend Class ConversionList
    Implements IList(Of Methods.IConversion)

    Private innerList As New List(Of Methods.IConversion)

    ''' <summary>
    ''' Select Case True takes the first matching case, so an item that is both a character and a
    ''' color method is checked only against character methods. The guard runs before the add, so a
    ''' refused item leaves the list unchanged.
    ''' </summary>
    Public Sub Add(ByVal item As Methods.IConversion) Implements System.Collections.Generic.ICollection(Of Methods.IConversion).Add
        If Converter.IsConverting Then Throw New InvalidOperationException("The list of conversion methods may not be changed during conversion!")
        Select Case True
            Case TypeOf item Is Methods.ICharacterConversion
                If containsType(Of Methods.ICharacterConversion)() Then Throw New ArgumentException("The list may not contain two character selection method!")
            Case TypeOf item Is Methods.IColorConversion
                If containsType(Of Methods.IColorConversion)() Then Throw New ArgumentException("The list may not contain two color conversion methods!")
        End Select
        innerList.Add(item)
    End Sub

    ''' <summary>
    ''' A linear scan by runtime type; TypeOf c Is T is true for any object implementing T, derived
    ''' interfaces included.
    ''' </summary>
    Private Function containsType(Of T)() As Boolean
        For Each c In innerList
            If TypeOf c Is T Then Return True
        Next
        Return False
    End Function

    Public Sub Clear() Implements System.Collections.Generic.ICollection(Of Methods.IConversion).Clear
        If Converter.IsConverting Then Throw New InvalidOperationException("The list of conversion methods may not be changed during conversion!")
        innerList.Clear()
    End Sub

    Public Function Contains(ByVal item As Methods.IConversion) As Boolean Implements System.Collections.Generic.ICollection(Of Methods.IConversion).Contains
        Return innerList.Contains(item)
    End Function

    Public Sub CopyTo(ByVal array() As Methods.IConversion, ByVal arrayIndex As Integer) Implements System.Collections.Generic.ICollection(Of Methods.IConversion).CopyTo
        innerList.CopyTo(array, arrayIndex)
    End Sub

    Public ReadOnly Property Count() As Integer Implements System.Collections.Generic.ICollection(Of Methods.IConversion).Count
        Get
            Return innerList.Count
        End Get
    End Property

    ''' <summary>
    ''' Reports read-only exactly while a run is in progress, matching the guards on the changing
    ''' members; outside a run the list can change freely.
    ''' </summary>
    Public ReadOnly Property IsReadOnly() As Boolean Implements System.Collections.Generic.ICollection(Of Methods.IConversion).IsReadOnly
        Get
            Return Converter.IsConverting
        End Get
    End Property

    Public Function Remove(ByVal item As Methods.IConversion) As Boolean Implements System.Collections.Generic.ICollection(Of Methods.IConversion).Remove
        If Converter.IsConverting Then Throw New InvalidOperationException("The list of conversion methods may not be changed during conversion!")
        Return innerList.Remove(item)
    End Function

    ''' <summary>
    ''' Returns the inner List's enumerator, so removing an item during a For Each over this list
    ''' makes the next step of that loop throw InvalidOperationException.
    ''' </summary>
    Public Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Methods.IConversion) Implements System.Collections.Generic.IEnumerable(Of Methods.IConversion).GetEnumerator
        Return innerList.GetEnumerator
    End Function

    Public Function IndexOf(ByVal item As Methods.IConversion) As Integer Implements System.Collections.Generic.IList(Of Methods.IConversion).IndexOf
        Return innerList.IndexOf(item)
    End Function

    Public Sub Insert(ByVal index As Integer, ByVal item As Methods.IConversion) Implements System.Collections.Generic.IList(Of Methods.IConversion).Insert
        If Converter.IsConverting Then Throw New InvalidOperationException("The list of conversion methods may not be changed during conversion!")
        innerList.Insert(index, item)
    End Sub

    Default Public Property Item(ByVal index As Integer) As Methods.IConversion Implements System.Collections.Generic.IList(Of Methods.IConversion).Item
        Get
            Return innerList.Item(index)
        End Get
        Set(ByVal value As Methods.IConversion)
            If Converter.IsConverting Then Throw New InvalidOperationException("The list of conversion methods may not be changed during conversion!")
            innerList.Item(index) = value
        End Set
    End Property

    Public Sub RemoveAt(ByVal index As Integer) Implements System.Collections.Generic.IList(Of Methods.IConversion).RemoveAt
        If Converter.IsConverting Then Throw New InvalidOperationException("The list of conversion methods may not be changed during conversion!")
        innerList.RemoveAt(index)
    End Sub

    ''' <summary>
    ''' Non-generic counterpart required by IEnumerable; it hands out the same inner enumerator.
    ''' </summary>
    Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return innerList.GetEnumerator
    End Function
End Class
End Namespace
