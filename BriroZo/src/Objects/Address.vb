' Wraps a DataRow so that four address columns can be read and written as string properties, using
' either the default column names or the ones passed to the five-argument constructor. Getters go
' through SafeGetString, which turns a missing row or a DBNull column into an empty string.
' Setters store the value after passing it through Formatting.FormatStringValue. Format and
' ToString hand the four current values to Formatting.FormatAddress, multi-line by default and
' single-line for ToString.
Option Compare Text
Namespace Objects
<CLSCompliant(True)> _
Public Class Address

#Region " Constructors "

    Public Sub New(ByVal DataRow As DataRow)
        Me.DataRow = DataRow
    End Sub

    Public Sub New(ByVal DataRow As DataRow, ByVal StreetField As String, ByVal CityField As String, ByVal StateField As String, ByVal ZipField As String)
        Me.DataRow = DataRow
        Me.StreetField = StreetField
        Me.CityField = CityField
        Me.StateField = StateField
        Me.ZipField = ZipField
    End Sub

#End Region

    Public ReadOnly DataRow As DataRow

    ''' <summary>
    ''' These defaults apply when the one-argument constructor is used; the other constructor
    ''' replaces all four.
    ''' </summary>
    Private ReadOnly StreetField As String = "AddressStreet"
    Private ReadOnly CityField As String = "AddressCity"
    Private ReadOnly StateField As String = "AddressState"
    Private ReadOnly ZipField As String = "AddressZip"

    Public Property Street() As String
        Get
            Return SafeGetString(StreetField)
        End Get
        Set(ByVal Value As String)
            DataRow(StreetField) = Formatting.FormatStringValue(Value)
        End Set
    End Property

    Public Property City() As String
        Get
            Return SafeGetString(CityField)
        End Get
        Set(ByVal Value As String)
            DataRow(CityField) = Formatting.FormatStringValue(Value)
        End Set
    End Property

    Public Property State() As String
        Get
            Return SafeGetString(StateField)
        End Get
        Set(ByVal Value As String)
            DataRow(StateField) = Formatting.FormatStringValue(Value)
        End Set
    End Property

    Public Property Zip() As String
        Get
            Return SafeGetString(ZipField)
        End Get
        Set(ByVal Value As String)
            DataRow(ZipField) = Formatting.FormatStringValue(Value)
        End Set
    End Property

    Private Function SafeGetString(ByVal field As String) As String
        If DataRow Is Nothing Then Return String.Empty
        ' IIf evaluates both branches, so DataRow(field) is always read. For a null column that
        ' read gives DBNull, which is discarded in favour of String.Empty, and the Object result
        ' is converted to String on return.
        Return IIf(DataRow.IsNull(field), String.Empty, DataRow(field))
    End Function

    Function Format() As String
        Return Formatting.FormatAddress(Street, City, State, Zip, BriroZo.Enums.LineFormatStyle.MultiLine)
    End Function

    Public Function Format(ByVal LineFormatStyle As BriroZo.Enums.LineFormatStyle) As String
        Return Formatting.FormatAddress(Street, City, State, Zip, LineFormatStyle)
    End Function

    Public Overrides Function ToString() As String
        Return Format(BriroZo.Enums.LineFormatStyle.SingleLine)
    End Function

End Class
End Namespace
