Imports System.ComponentModel
Imports BriroZo.Persistence
Imports DorraNex.Common.Invoicing

Namespace Options
Public Class TOCOptions
    Inherits XMLPersistedObjectBase

    <DefaultValue("Table of Contents")> _
     Public Property Title() As String
        Get
            Return GetValueStr()
        End Get
        Set(ByVal Value As String)
            SetValueStr(Value)
        End Set
    End Property

    ''' <summary>
    ''' Stored as a 32-bit integer. The default names the enum member as a string, so renaming
    ''' Component breaks it.
    ''' </summary>
    <DefaultValue(GetType(NarrativesTocDepthEnum), "Component")> _
    Public Property NarrativesTOCDepth() As NarrativesTocDepthEnum
        Get
            Return GetValueI32()
        End Get
        Set(ByVal Value As NarrativesTocDepthEnum)
            SetValueI32(Value)
        End Set
    End Property

End Class
End Namespace
