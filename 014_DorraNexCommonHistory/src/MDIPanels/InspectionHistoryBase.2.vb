Namespace MDIPanels
Partial Public Class InspectionHistoryBase
    Inherits DorraNex.Common.MDIPanels.MDIPanel

End Class
End Namespace
