' Groups the styling of each cover-page element as a nested TextOptions object kept in the same
' XML-persisted settings. Elements come as label and value pairs, such as PreparedForLabel with
' ClientName. No property has a setter, so callers work with the TextOptions instance that Value
' returns for the key taken from the accessor.
Imports System.Reflection.MethodBase
Imports BriroZo.Persistence
Imports BriroZo.ActiveReports.Options

Namespace Options
    Public Class CoverPageOptions
        Inherits XMLPersistedObjectBase

        ''' <summary>
        ''' Passing GetType(TextOptions) tells Value what type of object to supply for this key.
        ''' </summary>
        Public ReadOnly Property Title() As TextOptions
            Get
                Return Me.Value(GetCurrentMethod, GetType(TextOptions))
            End Get
        End Property

        Public ReadOnly Property PreparedForLabel() As TextOptions
            Get
                Return Me.Value(GetCurrentMethod, GetType(TextOptions))
            End Get
        End Property

        Public ReadOnly Property ClientName() As TextOptions
            Get
                ' Each value property passes -8 as a third argument that the label properties
                ' omit; a new value field should match its siblings here.
                Return Me.Value(GetCurrentMethod, GetType(TextOptions), -8)
            End Get
        End Property

        Public ReadOnly Property InspectionAddressLabel() As TextOptions
            Get
                Return Me.Value(GetCurrentMethod, GetType(TextOptions))
            End Get
        End Property

        Public ReadOnly Property InspectionAddress() As TextOptions
            Get
                Return Me.Value(GetCurrentMethod, GetType(TextOptions), -8)
            End Get
        End Property

        Public ReadOnly Property InspectionDateLabel() As TextOptions
            Get
                Return Me.Value(GetCurrentMethod, GetType(TextOptions))
            End Get
        End Property

        Public ReadOnly Property InspectionDate() As TextOptions
            Get
                Return Me.Value(GetCurrentMethod, GetType(TextOptions), -8)
            End Get
        End Property

        Public ReadOnly Property RepresentedByLabel() As TextOptions
            Get
                Return Me.Value(GetCurrentMethod, GetType(TextOptions))
            End Get
        End Property

        Public ReadOnly Property RepresentedBy() As TextOptions
            Get
                Return Me.Value(GetCurrentMethod, GetType(TextOptions), -8)
            End Get
        End Property


    End Class
End Namespace
