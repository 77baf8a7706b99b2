' Static helpers for searching and copying arrays. IndexOfString compares the text of each element
' with a value and returns the first matching index, or -1 if there is none. AddToArray and
' RemoveFromArray build a new array through a List(Of T) when the content changes, and return the
' same instance when it does not. Their option enums decide what a null input or an empty result
' becomes.
Option Compare Text
Namespace Utils
Public NotInheritable Class Arrays

#Region " Constructors "

    Private Sub New()
    End Sub

#End Region

#Region " IndexOfString "

    ' From the old top-level Arrays (out of the build), for DorraNex.Commercial.Desktop's command-line check.
    Public Shared Function IndexOfString(ByVal Array As System.Array, ByVal Value As String) As Integer
        Return IndexOfString(Array, Value, True)
    End Function

    Public Shared Function IndexOfString(ByVal Array As System.Array, ByVal Value As String, ByVal IgnoreCase As Boolean) As Integer
        If IgnoreCase Then
            For Idx As Integer = 0 To Array.Length - 1
                ' Case-insensitive mode compares the lower-cased ToString results, so an element
                ' or Value of Nothing throws here.
                If Array(Idx).ToString.ToLower = Value.ToLower Then Return Idx
            Next
        Else
            For Idx As Integer = 0 To Array.Length - 1
                ' CompareMethod.Binary forces an exact, case-sensitive comparison despite Option
                ' Compare Text.
                If StrComp(CStr(Array(Idx)), Value, CompareMethod.Binary) = 0 Then Return Idx
            Next
        End If
        Return -1
    End Function

#End Region

#Region " AddToArray "

    <DebuggerHidden()> _
    Public Shared Function AddToArray(Of T)(ByVal ItemArray As T(), ByRef Item As T) As T()
        Return AddToArray(Of T)(ItemArray, Item, ItemArrayNullOptions.ThrowException)
    End Function

    <DebuggerHidden()> _
    Public Shared Function AddToArray(Of T)(ByVal ItemArray As T(), ByRef Item As T, ByVal ItemArrayNullOptions As ItemArrayNullOptions) As T()
        Exceptions.CheckForNullArguments(Item, "Item")
        If ItemArray Is Nothing Then
            ' A null array either becomes a one-element array or, by default, causes an exception.
            If ItemArrayNullOptions = ItemArrayNullOptions.CreateNewArray Then
                Return New T() {Item}
            Else
                Throw New NullReferenceException("ItemArray cannot be nothing")
            End If
        End If

        Dim List As New List(Of T)(ItemArray)
        ' Contains uses the default equality for T. If the item is already present, the original
        ' array is returned unchanged, so no duplicate is added.
        If Not List.Contains(Item) Then
            List.Add(Item)
            Return List.ToArray()
        Else
            Return ItemArray
        End If
    End Function

#Region " Helper Enumerations "

    Public Enum ItemArrayNullOptions
        ThrowException
        CreateNewArray
    End Enum

#End Region

#End Region

#Region " RemoveFromArray "

    <DebuggerHidden()> _
    Public Shared Function RemoveFromArray(Of T)(ByVal ItemArray As T(), ByRef Item As T) As T()
        Return RemoveFromArray(Of T)(ItemArray, Item, EmptyArrayOptions.ReturnNothing)
    End Function

    <DebuggerHidden()> _
    Public Shared Function RemoveFromArray(Of T)(ByVal ItemArray As T(), ByRef Item As T, ByVal EmptyArrayOptions As EmptyArrayOptions) As T()
        Exceptions.CheckForNullArguments(Item, "Item")
        If ItemArray Is Nothing Then
            If EmptyArrayOptions = EmptyArrayOptions.ReturnNothing Then
                Return Nothing
            Else
                Throw New NullReferenceException("ItemArray cannot be nothing")
            End If
        End If

        Dim List As New List(Of T)(ItemArray)
        If List.Contains(Item) Then
            ' Remove drops only the first equal element; any further duplicates stay in the
            ' result.
            List.Remove(Item)
            ItemArray = List.ToArray
        End If

        ' Under ReturnNothing an empty result comes back as Nothing. Examples are removing 5 from
        ' {5} or passing an array that was already empty.
        If ItemArray.Length = 0 AndAlso EmptyArrayOptions = EmptyArrayOptions.ReturnNothing Then Return Nothing
        Return ItemArray
    End Function

#Region " Helper Enumerations "

    Public Enum EmptyArrayOptions
        ReturnNothing
        ReturnEmptyArray
    End Enum

#End Region

#End Region

End Class
End Namespace
