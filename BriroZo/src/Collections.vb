''' <summary>
''' Helpers for a Visual Basic Collection. Clear keeps removing item 1 until Count reaches zero, and
''' Exists reports a key as present exactly when indexing by that key does not throw.
''' </summary>
Public Class Collections

	Private Sub New()
	End Sub

#Region "Collections"

    Public Shared Sub Clear(ByVal CX As Microsoft.VisualBasic.Collection)
        Do Until CX.Count = 0
            CX.Remove(1)
        Loop
    End Sub

    Public Shared Function Exists(ByVal cx As Microsoft.VisualBasic.Collection, ByVal Key As String) As Boolean
        Dim tmpObject As Object
        Try
            tmpObject = cx(Key)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

End Class
