Option Strict Off
Option Explicit On

Partial Public Class TransportInspectionHistoryDataSet

End Class
