' Fetches one inspection item branch row for a hierarchy level and ID through a shared table
' adapter that is created lazily.
Option Strict Off
Option Explicit On

Imports DorraNex.Residential.DAL.Enums

Partial Public Class InspectionAccess
    
    Shared _ItemBranchTableAdapter As InspectionAccessTableAdapters.InspectionItemBranchTableAdapter
    Public Shared Function GetItemBranch(ByVal Level As HeirarchyLevelEnum, ByVal ID As Integer) As InspectionItemBranchRow
        
        ' Created on the first call and reused by later calls.
        If _ItemBranchTableAdapter Is Nothing Then _ItemBranchTableAdapter = New InspectionAccessTableAdapters.InspectionItemBranchTableAdapter
        
        Dim ItemBranchDataTable As InspectionItemBranchDataTable = _ItemBranchTableAdapter.GetData(Level, ID)
        ' Only an exact single match is returned; two or more rows also yield Nothing.
        If ItemBranchDataTable.Rows.Count = 1 Then Return ItemBranchDataTable.Rows(0)
        
        Return Nothing '<-- If we get here there were no rows
        
    End Function
    
End Class
