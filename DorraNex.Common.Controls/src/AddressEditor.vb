' A user control that edits a postal address in a street text box and three lookup combos for
' city, state and zip, whose lookup lists are loaded only at run time. Values move in and out
' through the four string properties, through a DataRow with configurable column names, or through
' an Address object whose parent item is saved after writing. Every text change in the four fields
' is passed on as the control's own TextChanged event. DividerLocation splits the labels on the
' left from the input fields on the right, and the layout is redone each time it is set.
Option Strict On
Imports BriroZo
Imports DorraNex.Common.Objects

Public Class AddressEditor

    ''' <summary>
    ''' Raised for any change in the four fields, including programmatic ones from Clear, the
    ''' property setters and the InitFrom methods.
    ''' </summary>
    Public Event TextChanged(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Default divider position in pixels; it is also given to DefaultValue, so the designer does
    ''' not serialize an unchanged value.
    ''' </summary>
    Const c_defaultDividerLocation As Long = 100

    Private _DividerLocation As Long = c_defaultDividerLocation
    Private _ReadOnly As Boolean = False


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The lookup lists are assigned only at run time, so the designer never touches the shared
        ' lookup data.
        If BriroZo.Utils.isRunTime() Then
            lcCity.LookupList = Lookups.Cities
            lcState.LookupList = Lookups.States
            lcZip.LookupList = Lookups.ZipPostalCodes
        End If
    End Sub

    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            ' Only the four input fields follow ReadOnly; the labels are left as they are.
            _ReadOnly = Value
            tbStreet.ReadOnly = _ReadOnly
            lcCity.ReadOnly = _ReadOnly
            lcState.ReadOnly = _ReadOnly
            lcZip.ReadOnly = _ReadOnly
        End Set
    End Property


    '''' <summary>
    '''' Sets / gets the street
    '''' </summary>
    Public Property StreetAddress() As String
        Get
            Return tbStreet.Text
        End Get
        Set(ByVal Value As String)
            tbStreet.Text = Value
        End Set
    End Property

    '''' <summary>
    '''' Sets / gets the city
    '''' </summary>
    Public Property City() As String
        Get
            Return lcCity.Text
        End Get
        Set(ByVal Value As String)
            lcCity.Text = Value
        End Set
    End Property


    '''' <summary>
    '''' Sets / gets the state
    '''' </summary>
    Public Property State() As String
        Get
            Return lcState.Text
        End Get
        Set(ByVal Value As String)
            lcState.Text = Value
        End Set
    End Property

    '''' <summary>
    '''' Sets / gets the zip code
    '''' </summary>
    Public Property ZipCode() As String
        Get
            Return lcZip.Text
        End Get
        Set(ByVal Value As String)
            lcZip.Text = Value
        End Set
    End Property


    <System.ComponentModel.DefaultValue(c_defaultDividerLocation)> _
     Public Property DividerLocation() As Long
        Get
            Return _DividerLocation
        End Get
        Set(ByVal Value As Long)
            ' Each set reruns the layout at once, so the new split shows without waiting for a
            ' resize.
            _DividerLocation = Value
            'reset the property
            ApplyDividerLocation()
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     System.ComponentModel.Browsable(False)> _
        Public Property CitiesLookupList() As DorraNex.Common.Objects.LookupList
        Set(ByVal Value As DorraNex.Common.Objects.LookupList)
            Me.lcCity.LookupList = Value
        End Set
        Get
            Return Me.lcCity.LookupList
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     System.ComponentModel.Browsable(False)> _
        Public Property StatesLookupList() As DorraNex.Common.Objects.LookupList
        Set(ByVal Value As DorraNex.Common.Objects.LookupList)
            Me.lcState.LookupList = Value
        End Set
        Get
            Return Me.lcState.LookupList
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     System.ComponentModel.Browsable(False)> _
    Public Property ZipCodesLookupList() As DorraNex.Common.Objects.LookupList
        Set(ByVal Value As DorraNex.Common.Objects.LookupList)
            Me.lcZip.LookupList = Value
        End Set
        Get
            Return Me.lcZip.LookupList
        End Get
    End Property


    '''' <summary>
    '''' Clears all the data
    '''' </summary>
    Public Sub Clear()
        ' Each assignment goes through a property setter, so clearing can raise TextChanged up to
        ' four times.
        StreetAddress = String.Empty
        City = String.Empty
        State = String.Empty
        ZipCode = String.Empty
    End Sub

    Private Sub ApplyDividerLocation()
        ' Example: with a client width of 300 and a divider of 100, the labels become 98 wide,
        ' leaving a 2-pixel gap, and the fields start at x = 100 with width 200, which ends them
        ' at the right edge.
        Dim LookupComboWidth As Long = _DividerLocation - 2
        Dim AddressFieldsWidth As Long = Me.ClientRectangle.Width - _DividerLocation

        ' Suspending layout lets the twelve size and position changes apply together instead of
        ' one by one.
        Me.SuspendLayout()

        lblStreet.Width = CType(LookupComboWidth, Integer)
        lblCity.Width = CType(LookupComboWidth, Integer)
        lblState.Width = CType(LookupComboWidth, Integer)
        lblZipCode.Width = CType(LookupComboWidth, Integer)

        With tbStreet
            .Left = CType(_DividerLocation, Integer)
            .Width = CType(AddressFieldsWidth, Integer)
        End With
        With lcCity
            .Left = CType(_DividerLocation, Integer)
            .Width = CType(AddressFieldsWidth, Integer)
        End With
        With lcState
            .Left = CType(_DividerLocation, Integer)
            .Width = CType(AddressFieldsWidth, Integer)
        End With
        With lcZip
            .Left = CType(_DividerLocation, Integer)
            .Width = CType(AddressFieldsWidth, Integer)
        End With
        Me.ResumeLayout()
    End Sub

    Const c_DefaultStreetField As String = "Street"
    Const c_DefaultCityField As String = "City"
    Const c_DefaultStateField As String = "State"
    Const c_DefaultZipField As String = "ZipCode"

    '''' <summary>
    '''' Reads the data from a datarow
    '''' </summary>
    Public Sub InitFromDataRow(ByVal DataRow As DataRow, _
        Optional ByVal StreetField As String = c_DefaultStreetField, _
        Optional ByVal CityField As String = c_DefaultCityField, _
        Optional ByVal StateField As String = c_DefaultStateField, _
        Optional ByVal ZipField As String = c_DefaultZipField)

        ' CStr cannot convert DBNull, so each named column must exist and hold a value before this
        ' is called.
        StreetAddress = CStr(DataRow(StreetField))
        City = CStr(DataRow(CityField))
        State = CStr(DataRow(StateField))
        ZipCode = CStr(DataRow(ZipField))

    End Sub

    '''' <summary>
    '''' Write the data into a datarow
    '''' </summary>
    Public Sub WriteToDataRow(ByVal DataRow As DataRow, _
        Optional ByVal StreetField As String = c_DefaultStreetField, _
        Optional ByVal CityField As String = c_DefaultCityField, _
        Optional ByVal StateField As String = c_DefaultStateField, _
        Optional ByVal ZipField As String = c_DefaultZipField)
        ' Empty fields are written as empty strings, never as DBNull.
        DataRow(StreetField) = StreetAddress
        DataRow(CityField) = City
        DataRow(StateField) = State
        DataRow(ZipField) = ZipCode
    End Sub

    Public Sub InitFromAddress(ByVal Address As Address)
        ' A missing address clears the fields, the same as calling Clear.
        If Address Is Nothing Then
            Clear()
        Else
            With Address
                tbStreet.Text = .Street
                lcCity.Text = .City
                lcState.Text = .State
                lcZip.Text = .Zip
            End With
        End If
    End Sub

    Public Sub WriteToAddress(ByVal Address As Address)
        With Address
            ' The parent item's CacheUpdates value is kept, CacheUpdates is switched on for the
            ' four assignments, and the kept value is then restored before the save; Address and
            ' its ParentItem must not be Nothing.
            Dim CacheUpdates As Boolean = .ParentItem.CacheUpdates
            .ParentItem.CacheUpdates = True
            .Street = tbStreet.Text
            .City = lcCity.Text
            .State = lcState.Text
            .Zip = lcZip.Text
            With .ParentItem
                .CacheUpdates = CacheUpdates
                .Save(False)
            End With
        End With
    End Sub

    ''' <summary>
    ''' One handler serves all four fields and forwards the original EventArgs, while the sender
    ''' becomes this control.
    ''' </summary>
    Private Sub tbStreet_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbStreet.TextChanged, lcZip.TextChanged, lcCity.TextChanged, lcState.TextChanged
        RaiseEvent TextChanged(Me, e)
    End Sub

End Class
