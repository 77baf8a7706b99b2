' Adds strong typing to IVCollectionBase for one generated table, row and table adapter type. The
' constructor creates fresh adapter and table instances and hands them to the base, and the
' Shadows members expose them under their concrete types. Row accessors delegate to the base and
' cast the result to RowType, so the base stores and finds rows while this layer only narrows
' their type.
Imports System.ComponentModel
Imports BriroZo.DAL.Collections
Imports BriroZo.Enums
Imports DorraNex.Common.Enums


Namespace DAL.Collections
    <CLSCompliant(True)> Public MustInherit Class IVTypedCollectionBase(Of TableType As {New, DataTable}, RowType As DataRow, TableAdapterType As {New, Component})
        Inherits IVCollectionBase

#Region " Initialization "

        Public Sub New( _
                       ByVal SingularTypeName As String, _
                       ByVal PluralTypeName As String, _
                       ByVal PossessiveTypeName As String, _
                       ByVal DataTypeName As String)
            ' The New constraints allow creating the adapter and table here, giving each
            ' collection its own adapter and empty table.
            MyBase.New(SingularTypeName, PluralTypeName, PossessiveTypeName, DataTypeName, New TableAdapterType, New TableType)
        End Sub

#End Region

#Region " Properties "

        Public Shadows ReadOnly Property TableAdapter() As TableAdapterType
            <DebuggerHidden()> Get
                Return prop_TableAdapter
            End Get
        End Property

        Public Shadows ReadOnly Property DataTable() As TableType
            <DebuggerHidden()> Get
                ' Returns the field that every load replaces, so callers see the current table
                ' rather than the one made in the constructor.
                Return _DataTable
            End Get
        End Property

        Public Shadows Property CurrentRow() As RowType
            <DebuggerHidden()> Get
                Return MyBase.CurrentRow
            End Get
            <DebuggerHidden()> Set(ByVal value As RowType)
                MyBase.CurrentRow = value
            End Set
        End Property

        Default Public Shadows ReadOnly Property Row(ByVal Index As Integer) As RowType
            <DebuggerHidden()> Get
                Return MyBase.Row(Index)
            End Get
        End Property

        Public Shadows ReadOnly Property Rows() As DataRowCollection
            Get
                Return MyBase.Rows
            End Get
        End Property

#End Region

#Region " Methods (Public General) "

        <DebuggerHidden()> _
        Public Shadows Function CreateNewRow() As RowType
            ' The cast succeeds only when the base hands back a RowType instance; a Nothing result
            ' passes through as Nothing.
            Return CType(MyBase.CreateNewRow(), RowType)
        End Function

        <DebuggerHidden()> Public Shadows Function FindRow(ByVal FieldName As String, ByVal Value As Object) As RowType
            Return CType(MyBase.FindRow(FieldName, Value), RowType)
        End Function

        <DebuggerHidden()> Public Shadows Function GetRowByID(ByVal ID As Integer) As RowType
            Return CType(MyBase.GetRowByID(ID), RowType)
        End Function

        ''' <summary>
        ''' Marked Overridable, so derived collections can extend how a row is added while still
        ''' delegating to the base.
        ''' </summary>
        <DebuggerHidden()> Public Overridable Shadows Sub AddRow(ByVal Value As RowType)
            MyBase.AddRow(Value)
        End Sub

#End Region

    End Class
End Namespace
