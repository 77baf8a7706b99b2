' A user control with four text boxes for home, office, mobile and fax numbers. Each box is run
' through DorraNex.Common.Formatters.PhoneNumber when it loses focus. Values move in and out
' through a PhoneNumbers object or through DataRow columns, which have default column names. A
' change in any box is raised again as the control's own TextChanged. DividerLocation sets where
' the labels end and the boxes begin, and the layout is recalculated only when that property is
' set.
Imports DorraNex.Common.Objects

Public Class PhoneNumberEditor

	Const c_DefaultHomePhone As String = "home_phone"
	Const c_DefaultOfficePhone As String = "office_phone"
	Const c_DefaultMobilePhone As String = "mobile_phone"
	Const c_DefaultFaxPhone As String = "fax_phone"
	''' <summary>
	''' Default divider position: labels get 98 pixels and the boxes start at 100.
	''' </summary>
	Const c_defaultDividerLocation As Long = 100


	Public Sub New()
		InitializeComponent()
	End Sub

	Public Property Home() As String
		Get
			Return tbHome.Text
		End Get
		Set(ByVal Value As String)
			tbHome.Text = Value
		End Set
	End Property

	Public Property Office() As String
		Get
			Return tbOffice.Text
		End Get
		Set(ByVal Value As String)
			tbOffice.Text = Value
		End Set
	End Property

	Public Property Mobile() As String
		Get
			Return tbMobile.Text
		End Get
		Set(ByVal Value As String)
			tbMobile.Text = Value
		End Set
	End Property

	Public Property Fax() As String
		Get
			Return tbFax.Text
		End Get
		Set(ByVal Value As String)
			tbFax.Text = Value
		End Set
	End Property

	Private _DividerLocation As Long = c_defaultDividerLocation
	''' <summary>
	''' Only the setter calls ApplyDividerLocation. The field's initial value leaves the designer
	''' layout as it was until the property is assigned.
	''' </summary>
	<System.ComponentModel.DefaultValue(c_defaultDividerLocation)> Property DividerLocation() As Long
		Get
			Return _DividerLocation
		End Get
		Set(ByVal Value As Long)
			_DividerLocation = Value
			ApplyDividerLocation()
		End Set
	End Property

	Public Sub Clear()
		tbHome.Text = ""
		tbOffice.Text = ""
		tbMobile.Text = ""
		tbFax.Text = ""
	End Sub

	Private Sub TelBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbHome.Leave, _
																						   tbOffice.Leave, _
																						   tbMobile.Leave, _
																						   tbFax.Leave
		' Setting Text here fires TextChanged again, so listeners also see the reformatted value.
		With DirectCast(sender, TextBox)
			.Text = DorraNex.Common.Formatters.PhoneNumber(.Text)
		End With
	End Sub


	Private Sub ApplyDividerLocation()
		' Example: a client width of 300 with a divider of 100 makes each label 98 wide, and each
		' box starts at 100 with a width of 200. Resizing the control does not rerun this.
		Dim ControlWidth As Long = Me.ClientRectangle.Width

		' Layout is suspended so the eight size changes are applied together when ResumeLayout
		' runs.
		Me.SuspendLayout()

		lblHome.Width = _DividerLocation - 2
		lblOffice.Width = _DividerLocation - 2
		lblMobile.Width = _DividerLocation - 2
		lblFax.Width = _DividerLocation - 2

		With tbHome
			.Left = _DividerLocation
			.Width = ControlWidth - .Left
		End With

		With tbOffice
			.Left = _DividerLocation
			.Width = ControlWidth - .Left
		End With

		With tbMobile
			.Left = _DividerLocation
			.Width = ControlWidth - .Left
		End With

		With tbFax
			.Left = _DividerLocation
			.Width = ControlWidth - .Left
		End With

		Me.ResumeLayout()
	End Sub

	Public Sub InitFromPhoneNumbers(ByVal PhoneNumbers As PhoneNumbers)
		' Nothing clears all four boxes instead of failing.
		If PhoneNumbers Is Nothing Then
			Clear()
		Else
			With PhoneNumbers
				tbHome.Text = .Home
				tbOffice.Text = .Office
				tbMobile.Text = .Mobile
				tbFax.Text = .Fax
			End With
		End If
	End Sub

	''' <summary>
	''' Unlike InitFromPhoneNumbers, this needs PhoneNumbers and its ParentItem to be non-Nothing.
	''' CacheUpdates is switched on while the four fields are assigned. It is then put back to its
	''' previous value before Save(Force), so the parent's own setting is kept.
	''' </summary>
	Public Sub WriteToPhoneNumbers(ByVal PhoneNumbers As PhoneNumbers, Optional ByVal Force As Boolean = False)
		Dim OldCacheUpdates As Boolean
		With PhoneNumbers.ParentItem
			OldCacheUpdates = .CacheUpdates
			.CacheUpdates = True
		End With

		With PhoneNumbers
			.Home = tbHome.Text
			.Office = tbOffice.Text
			.Mobile = tbMobile.Text
			.Fax = tbFax.Text

			With .ParentItem
				.CacheUpdates = OldCacheUpdates
				.Save(Force)
			End With
		End With

	End Sub

	''' <summary>
	''' Each named column must exist in the row. The column values are assigned straight to the
	''' string properties.
	''' </summary>
	Public Sub InitFromDataRow(ByVal DataRow As System.Data.DataRow, _
					  Optional ByVal HomePhoneField As String = c_DefaultHomePhone, _
					  Optional ByVal OfficePhoneField As String = c_DefaultOfficePhone, _
					  Optional ByVal MobilePhoneField As String = c_DefaultMobilePhone, _
					  Optional ByVal FaxPhoneField As String = c_DefaultFaxPhone)
		Me.Home = DataRow.Item(HomePhoneField)
		Me.Office = DataRow.Item(OfficePhoneField)
		Me.Mobile = DataRow.Item(MobilePhoneField)
		Me.Fax = DataRow.Item(FaxPhoneField)
	End Sub

	Public Sub WriteToDataRow(ByVal DataRow As System.Data.DataRow, _
					  Optional ByVal HomePhoneField As String = c_DefaultHomePhone, _
					  Optional ByVal OfficePhoneField As String = c_DefaultOfficePhone, _
					  Optional ByVal MobilePhoneField As String = c_DefaultMobilePhone, _
					  Optional ByVal FaxPhoneField As String = c_DefaultFaxPhone)
		' Writes the box text as shown, including any formatting applied on Leave.
		DataRow.Item(HomePhoneField) = Me.Home
		DataRow.Item(OfficePhoneField) = Me.Office
		DataRow.Item(MobilePhoneField) = Me.Mobile
		DataRow.Item(FaxPhoneField) = Me.Fax
	End Sub

	''' <summary>
	''' Shadows hides the inherited TextChanged event. Handlers attached through this type receive
	''' this event instead.
	''' </summary>
	Public Shadows Event TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

	Private Sub tbHome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbFax.TextChanged, _
	  tbHome.TextChanged, tbMobile.TextChanged, tbOffice.TextChanged
		' The sender is replaced with the control itself, so handlers never see the inner text
		' box.
		RaiseEvent TextChanged(Me, e)
	End Sub
End Class
