' Holds shared fields for the assembly: a user-access value starting as Nothing, report session
' info and a connection counter.
Imports DorraNex.Common
Imports DorraNex.Common.Invoicing
Imports DorraNex.Common.Security

Public Module SessionState
    Friend NoAccess As DorraNex.Common.Security.UserAccess = Nothing
    Friend ReportInfo As ReportSessionInfo
    Friend m_ConnectionCount As Integer
End Module
