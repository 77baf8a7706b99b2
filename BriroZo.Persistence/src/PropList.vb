' A string-keyed dictionary of property values in which assigning Nothing through the indexer
' removes the entry instead of storing it.
Option Compare Text

Public Class PropList

  Inherits Dictionary(Of String, Object)


  Public Sub New()
    MyBase.New()
  End Sub

  Public Overloads Sub Add(ByVal Item As KeyValuePair(Of String, Object))
    MyBase.Add(Item.Key, Item.Value)
  End Sub

  Public Overloads Sub Remove(ByVal Item As KeyValuePair(Of String, Object))
    MyBase.Remove(Item.Key)
  End Sub

  Default Public Shadows Property Item(ByVal PropertyName As String) As Object
    Get
      ' A missing name throws KeyNotFoundException, as the Dictionary indexer does.
      Return MyBase.Item(PropertyName)
    End Get
    Set(ByVal value As Object)
      ' Because this indexer shadows rather than overrides, code that holds a plain Dictionary
      ' reference bypasses the removal.
      If value Is Nothing Then
        MyBase.Remove(PropertyName)
      Else
        MyBase.Item(PropertyName) = value
      End If
    End Set
  End Property

End Class
