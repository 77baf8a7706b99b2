' Declares items backed by a data row, exposing a read-only ID, an editable name and Save.
Namespace Interfaces
    Public Interface IRowBasedItem

        ReadOnly Property ID() As Integer

        ReadOnly Property Row() As System.Data.DataRow

        Property Name() As String
        Function ToString() As String
        Sub Save()


    End Interface
End Namespace
