Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.NodeMoveEnum
Imports BriroZo.Win32API.HelperFunctions
Imports BriroZo.Win32API

Partial Public Class FlexTree
    Inherits C1FlexGrid

#Region " Events "
    Public Class NodeMoveCancelEventArgs
        Inherits NodeMoveEventArgs
        Sub New(ByRef Node As C1.Win.C1FlexGrid.Node, ByRef Direction As C1.Win.C1FlexGrid.NodeMoveEnum)
            MyBase.New(Node, Direction)
            ' Cancel is set to False here, so every new instance starts out not cancelled.
            Cancel = False
        End Sub
    End Class
#End Region
End Class
