Imports System.Text
Imports DorraNex.Common.Interfaces
Imports BriroZo.Enums

Namespace Objects
	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Implements a higher-level interface into a location field.
	''' </summary>
	''' <remarks>The underlying data row to which the address is mapped
	''' may reside directly on the data row returned by the item or 
	''' may reside on some related (or child) data row.</remarks>
	''' -----------------------------------------------------------------------------
	Public Class [Address]
        Public ReadOnly ParentItem As IDataRowItem
		Protected ReadOnly StreetField As String
		Protected ReadOnly CityField As String
		Protected ReadOnly StateField As String
		Protected ReadOnly ZipField As String

		''' <summary>
		''' The column names default to Address, City, State and Zip. Pass others when the row uses
		''' different names.
		''' </summary>
		Public Sub New( _
			ByVal ParentItem As IDataRowItem, _
			Optional ByVal StreetField As String = "Address", _
			Optional ByVal CityField As String = "City", _
			Optional ByVal StateField As String = "State", _
			Optional ByVal ZipField As String = "Zip")
			Me.ParentItem = ParentItem
			Me.StreetField = StreetField
			Me.CityField = CityField
			Me.StateField = StateField
			Me.ZipField = ZipField
		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Gets/sets the street.
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Property Street() As String
			Get
				' Concatenating with "" makes a DBNull column read back as an empty string, so
				' callers can test Length without a null check.
				Return ParentItem.DataRow(StreetField) & ""
			End Get
			Set(ByVal Value As String)
				' Value must not be Nothing because Trim is called on it. Each property set saves
				' on its own, so setting all four fields costs four saves.
				With Me.ParentItem
					.DataRow(StreetField) = Value.Trim
					.Save(False)
				End With
			End Set
		End Property
		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Gets/sets the city.
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Property City() As String
			Get
				Return ParentItem.DataRow(CityField) & ""
			End Get
			Set(ByVal Value As String)
				With Me.ParentItem
					.DataRow(CityField) = Value.Trim
					.Save(False)
				End With
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Gets/sets the state.
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Property State() As String
			Get
				Return ParentItem.DataRow(StateField) & ""
			End Get
			Set(ByVal Value As String)
				With Me.ParentItem
					.DataRow(StateField) = Value.Trim
					.Save(False)
				End With
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Gets/sets the zip.
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Property Zip() As String
			Get
				Return ParentItem.DataRow(ZipField) & ""
			End Get
			Set(ByVal Value As String)
				With Me.ParentItem
					.DataRow(ZipField) = Value.Trim
					.Save(False)
				End With
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Clears all of the fields.
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Sub Clear()
			' Fields are set to DBNull rather than "", and one Save covers all four.
			With ParentItem
				.DataRow(StreetField) = DBNull.Value
				.DataRow(CityField) = DBNull.Value
				.DataRow(StateField) = DBNull.Value
				.DataRow(ZipField) = DBNull.Value
				.Save(False)
			End With
		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Returns true if any of the fields has text in it 
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function HasData() As Boolean
			With ParentItem
				' When all four fields are empty, control falls through to the function's default
				' of False.
				If Street.Length <> 0 OrElse City.Length <> 0 OrElse State.Length <> 0 OrElse Zip.Length <> 0 Then
					Return True
				End If
			End With
		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Copies data from another [Address].
		''' </summary>
		''' <param name="AddressToCopy">Address to copy from or null to clear this address.</param>
		''' -----------------------------------------------------------------------------
		Public Sub CopyFrom(ByVal AddressToCopy As [Address])
			' Values are written to the row directly, bypassing the setters. No Trim is applied
			' and a single Save covers all four fields.
			With ParentItem
				' Clearing this way stores empty strings, while Clear stores DBNull. Both read
				' back as "" through the getters.
				If AddressToCopy Is Nothing Then
					.DataRow(StreetField) = ""
					.DataRow(CityField) = ""
					.DataRow(StateField) = ""
					.DataRow(ZipField) = ""
				Else
					.DataRow(StreetField) = AddressToCopy.Street
					.DataRow(CityField) = AddressToCopy.City
					.DataRow(StateField) = AddressToCopy.State
					.DataRow(ZipField) = AddressToCopy.Zip
				End If
				.Save(False)
			End With
		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Gets a formatted address. 
		''' </summary>
		''' <param name="LineFormatStyle">Whether to use the single or multiline format.</param>
		''' <param name="SingleLinePartSeparator">Which string to insert between each line element when formatting for a 
		''' single line. This could be set to a comma or a line break or 
		''' whatever. For some reason you needed it to be like "Aisle 4 / by the eggs / Safeway" 
		''' then you'd set SingleLinePartSeparator = " / "</param>
		''' <remarks>See also <see cref="ToString(Boolean)" /></remarks>
		''' -----------------------------------------------------------------------------
		Default Public ReadOnly Property FormattedAddress( _
			ByVal LineFormatStyle As LineFormatStyleEnum, _
			Optional ByVal SingleLinePartSeparator As String = ", ") As String
			Get
				Return FormatAddress(Me.Street, Me.City, Me.State, Me.Zip, LineFormatStyle, SingleLinePartSeparator)
			End Get
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Gets the address as a formatted string, in either single or multiline mode.
		''' </summary>
		''' <remarks>See also <see cref="FormattedAddress(LineFormatStyleEnum, String)" /></remarks>
		''' -----------------------------------------------------------------------------
		Public Overloads Function ToString(ByVal SingleLine As Boolean, Optional ByVal SingleLinePartSeparator As String = ", ") As String
			Return FormattedAddress(SingleLine, SingleLinePartSeparator)
		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Returns the address as a single line.
		''' </summary>
		''' <remarks>See also <see cref="FormattedAddress(LineFormatStyleEnum, String)" /></remarks>
		''' -----------------------------------------------------------------------------
		Public Overrides Function ToString() As String
			Return Me.FormattedAddress(LineFormatStyleEnum.SingleLine, ", ")
		End Function


		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Formats an address.
		''' </summary>
		''' <param name="LineFormatStyle">Whether to use single or multiline format</param>
		''' <param name="SingleLinePartSeparator">When formatting for a single line
		''' this is the string that is used to separate the various parts.  A comma
		''' is optimal, but you can use "-", or whatever.</param>
		''' <remarks>Formats in the form
		''' 1234 Sunset Blvd, Los Angeles, California, 21145... if single line or
		''' or...
		''' 1234 Sunset Blvd
		''' Los Angeles, California  21145
		''' ...if multiple lines.
		''' </remarks>
		''' -----------------------------------------------------------------------------
		Public Shared Function FormatAddress( _
			ByVal Street As String, _
			ByVal City As String, _
			ByVal State As String, _
			ByVal ZipCode As String, _
			ByVal LineFormatStyle As LineFormatStyleEnum, _
			Optional ByVal SingleLinePartSeparator As String = ", ")
			' Street, City and State must not be Nothing. IIf evaluates both branches, so
			' Street.Replace runs even in multiline mode, and City.Length and State.Length are
			' read unconditionally. The instance members always pass the non-null getter values.
			' Example: "12 Oak St", "Springfield", "IL", "62701" gives "12 Oak St, Springfield,
			' IL, 62701" on a single line, or "12 Oak St" CRLF "Springfield, IL  62701" on two
			' lines.
			Dim sb As New Text.StringBuilder
			Dim strSeparator As String = IIf(LineFormatStyle = LineFormatStyleEnum.SingleLine, SingleLinePartSeparator, vbCrLf)
			With sb
				' A multi-line street is folded into one line with ", " so the single-line result
				' contains no line breaks.
				.Append(IIf(LineFormatStyle = LineFormatStyleEnum.SingleLine, Street.Replace(vbCrLf, ", "), Street))
				If City.Length Then
					If .Length Then .Append(strSeparator)
					.Append(City)
				End If
				' The City-to-State separator is always ", ". With no city, the street and the
				' state are separated by SingleLinePartSeparator or a line break.
				If State.Length <> 0 OrElse Len(ZipCode) <> 0 Then
					If City.Length Then
						.Append(", ")
					ElseIf .Length Then
						.Append(strSeparator)
					End If
				End If
				.Append(State)
				' The State-to-Zip gap is ", " on one line and two spaces in multiline form.
				.Append(IIf( _
					State.Length, _
					IIf( _
						LineFormatStyle = LineFormatStyleEnum.SingleLine, _
						", ", _
						"  ") _
					, Nothing))
				.Append(ZipCode)
			End With
			' The trim drops trailing whitespace, such as the two-space gap left when State is
			' present but Zip is empty.
			FormatAddress = sb.ToString.Trim
		End Function
	End Class

End Namespace
