' A three-way setting: true, false, or prompt, with False as zero.
Imports System.Runtime.InteropServices
Imports DD_AR = DataDynamics.ActiveReports

<CLSCompliant(True)> _
Public Enum TrueFalsePromptEnum
    [True] = 1
    [False] = 0
    Prompt = 2
End Enum
