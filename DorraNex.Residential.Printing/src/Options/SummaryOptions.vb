Imports System.ComponentModel
Imports System.Reflection.MethodBase
Imports BriroZo.Persistence
Imports DorraNex.Common.Invoicing

Namespace Options
''' <summary>
''' Report summary settings. Each property reads and writes its value through the
''' XMLPersistedObjectBase accessors.
''' </summary>
Public Class SummaryOptions
    Inherits XMLPersistedObjectBase

    ''' <summary>
    ''' Title's getter passes no fallback to Value, unlike Disclaimer, so this attribute is the only
    ''' default declared for it.
    ''' </summary>
    <DefaultValue("Report Summary")> _
    Public Property Title() As String
        Get
            ' GetCurrentMethod runs inside the accessor, so the getter and the setter each pass
            ' their own accessor's MethodBase, not one shared property object.
            Return Me.Value(GetCurrentMethod)
        End Get
        Set(ByVal Value As String)
            Me.Value(GetCurrentMethod) = Value
        End Set
    End Property

    Public Property Disclaimer() As String
        Get
            ' The resource text goes to GetValueStr instead of a DefaultValue attribute, because
            ' attribute arguments must be constants.
            Return Me.Value(GetCurrentMethod, My.Resources.RTF_Disclaimer_Summary)
        End Get
        Set(ByVal Value As String)
            ' The setter uses the one-argument form, so the resource fallback exists only on the
            ' read side.
            Me.Value(GetCurrentMethod) = Value
        End Set
    End Property

    ''' <summary>
    ''' The three print flags follow Title's pattern and declare True through the attribute rather
    ''' than in the getter call.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True)> _
    Public Property PrintInlineImages() As Boolean
        Get
            Return Me.Value(GetCurrentMethod)
        End Get
        Set(ByVal Value As Boolean)
            Me.Value(GetCurrentMethod) = Value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(True)> _
    Public Property PrintCoverPage() As Boolean
        Get
            Return Me.Value(GetCurrentMethod)
        End Get
        Set(ByVal Value As Boolean)
            Me.Value(GetCurrentMethod) = Value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(True)> _
    Public Property PrintTableOfContents() As Boolean
        Get
            ' Nothing in this class ties one print flag to another, so each is read and stored on
            ' its own.
            Return Me.Value(GetCurrentMethod)
        End Get
        Set(ByVal Value As Boolean)
            Me.Value(GetCurrentMethod) = Value
        End Set
    End Property

End Class
End Namespace
