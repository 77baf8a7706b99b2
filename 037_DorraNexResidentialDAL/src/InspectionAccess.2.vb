Option Strict Off
Option Explicit On

Partial Public Class InspectionAccess
    
    Partial Public Class InspectionSectionsDataTable
        
    End Class
    
End Class
