' Holds the full report's title, disclaimer text and inline image flag as XML-persisted values
' keyed by each accessor.
Imports System.Reflection.MethodBase
Imports BriroZo.Persistence

Namespace Options
    Public Class FullReportOptions
        Inherits XMLPersistedObjectBase


        <System.ComponentModel.DefaultValue("CONFIDENTIAL INSPECTION REPORT")> _
          Public Property Title() As String
            Get
                Return Me.Value(GetCurrentMethod)
            End Get
            Set(ByVal Value As String)
                Me.Value(GetCurrentMethod()) = Value
            End Set
        End Property

        Public Property Disclaimer() As String
            Get
                ' The default is passed to Value from a resource rather than set by attribute,
                ' because attribute arguments must be constants; the resource is read on every
                ' get.
                Return Me.Value(GetCurrentMethod, My.Resources.RTF_Disclaimer_Full)
            End Get
            Set(ByVal Value As String)
                Me.Value(GetCurrentMethod()) = Value
            End Set
        End Property


        <System.ComponentModel.DefaultValue(True)> _
        Public Property PrintInlineImages() As Boolean
            Get
                ' NarrativeOptions declares its own flag of the same name; each object keeps its
                ' own value.
                Return Me.Value(GetCurrentMethod)
            End Get
            Set(ByVal Value As Boolean)
                Me.Value(GetCurrentMethod) = Value
            End Set
        End Property


    End Class
End Namespace
