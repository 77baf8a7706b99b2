' Holds print items in a DataTable with typed columns, building each row either from a print
' section alone or from a section plus one of its items. A row with a null PrintOrder is
' available, and giving it an order makes it a selected item; two cached views split the table
' along that line. GetNextPrintOrder supplies the next order in a group for appending.
' SelectionState sums up the Selected flags of the selectable rows. The GetRowType and
' NewRowFromBuilder overrides make every new row a PrintItemsRow, which the typed NewRow overloads
' rely on.
Imports DorraNex.Common.Interfaces


Namespace DAL
Public Class PrintItemsDataTable
    Inherits DataTable

    ' Base Table Columns
    Public ReadOnly DataRowColumn As DataColumn
    Public ReadOnly PrintSectionTypeColumn As DataColumn
    Public ReadOnly DisplayNameColumn As DataColumn
    Public ReadOnly RowTypeColumn As DataColumn

    ' Enhancement columns
    Public ReadOnly DisplayOrderColumn As DataColumn
    Public ReadOnly DisplaySubOrderColumn As DataColumn

    ' Printing
    Public ReadOnly PrintGroupColumn As DataColumn
    Public ReadOnly PrintOrderColumn As DataColumn

    Public Sub New()
        ' Columns.Add returns the created column, which is kept in a read-only field for typed
        ' access.
        Me.DataRowColumn = Me.Columns.Add("DataRow", GetType(DataRow))

        Me.PrintSectionTypeColumn = Me.Columns.Add("PrintSectionType", GetType(Integer))
        Me.DisplayNameColumn = Me.Columns.Add("DisplayName", GetType(String))
        Me.RowTypeColumn = Me.Columns.Add("RowType", GetType(Printing.Enums.PrintItemRowType))

        Me.DisplayOrderColumn = Me.Columns.Add("DisplayOrder", GetType(Integer))
        Me.DisplaySubOrderColumn = Me.Columns.Add("DisplaySubOrder", GetType(Integer))

        Me.PrintGroupColumn = Me.Columns.Add("PrintGroup", GetType(Integer))
        Me.PrintOrderColumn = Me.Columns.Add("PrintOrder", GetType(Integer))

        ' The default view orders rows by section type and then by position within the section,
        ' the same sort that AvailableItems uses.
        Me.DefaultView.Sort = "[DisplayOrder] Asc, [DisplaySubOrder] Asc"
    End Sub

#Region " New Row "
    ''' <summary>
    ''' Builds a row for the section itself but does not add it. PrintOrder is left unset, so once
    ''' added the row shows in AvailableItems. A section whose Expanded has a value becomes a Node
    ''' row; otherwise it becomes a PrintSection row.
    ''' </summary>
    Public Overloads Function NewRow(ByVal PrintSection As PrintsectionsRow) As PrintItemsRow
        Dim Row As PrintItemsRow = DirectCast(Me.NewRow(), PrintItemsRow)

        With Row
            .PrintSection = PrintSection
            .PrintSectionType = PrintSection.Type
            .PrintItem = Nothing

            .DisplayName = PrintSection.DisplayName

            ' Rows sharing a section type sort together, and sub order 0 places the section row
            ' ahead of items with a higher sub order.
            .DisplayOrder = PrintSection.Type
            .DisplaySubOrder = 0

            .PrintGroup = PrintSection.PrintGroup

            .PrintItemRowType = CType(IIf(PrintSection.Expanded.HasValue, _
                                          Printing.Enums.PrintItemRowType.Node, _
                                          Printing.Enums.PrintItemRowType.PrintSection), _
                                      Printing.Enums.PrintItemRowType)
        End With

        Return Row
    End Function

    Public Overloads Function NewRow(ByVal PrintSection As PrintsectionsRow, _
                           ByVal PrintItem As IPrintItem) As PrintItemsRow

        ' The cast succeeds because NewRowFromBuilder creates PrintItemsRow instances.
        Dim ItemRow As PrintItemsRow = DirectCast(Me.NewRow(), PrintItemsRow)

        With ItemRow
            .PrintSection = PrintSection
            .PrintSectionType = PrintSection.Type
            .PrintItem = PrintItem

            .DisplayName = PrintItem.DisplayName

            .DisplayOrder = PrintSection.Type
            .DisplaySubOrder = PrintItem.DisplaySubOrder

            .PrintGroup = PrintSection.PrintGroup

            ' Item rows take their name and sub order from the item, but their sort key and print
            ' group from the section, so they sort with it.
            .PrintItemRowType = Printing.Enums.PrintItemRowType.ChildItem
        End With

        Return ItemRow
    End Function
#End Region
#Region " New Added Row "
    ''' <summary>
    ''' NewRow plus Rows.Add; adding the row makes it visible to whichever view its PrintOrder
    ''' matches.
    ''' </summary>
    Public Function AddRow(ByVal PrintSection As PrintsectionsRow) As PrintItemsRow
        Dim Row As PrintItemsRow = NewRow(PrintSection)
        Me.Rows.Add(Row)
        Return Row
    End Function

    Public Function AddRow(ByVal PrintSection As PrintsectionsRow, _
                           ByVal PrintItem As IPrintItem) As PrintItemsRow
        Dim Row As PrintItemsRow = NewRow(PrintSection, PrintItem)
        Me.Rows.Add(Row)
        Return Row
    End Function
#End Region

    Public Function GetNextPrintOrder(ByVal PrintItem As PrintItemsRow) As Integer
        Return GetNextPrintOrder(PrintItem.PrintGroup)
    End Function
    ''' <summary>
    ''' Returns one more than the highest PrintOrder in the group and ignores rows with no order.
    ''' With orders 1, 2 and 5 it returns 6; with none it returns 1. Gaps are not filled.
    ''' </summary>
    Public Function GetNextPrintOrder(ByVal PrintGroup As Integer) As Integer
        Dim Order As Integer = 0
        Dim Row As PrintItemsRow
        For Each Row In Me.Rows
            If Row.PrintGroup = PrintGroup AndAlso Row.PrintOrder.HasValue Then
                Order = [Math].Max(Order, Row.PrintOrder.Value)
            End If
        Next
        Return Order + 1
    End Function

    ''' <summary>
    ''' SomeSelected equals NoneSelected Or AllSelected (1 Or 2 = 3), so OR-ing one flag per row
    ''' yields it when the rows differ.
    ''' </summary>
    <Flags()> _
    Public Enum SelectionStateEnum
        NoneSelected = 1
        AllSelected = 2
        SomeSelected = 3
    End Enum

    Protected Overrides Function GetRowType() As System.Type
        Return GetType(PrintItemsRow)
    End Function

    Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
        Return New PrintItemsRow(builder)
    End Function

    Public ReadOnly Property AvailableItems() As DataView
        Get
            ' A Static local in an instance property is kept per table instance, so the same
            ' DataView is created once and returned on every call; its filter keeps rows with no
            ' print order.
            Static Val As DataView = New DataView(Me, "[PrintOrder] is NULL", "[DisplayOrder] Asc, [DisplaySubOrder] Asc", DataViewRowState.CurrentRows)
            Return Val
        End Get
    End Property

    Public ReadOnly Property SelectedItems() As DataView
        Get
            ' Also created once per table and sorted by group and then order, which is the order
            ' PrintItemsList indexes and moves rows in.
            Static Val As DataView = New DataView(Me, "[PrintOrder] is not NULL", "[PrintGroup]   Asc, [PrintOrder]      Asc", DataViewRowState.CurrentRows)


            Return Val
        End Get
    End Property

    ' this returns the current state of the selected items,
    '  regardless of what consitutes a check in the interface layer
    Public ReadOnly Property SelectionState() As SelectionStateEnum
        Get
            ' Starts at 0 and ORs in one flag per selectable row. Only selected rows gives
            ' AllSelected (2), only unselected rows gives NoneSelected (1), and a mix gives 3
            ' (SomeSelected). With no selectable rows the result stays 0, which matches no named
            ' member.
            Dim State As SelectionStateEnum = 0
            For Each Row As PrintItemsRow In Me.Rows
                If Row.CanSelect Then
                    If Row.Selected Then
                        State = State Or SelectionStateEnum.AllSelected
                    Else
                        State = State Or SelectionStateEnum.NoneSelected
                    End If
                End If
            Next
            Return State
        End Get
    End Property
End Class
End Namespace
