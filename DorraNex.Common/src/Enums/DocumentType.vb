' Document kinds numbered from 1; the plural names and SendLetter are aliases sharing those
' values.
Option Strict On
Option Explicit On
Option Infer Off

Namespace Enums
    <System.CLSCompliant(True)> _
    Public Enum DocumentType
        Form = 1
        Contract
        Letter
        Forms = Form
        Contracts = Contract
        Letters = Letter
        SendLetter = Letter
    End Enum

End Namespace
