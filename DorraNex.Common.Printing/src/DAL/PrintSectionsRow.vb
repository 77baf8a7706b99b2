' Typed row for the print sections table, exposing its columns as properties whose setters for
' type, print group and description are limited to this assembly. Expanded is a three-state value
' whose null column is kept apart from True and False, and IsNode is derived from it. The display
' name is not read from the row but looked up through the table's shared GetDisplayName delegate.
Namespace DAL

''' -----------------------------------------------------------------------------
''' Class Name  : DAL.PrintsectionsRow
''' 
''' Description : Represents a row (item) in the "PrintSections" table.
''' </summary>
''' <remarks>
''' </remarks>
''' -----------------------------------------------------------------------------
Public Class PrintsectionsRow
    Inherits DataRow

#Region " Constructor / Destructor "
    Protected Friend Sub New(ByVal Builder As DataRowBuilder)
        MyBase.New(Builder)
    End Sub
#End Region

#Region " Properties "
    ''' <summary>
    ''' Shadows the base Table to return the typed table so the typed columns below resolve.
    ''' </summary>
    Public Shadows ReadOnly Property Table() As PrintSectionsDataTable
        Get
            Return CType(MyBase.Table, PrintSectionsDataTable)
        End Get
    End Property

    Public Property Type() As Integer
        Get
            Return CType(Me(Table.TypeColumn), Integer)
        End Get
        Friend Set(ByVal Value As Integer)
            Me(Table.TypeColumn) = Value
        End Set
    End Property

    ''' <summary>
    ''' Calls the table's shared delegate with this row's type instead of reading a column, so the
    ''' delegate must be assigned first.
    ''' </summary>
    Public ReadOnly Property DisplayName() As String
        Get
            Return PrintSectionsDataTable.GetDisplayName(Type)
        End Get
    End Property

    ''' <summary>
    ''' DBNull maps to Nothing on read and Nothing to DBNull on write, so all three states survive a
    ''' round trip; PrintItemsRow.ShouldRender reads this value for child items.
    ''' </summary>
    Public Property Expanded() As Boolean?
        Get
            If Me(Table.ExpandedColumn) Is DBNull.Value Then
                Return Nothing
            End If

            If Me(Table.ExpandedColumn) Is Nothing Then
                Return Nothing
            Else
                Return CType(Me(Table.ExpandedColumn), Boolean?)
            End If
        End Get
        Set(ByVal Value As Boolean?)
            If Value.HasValue Then
                Me(Table.ExpandedColumn) = Value.Value
            Else
                Me(Table.ExpandedColumn) = DBNull.Value
            End If
        End Set
    End Property

    Public Property PrintGroup() As Integer
        Get
            Return CType(Me(Table.PrintGroupColumn), Integer)
        End Get
        Friend Set(ByVal Value As Integer)
            Me(Table.PrintGroupColumn) = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return CType(Me(Table.DescriptionColumn), String)
        End Get
        Friend Set(ByVal Value As String)
            Me(Table.DescriptionColumn) = Value
        End Set
    End Property

    ''' <summary>
    ''' A section with any Expanded value, True or False, counts as a node; only a null Expanded
    ''' means it is not one.
    ''' </summary>
    Public ReadOnly Property IsNode() As Boolean
        Get
            Return Me.Expanded.HasValue
        End Get
    End Property
#End Region

End Class

End Namespace
