' Holds shared program settings stored through an XML-persisted base class. Each accessor passes
' its own MethodBase, from GetCurrentMethod, to the base Value indexer, and the DefaultValue
' attributes declare each property's default.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.ComponentModel

Namespace Options
    Public Class CommonOptions
        Inherits BriroZo.Persistence.XMLPersistedObjectBase

        Public Sub New()
            MyBase.New()
        End Sub

        <DefaultValue("")> _
        Public Property SecurityLicense() As String
            Get
                Return CType(MyBase.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                MyBase.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        <DefaultValue(GetType(Object), "Nothing")> _
        Public Property LastAccessedLibraryName() As String
            Get
                Return CType(MyBase.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal Value As String)
                MyBase.Value(System.Reflection.MethodBase.GetCurrentMethod) = Value
            End Set
        End Property

        <DefaultValue(0)> _
        Public Property DefaultTaxRate() As Decimal
            Get
                ' The stored value is read back as a string and parsed with the current culture,
                ' while the setter hands over the Decimal itself; a Nothing or unparsable string
                ' makes Decimal.Parse throw.
                Return Decimal.Parse(CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String))
            End Get
            Set(ByVal Value As Decimal)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = Value
            End Set
        End Property
    End Class
End Namespace
