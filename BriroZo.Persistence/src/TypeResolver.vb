Option Compare Text

''' <summary>
''' Resolves a type name by first calling Type.GetType, then checking a cache, then scanning every
''' loaded assembly case-insensitively. Each hit from the scan is cached under its exact FullName.
''' </summary>
Public Module TypeResolver


  Private ReadOnly KnownTypes As New Dictionary(Of String, Type)

  Public Sub AddKnownType(ByVal KnownType As Type)

    If KnownType Is Nothing Then
      Throw New ArgumentNullException("KnownType")
    ElseIf Not KnownTypes.ContainsKey(KnownType.FullName) Then
      KnownTypes.Add(KnownType.FullName, KnownType)
    End If

  End Sub

  Public Function GetTypeFromName(ByVal TypeName As String) As Type
    GetTypeFromName = Type.GetType(TypeName)
    If GetTypeFromName Is Nothing Then
      ' The cache uses the dictionary's default case-sensitive comparison, so a name in different
      ' casing misses it and repeats the scan.
      If KnownTypes.ContainsKey(TypeName) Then
        GetTypeFromName = KnownTypes(TypeName)
      Else
        For Each Asm As System.Reflection.Assembly In AppDomain.CurrentDomain.GetAssemblies
          GetTypeFromName = Asm.GetType(TypeName, False, True)
          If GetTypeFromName IsNot Nothing Then
            AddKnownType(GetTypeFromName)
            Exit Function
          End If
        Next
        ' Nothing comes back when no loaded assembly has the type.
        GetTypeFromName = Nothing
      End If
    End If
  End Function

End Module
