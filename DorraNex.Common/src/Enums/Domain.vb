' Two domains, Library and Inspection, valued 0 and 1.
Option Strict On
Option Explicit On
Option Infer Off

Namespace Enums
    Public Enum Domain
        Library
        Inspection
    End Enum
End Namespace
