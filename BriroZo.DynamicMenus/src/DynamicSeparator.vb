''' <summary>
''' Tagged with its manager so DeleteGroup removes it with the group; the group name is read live
''' from the manager.
''' </summary>
Public Class DynamicSeparator : Inherits ToolStripSeparator : Implements iDynamicItem

    Private ReadOnly p_Manager As DynamicMenuManager

    Public Sub New(ByVal Manager As DynamicMenuManager)
        MyBase.New()
        p_Manager = Manager
    End Sub

    Public ReadOnly Property Manager() As DynamicMenuManager Implements iDynamicItem.Manager
        Get
            Return p_Manager
        End Get
    End Property

    Public ReadOnly Property GroupName() As String Implements iDynamicItem.GroupName
        Get
            Return p_Manager.GroupName
        End Get
    End Property

End Class
