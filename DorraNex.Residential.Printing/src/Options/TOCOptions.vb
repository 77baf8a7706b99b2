' Holds two table-of-contents settings, a title and a narratives depth, kept in the inherited
' Value store instead of fields; each getter and setter passes its own running method, from
' GetCurrentMethod, as the key.
Imports System.ComponentModel
Imports System.Reflection.MethodBase
Imports BriroZo.Persistence
Imports DorraNex.Common.Invoicing

Namespace Options
Public Class TOCOptions
    Inherits XMLPersistedObjectBase

    <DefaultValue("Table of Contents")> _
     Public Property Title() As String
        Get
            Return Me.Value(GetCurrentMethod)
        End Get
        Set(ByVal Value As String)
            Me.Value(GetCurrentMethod) = Value
        End Set
    End Property

    <DefaultValue(GetType(NarrativesTocDepthEnum), "Component")> _
    Public Property NarrativesTOCDepth() As NarrativesTocDepthEnum
        Get
            Return Me.Value(GetCurrentMethod)
        End Get
        Set(ByVal Value As NarrativesTocDepthEnum)
            Me.Value(GetCurrentMethod) = Value
        End Set
    End Property

End Class
End Namespace
