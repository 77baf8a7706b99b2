' Wraps a street text box and three lookup inputs (city, state, zip) into one address editor with
' designer-adjustable labels and divider position. Each label's and the divider's designer value
' is snapshotted in the constructor and used as the baseline for the ShouldSerialize/Reset pairs.
' Values move in through LoadFrom or InitFromAddress and out through SaveTo or WriteToAddress,
' with getters returning trimmed text. Every text change in any input marks DirtyStateManager
' dirty and is re-raised as this control's TextChanged. Option Compare Text makes the string
' comparisons here case-insensitive.
Option Compare Text

Imports DorraNex.Common.DAL.LookupAccess
Imports System.ComponentModel

Namespace Controls
Public Class AddressEditor

#Region " Private Members "
	Private _ReadOnly As Boolean = False


	Private OrigDividerPos As Single
	Private OrigStreetLabel As String
	Private OrigCityLabel As String
	Private OrigStateLabel As String
	Private OrigZipLabel As String

#End Region

#Region " Constructor "

	Public Sub New()
		MyBase.New()
		InitializeComponent()

		' Captured after InitializeComponent, so the baselines are the designer-file values, not
		' empty strings; changing a label in the designer file therefore shifts what counts as the
		' default.
		OrigDividerPos = DividerPos
		OrigStreetLabel = StreetLabel
		OrigCityLabel = CityLabel
		OrigStateLabel = StateLabel
		OrigZipLabel = ZipLabel
	End Sub

	''' <summary>
	''' Each assignment raises the input's TextChanged, so resetting also marks the editor dirty.
	''' </summary>
	Public Overrides Sub ResetText()
		Street = String.Empty
		City = String.Empty
		State = String.Empty
		Zip = String.Empty
	End Sub

#End Region

#Region " Lookup Collection "

	''' <summary>
	''' Hidden from the designer and not serialized, so the lookup lists must be filled at run time
	''' through these accessors.
	''' </summary>
	<Browsable(False), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property CitiesLookupCollection() As LookupCollection
		Get
			Return Me.lcCity.LookupColl
		End Get
	End Property

	<Browsable(False), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property StatesLookupCollection() As LookupCollection
		Get
			Return Me.lcState.LookupColl
		End Get
	End Property

	<Browsable(False), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property ZipCodesLookupCollection() As LookupCollection
		Get
			Return Me.lcZip.LookupColl
		End Get
	End Property

#End Region

#Region " Public Properties "

	<Category("Appearance")> _
	Public Property StreetLabel() As String
		Get
			Return Me.lblStreet.Text
		End Get
		Set(ByVal Value As String)
			Me.lblStreet.Text = Value
		End Set
	End Property

	Private Function ShouldSerializeStreetLabel() As Boolean
		' Because of Option Compare Text, "Street" and "STREET" compare equal, so a case-only
		' change is not serialized.
		Return StreetLabel <> OrigStreetLabel
	End Function

	Public Sub ResetStreetLabel()
		StreetLabel = OrigStreetLabel
	End Sub

	<Category("Appearance")> _
	Public Property CityLabel() As String
		Get
			Return Me.lblCity.Text
		End Get
		Set(ByVal Value As String)
			Me.lblCity.Text = Value
		End Set
	End Property

	Private Function ShouldserializeCityLabel() As Boolean
		Return CityLabel <> OrigCityLabel
	End Function

	Public Sub ResetCityLabel()
		CityLabel = OrigCityLabel
	End Sub

	<Category("Appearance")> _
	Public Property StateLabel() As String
		Get
			Return Me.lblState.Text
		End Get
		Set(ByVal Value As String)
			Me.lblState.Text = Value
		End Set
	End Property

	Private Function ShouldSerializeStateLabel() As Boolean
		Return StateLabel <> OrigStateLabel
	End Function

	Public Sub ResetStateLabel()
		StateLabel = OrigStateLabel
	End Sub

	<Category("Appearance")> _
	Public Property ZipLabel() As String
		Get
			Return Me.lblZip.Text
		End Get
		Set(ByVal Value As String)
			Me.lblZip.Text = Value
		End Set
	End Property

	Private Function ShouldSerializeZipLabel() As Boolean
		Return ZipLabel <> OrigZipLabel
	End Function

	Public Sub ResetZipLabel()
		ZipLabel = OrigZipLabel
	End Sub

	''' <summary>
	''' Getters trim but setters do not: setting " Main St " stores it as typed, while Street
	''' returns "Main St".
	''' </summary>
	<DefaultValue(""), Category("Data")> _
	Public Property Street() As String
		Get
			Return Me.tbStreet.Text.Trim
		End Get
		Set(ByVal Value As String)
			Me.tbStreet.Text = Value
		End Set
	End Property

	<DefaultValue(""), Category("Data")> _
	Public Property City() As String
		Get
			Return Me.lcCity.Text.Trim
		End Get
		Set(ByVal Value As String)
			Me.lcCity.Text = Value
		End Set
	End Property

	<DefaultValue(""), Category("Data")> _
	Public Property State() As String
		Get
			Return Me.lcState.Text.Trim
		End Get
		Set(ByVal Value As String)
			Me.lcState.Text = Value
		End Set
	End Property

	<DefaultValue(""), Category("Data")> _
	Public Property Zip() As String
		Get
			Return Me.lcZip.Text.Trim
		End Get
		Set(ByVal Value As String)
			Me.lcZip.Text = Value
		End Set
	End Property

	''' <summary>
	''' Setting this pushes the same flag to all four inputs, so they cannot drift out of step with
	''' the property.
	''' </summary>
	<DefaultValue(False), Category("Behavior")> _
	Public Overloads Property [ReadOnly]() As Boolean
		Get
			Return _ReadOnly
		End Get
		Set(ByVal Value As Boolean)
			_ReadOnly = Value
			Me.tbStreet.ReadOnly = _ReadOnly
			Me.lcCity.ReadOnly = _ReadOnly
			Me.lcState.ReadOnly = _ReadOnly
			Me.lcZip.ReadOnly = _ReadOnly
		End Set
	End Property

	<Category("Layout")> _
	Public Property DividerPos() As Single
		Get
			' Reads the first column's width in whatever units its SizeType uses (pixels for
			' Absolute, percent for Percent).
			Return tlpMain.ColumnStyles(0).Width
		End Get
		Set(ByVal Value As Single)
			tlpMain.ColumnStyles(0).Width = Value
		End Set
	End Property

	Private Function ShouldSerializeDividerPos() As Boolean
		Return DividerPos <> OrigDividerPos
	End Function

	Public Sub ResetDividerPos()
		DividerPos = OrigDividerPos
	End Sub

#End Region

#Region " Public Methods "

	''' <summary>
	''' Same effect as ResetText, but the street box is emptied through its own Clear method.
	''' </summary>
	Public Sub Clear()
		Me.tbStreet.Clear()
		Me.lcCity.Text = String.Empty
		Me.lcState.Text = String.Empty
		Me.lcZip.Text = String.Empty
	End Sub

#End Region

#Region " Load / Save Methods "

	Public Sub LoadFrom(ByVal Address As BriroZo.Objects.Address)
		' Each assignment below fires TextChangedHandler, which sets IsDirty; the manager is
		' disabled while they run and re-enabled after.
		DirtyStateManager.Enabled = False
		With Address
			Street = .Street
			City = .City
			State = .State
			Zip = .Zip
		End With
		DirtyStateManager.Enabled = True
	End Sub

	''' <summary>
	''' Writes the trimmed getter values, so surrounding spaces typed by the user never reach the
	''' address.
	''' </summary>
	Public Sub SaveTo(ByVal Address As BriroZo.Objects.Address)
		With Address
			.Street = Street
			.City = City
			.State = State
			.Zip = Zip
		End With
	End Sub

	''' <summary>
	''' The same, for an Objects.Address (the Commercial program's items): CacheUpdates is forced
	''' on while the four fields are set, then restored before the one save.
	''' </summary>
	Public Sub InitFromAddress(ByVal Address As Objects.Address)
		' A missing address empties the four inputs instead of failing; dirty tracking stays
		' enabled here, unlike LoadFrom, so the assignments go through TextChangedHandler.
		If Address Is Nothing Then
			Clear()
		Else
			With Address
				Street = .Street
				City = .City
				State = .State
				Zip = .Zip
			End With
		End If
	End Sub

	Public Sub WriteToAddress(ByVal Address As Objects.Address)
		With Address
			' Kept in a local so the caller's own setting is put back rather than forced off.
			Dim CacheUpdates As Boolean = .ParentItem.CacheUpdates
			.ParentItem.CacheUpdates = True
			.Street = Street
			.City = City
			.State = State
			.Zip = Zip
			.ParentItem.CacheUpdates = CacheUpdates
			' Runs after the restore, so the save sees the caller's original CacheUpdates setting.
			.ParentItem.Save(False)
		End With
	End Sub

	''' <summary>
	''' The Commercial program's names for Street and Zip.
	''' </summary>
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public Property StreetAddress() As String
		Get
			Return Street
		End Get
		Set(ByVal Value As String)
			Street = Value
		End Set
	End Property

	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public Property ZipCode() As String
		Get
			Return Zip
		End Get
		Set(ByVal Value As String)
			Zip = Value
		End Set
	End Property

#End Region

#Region " Event Handlers "

	''' <summary>
	''' One handler covers all four inputs, including programmatic sets from ResetText, Clear and
	''' the load methods.
	''' </summary>
	Private Sub TextChangedHandler(ByVal sender As Object, ByVal e As System.EventArgs) Handles lcCity.TextChanged, tbStreet.TextChanged, lcZip.TextChanged, lcState.TextChanged
		DirtyStateManager.IsDirty = True
		' The control's own TextChanged reports edits in any of the four inputs.
		OnTextChanged(e)
	End Sub

#End Region

End Class
End Namespace
