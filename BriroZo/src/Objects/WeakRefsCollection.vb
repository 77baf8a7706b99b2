Namespace Objects

Public Class WeakRefsCollection

#Region "Objects"

	Public m_cxWeakRefs As New Hashtable

#End Region

#Region "Methods"

	''' <summary>
	''' Keys are lowercased and passed through IO.FixPath, so lookups ignore case. Adding a key that
	''' is already stored throws, even if its target has been collected.
	''' </summary>
	Public Sub HoldReference(ByVal StrongRef As Object, ByVal Key As String)

		' Add the missing weak reference to the cache object
		m_cxWeakRefs.Add(Utils.IO.FixPath(Key.ToLower, True), New WeakReference(StrongRef))

	End Sub

	Public Function GetExistingReference(ByVal Key As String) As Object

		Key = Utils.IO.FixPath(Key.ToLower, True)
		Dim tmpWeakRef As WeakReference = CType(m_cxWeakRefs.Item(Key), WeakReference)
		If tmpWeakRef Is Nothing Then Return Nothing
		If tmpWeakRef.IsAlive Then
			' The target can be collected after IsAlive, so this may still return Nothing.
			Return tmpWeakRef.Target
		Else
			' The referenced object is dead so remove it from the collection and FALL THROUGH
			RemoveReference(Key)
		End If
		Return Nothing

	End Function

	Public Sub RemoveReference(ByVal Key As String)

		' Remove the specified key from the WeakRefsCollection

		m_cxWeakRefs.Remove(Utils.IO.FixPath(Key.ToLower, True))

	End Sub

	Public Function Count() As Integer
		Return m_cxWeakRefs.Count
	End Function

#End Region

End Class

End Namespace
