''' <summary>
''' Menu entry built from one data row, tagged with its manager so DeleteGroup can find it.
''' </summary>
Public Class DynamicMenuItem : Inherits ToolStripMenuItem : Implements iDynamicItem

    Private ReadOnly p_Manager As DynamicMenuManager
    Public ReadOnly LockCase As Boolean
    Public ReadOnly MergeKey As String

    Public Sub New(ByVal Row As DynamicMenuData.ItemsRow, ByVal Manager As DynamicMenuManager)
        MyBase.New(Row.Value)
        With Row
            p_Manager = Manager
            LockCase = .LockCase
            MergeKey = .MergeKey
        End With
        AddHandler Click, AddressOf ToolStripItem_Click
    End Sub

    Protected Friend Sub ToolStripItem_Click(ByVal Sender As Object, ByVal E As EventArgs)
        ' Only leaf items raise ItemClick; an item with a submenu just opens it.
        If Me.DropDownItems.Count = 0 Then Manager.OnItemClick(Me)
    End Sub

    Public ReadOnly Property GroupName() As String Implements iDynamicItem.GroupName
        Get
            ' Read from the manager on each call, so it always equals the manager's current group
            ' name.
            Return p_Manager.GroupName
        End Get
    End Property

    Public ReadOnly Property Manager() As DynamicMenuManager Implements iDynamicItem.Manager
        Get
            Return p_Manager
        End Get
    End Property

End Class
