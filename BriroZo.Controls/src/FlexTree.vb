Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.NodeMoveEnum
Imports BriroZo.Win32.HelperFunctions
Imports BriroZo.Win32

''' <summary>
''' C1FlexGrid used as a tree of check boxes: a node's check state is passed down to its children
''' and up to its parents (Grayed when the children differ). A node added with CheckEnum.None has
''' no check box and keeps none. Node images go in the grid's column named "Icon" (ImageCol).
''' </summary>
Partial Public Class FlexTree
    Inherits C1FlexGrid

#Region " Events "
    Public Event BeforeNodeMoved(ByRef sender As Object, ByRef e As NodeMoveCancelEventArgs)
    ''' <summary>
    ''' Raised before ParentNode's check state is set from its children because Node's changed;
    ''' Cancel leaves the parent, and the nodes above it, as they are.
    ''' </summary>
    Public Event BeforeParentCheckUpdated(ByRef sender As Object, ByRef e As NodeCancelEventArgs)

    Public Class NodeCancelEventArgs
        Inherits System.ComponentModel.CancelEventArgs
        Public ReadOnly Node As C1.Win.C1FlexGrid.Node
        Public ReadOnly ParentNode As C1.Win.C1FlexGrid.Node
        Sub New(ByVal Node As C1.Win.C1FlexGrid.Node, ByVal ParentNode As C1.Win.C1FlexGrid.Node)
            Me.Node = Node
            Me.ParentNode = ParentNode
        End Sub
    End Class

    Public Class NodeMoveCancelEventArgs
        Inherits NodeMoveEventArgs
        Sub New(ByRef Node As C1.Win.C1FlexGrid.Node, ByRef Direction As C1.Win.C1FlexGrid.NodeMoveEnum)
            MyBase.New(Node, Direction)
            ' Cancel is set to False here, so every new instance starts out not cancelled.
            Cancel = False
        End Sub
    End Class
#End Region

#Region " Nodes "
    Private _AutoExpandWhenSelected As Boolean = False

    ''' <summary>Expands a node when its row becomes the current row.</summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Property AutoExpandWhenSelected() As Boolean
        Get
            Return _AutoExpandWhenSelected
        End Get
        Set(ByVal Value As Boolean)
            _AutoExpandWhenSelected = Value
        End Set
    End Property

    ''' <summary>Adds a top-level node showing Data.</summary>
    Public Overloads Function AddNode(ByVal Data As Object, ByVal Check As CheckEnum) As Node
        Dim ThisNode As Node = Rows.InsertNode(Rows.Count, 0)
        ThisNode.Data = Data
        ThisNode.Checked = Check
        Return ThisNode
    End Function

    ''' <summary>Adds a node showing Data as the last child of Parent.</summary>
    Public Overloads Function AddNode(ByVal Data As Object, ByVal Parent As Node, ByVal Check As CheckEnum) As Node
        Dim ThisNode As Node = Parent.AddNode(NodeTypeEnum.LastChild, Data)
        ThisNode.Checked = Check
        Return ThisNode
    End Function

    ''' <summary>The data shown by Node.</summary>
    Default Public Overloads Property Item(ByVal Node As Node) As Object
        Get
            Return Node.Data
        End Get
        Set(ByVal Value As Object)
            Node.Data = Value
        End Set
    End Property

    ''' <summary>The data shown in the tree column of row RowIndex.</summary>
    Default Public Overloads Property Item(ByVal RowIndex As Integer) As Object
        Get
            Return Rows(RowIndex).Node.Data
        End Get
        Set(ByVal Value As Object)
            Rows(RowIndex).Node.Data = Value
        End Set
    End Property

    Public Sub SetAllNodesExpandedState(ByVal Expanded As Boolean)
        For Each r As Row In Rows
            If r.IsNode Then r.Node.Expanded = Expanded
        Next
    End Sub

    Public Sub ExpandAll()
        SetAllNodesExpandedState(True)
    End Sub

    Public Sub CollapseAll()
        SetAllNodesExpandedState(False)
    End Sub

    ''' <summary>
    ''' Moves the current row's node, with its children, unless BeforeNodeMoved cancels.
    ''' </summary>
    Public Sub MoveSelectedNode(ByVal Direction As NodeMoveEnum)
        If Row < Rows.Fixed OrElse Row >= Rows.Count Then Exit Sub
        Dim ThisNode As Node = Rows(Row).Node
        If ThisNode Is Nothing Then Exit Sub

        Dim e As New NodeMoveCancelEventArgs(ThisNode, Direction)
        RaiseEvent BeforeNodeMoved(Me, e)
        If e.Cancel Then Exit Sub
        ThisNode.Move(Direction)
    End Sub

    ''' <summary>The column holding the node images: the one named "Icon", or Nothing.</summary>
    Public ReadOnly Property ImageCol() As Column
        Get
            Return Cols("Icon")
        End Get
    End Property

    ''' <summary>Puts Image in the row's ImageCol cell, or on the node itself without an ImageCol.</summary>
    Public Sub SetNodeImage(ByVal RowIndex As Integer, ByVal Image As Image)
        If ImageCol Is Nothing Then
            Rows(RowIndex).Node.Image = Image
        Else
            SetCellImage(RowIndex, ImageCol.Index, Image)
        End If
    End Sub

    Private Sub FlexTree_AfterRowColChange(ByVal sender As Object, ByVal e As RangeEventArgs) Handles Me.AfterRowColChange
        If Not _AutoExpandWhenSelected OrElse Row < 0 OrElse Row >= Rows.Count Then Exit Sub
        If Rows(Row).IsNode Then Rows(Row).Node.Expanded = True
    End Sub
#End Region

#Region " Check states "
    ''' <summary>
    ''' Setting a node's state gives it to every node below it that has a check box, then updates
    ''' the parents from their children.
    ''' </summary>
    Public Property CheckState(ByVal Node As Node) As CheckEnum
        Get
            Return Node.Checked
        End Get
        Set(ByVal Value As CheckEnum)
            SetSubtreeCheckState(Node, Value)
            UpdateCheckStateByChildren(Node.Parent, Node)
        End Set
    End Property

    Public Sub SetCheckStateForAll(ByVal Value As CheckEnum)
        For Each r As Row In Rows
            If r.IsNode AndAlso r.Node.Checked <> CheckEnum.None Then r.Node.Checked = Value
        Next
    End Sub

    ''' <summary>Sets Parent's check state from its children.</summary>
    Public Sub UpdateCheckStateByChildren(ByVal Parent As Node)
        If Parent Is Nothing Then Exit Sub
        UpdateCheckStateByChildren(Parent, Parent.GetNode(NodeTypeEnum.FirstChild))
    End Sub

    ''' <summary>
    ''' Checked when every child with a check box is checked, Unchecked when none is, else Grayed;
    ''' then the same for Parent's parent. A parent without a check box, or without such
    ''' children, is left as it is, and so are the nodes above it.
    ''' </summary>
    Private Sub UpdateCheckStateByChildren(ByVal Parent As Node, ByVal Child As Node)
        If Parent Is Nothing OrElse Child Is Nothing OrElse Parent.Checked = CheckEnum.None Then Exit Sub

        Dim AnyChecked, AnyUnchecked As Boolean
        Dim ThisNode As Node = Parent.GetNode(NodeTypeEnum.FirstChild)
        Do While ThisNode IsNot Nothing
            Select Case ThisNode.Checked
                Case CheckEnum.Checked, CheckEnum.TSChecked : AnyChecked = True
                Case CheckEnum.Unchecked, CheckEnum.TSUnchecked : AnyUnchecked = True
                Case CheckEnum.Grayed, CheckEnum.TSGrayed : AnyChecked = True : AnyUnchecked = True
            End Select
            ThisNode = ThisNode.GetNode(NodeTypeEnum.NextSibling)
        Loop
        If Not (AnyChecked OrElse AnyUnchecked) Then Exit Sub

        Dim e As New NodeCancelEventArgs(Child, Parent)
        RaiseEvent BeforeParentCheckUpdated(Me, e)
        If e.Cancel Then Exit Sub

        If AnyChecked AndAlso AnyUnchecked Then
            Parent.Checked = CheckEnum.Grayed
        ElseIf AnyChecked Then
            Parent.Checked = CheckEnum.Checked
        Else
            Parent.Checked = CheckEnum.Unchecked
        End If
        UpdateCheckStateByChildren(Parent.Parent, Parent)
    End Sub

    ''' <summary>A check box the user toggles passes its state down and up the tree.</summary>
    Private Sub FlexTree_CellChecked(ByVal sender As Object, ByVal e As RowColEventArgs) Handles Me.CellChecked
        If e.Col <> IIf(Tree.Column >= 0, Tree.Column, Cols.Fixed) OrElse Not Rows(e.Row).IsNode Then Exit Sub
        CheckState(Rows(e.Row).Node) = GetCellCheck(e.Row, e.Col)
    End Sub

    Private Sub SetSubtreeCheckState(ByVal Node As Node, ByVal Value As CheckEnum)
        If Node.Checked <> CheckEnum.None Then Node.Checked = Value
        Dim Child As Node = Node.GetNode(NodeTypeEnum.FirstChild)
        Do While Child IsNot Nothing
            SetSubtreeCheckState(Child, Value)
            Child = Child.GetNode(NodeTypeEnum.NextSibling)
        Loop
    End Sub
#End Region
End Class
