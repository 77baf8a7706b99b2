Option Strict On
Option Explicit On
Option Infer Off

Imports BriroZo.Persistence

Namespace Objects
    ''' <summary>
    ''' Company details stored through the database-persisted base using the main connection string.
    ''' Every property follows the same get/set pattern.
    ''' </summary>
    Public Class CompanyInfo
        Inherits DBPersistedObjectBase
        Implements Interfaces.IDataRowItem

        Public Sub New()
            ' The base class receives the main connection string from application settings, and
            ' each value this instance reads or writes through Me.Value goes through that base.
            MyBase.New(My.Settings.MainConnectionString)
            ' Set in the constructor, so it is in place before any property of this instance is
            ' read.
            NotSetBehavior = NotSetBehavior.UseTypeDefault
            ' LoadRow comes after NotSetBehavior because it reads each stored column value through
            ' Me.Value; the row it builds is also what IDataRowItem_DataRow returns, so that
            ' property must not be read before construction ends.
            LoadRow()
        End Sub

        Public Property ContactName() As String
            Get
                ' Passes the running accessor rather than a name. The body is therefore identical
                ' in every property and identifies the value only by where it runs.
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                ' The setter passes its own accessor in the same way, so moving either body into a
                ' shared helper would make GetCurrentMethod return the helper instead of this
                ' accessor.
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property CompanyName() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike the string properties, this holds an Image, and the getter casts whatever is
        ''' stored to Image.
        ''' </summary>
        Public Property LogoData() As System.Drawing.Image
            Get
                ' CType returns Nothing when nothing is stored, but any stored value that is
                ' neither Nothing nor an Image makes this getter throw InvalidCastException.
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), System.Drawing.Image)
            End Get
            Set(ByVal value As System.Drawing.Image)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property TagLine() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property AddressStreet() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property AddressCity() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property AddressState() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property


        Public Property AddressZip() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property WebSite() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property EMail() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        ''' <summary>
        ''' Label and value come in numbered pairs. Only the shared number ties a caption to its
        ''' text, so keep each pair together when adding or removing one.
        ''' </summary>
        Public Property Phone1Label() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property Phone1Value() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property Phone2Label() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property Phone2Value() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property Phone3Label() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property Phone3Value() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property


        ''' <summary>
        ''' Custom fields follow the same numbered label and value pairing as the phones.
        ''' </summary>
        Public Property Custom1Label() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property Custom1Value() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property Custom2Label() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property Custom2Value() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        ' The company info as the Commercial program uses it (Main, CompanyInfoDialog, reports).

        Public Property RegisteredContact() As String
            Get
                ' Only the getter guards against Nothing: setting Nothing stores Nothing in
                ' ContactName, yet reading this property afterwards gives an empty string while
                ' ContactName still returns Nothing.
                Return If(ContactName, String.Empty)
            End Get
            Set(ByVal value As String)
                ContactName = value
            End Set
        End Property

        Public Property Custom1Caption() As String
            Get
                ' A plain alias with no conversion, so unlike RegisteredContact a missing label
                ' comes back as Nothing.
                Return Custom1Label
            End Get
            Set(ByVal value As String)
                Custom1Label = value
            End Set
        End Property

        Public Property Custom2Caption() As String
            Get
                ' Same plain alias as Custom1Caption, so a missing label comes back as Nothing.
                Return Custom2Label
            End Get
            Set(ByVal value As String)
                Custom2Label = value
            End Set
        End Property

        ''' <summary>
        ''' Set from the licence at each start (UpdateSecurityInfo); not stored.
        ''' </summary>
        Public Property LicensedInspectorCount() As Integer
            Get
                ' A plain field rather than a Me.Value entry, so it is held only on this instance.
                Return _LicensedInspectorCount
            End Get
            Set(ByVal value As Integer)
                _LicensedInspectorCount = value
            End Set
        End Property
        ''' <summary>
        ''' Each new instance starts at the demo count and keeps it until the licensed count is
        ''' assigned.
        ''' </summary>
        Private _LicensedInspectorCount As Integer = Security.DemoInspectorCount

        Public ReadOnly Property Inspectors() As LookupList
            Get
                ' Each read calls GetInstance again with the same path and name, so separate reads
                ' act on the same list only if GetInstance returns one shared instance for that
                ' path.
                Return LookupList.GetInstance(Globals.AppInfo.Dirs.SettingsDir("Inspectors.lookup", False).FullName, "Inspectors")
            End Get
        End Property

        Public ReadOnly Property LogoFileName() As String
            Get
                ' Only builds a path in the settings folder; nothing here reads that file or ties
                ' it to LogoData.
                Return Globals.AppInfo.Dirs.SettingsDir("CompanyLogo.jpg", False).FullName
            End Get
        End Property

        ''' <summary>
        ''' Address and PhoneNumbers edit a DataRow; this one-row table holds their values, and each
        ''' change to it is written through to the stored value of the same name.
        ''' </summary>
        Private WithEvents _Table As New DataTable("CompanyInfo")
        ''' <summary>
        ''' The four names must match column names that LoadRow creates. Field initializers run
        ''' right after MyBase.New, before NotSetBehavior is set and before LoadRow, so Address
        ''' receives Me while the table still has no row, and reading DataRow at that point would
        ''' fail on Rows(0).
        ''' </summary>
        Private ReadOnly _Address As New Address(Me, "AddressStreet", "AddressCity", "AddressState", "AddressZip")
        ''' <summary>
        ''' These four names are not the Phone1 to Phone3 label and value properties above; they
        ''' must match the last four columns that LoadRow creates.
        ''' </summary>
        Private ReadOnly _PhoneNumbers As New PhoneNumbers(Me, "PhoneHome", "PhoneOffice", "PhoneMobile", "PhoneFax")

        Public ReadOnly Property Address() As Address
            Get
                Return _Address
            End Get
        End Property

        Public ReadOnly Property PhoneNumbers() As PhoneNumbers
            Get
                Return _PhoneNumbers
            End Get
        End Property

        Private Sub LoadRow()
            ' Removing the old rows keeps exactly one row in the table, so Rows(0) is always the
            ' row built below and never a stale one.
            _Table.Clear()
            ' Columns are added only on the first call; later calls, such as the one from
            ' ClearAll, reuse them and only rebuild the row.
            If _Table.Columns.Count = 0 Then
                For Each Name As String In New String() {"AddressStreet", "AddressCity", "AddressState", "AddressZip", "PhoneHome", "PhoneOffice", "PhoneMobile", "PhoneFax"}
                    _Table.Columns.Add(Name, GetType(String))
                Next
            End If
            Dim Row As DataRow = _Table.NewRow()
            ' Walks the columns in the order they were added, so the column list in LoadRow is
            ' what decides which stored values reach the row.
            For Each Column As DataColumn In _Table.Columns
                ' TryCast turns Nothing or any non-string value into Nothing, and If then replaces
                ' that with an empty string; for example, a stored Nothing under AddressCity gives
                ' the row "" rather than DBNull.
                Row(Column) = If(TryCast(Me.Value(Column.ColumnName), String), String.Empty)
            Next
            ' The row is filled before it is added, so the table holds one complete row once
            ' LoadRow returns.
            _Table.Rows.Add(Row)
        End Sub

        Private Sub _Table_ColumnChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs) Handles _Table.ColumnChanged
            ' Writes each edit straight back under the column's name. A cleared cell proposes
            ' DBNull.Value, which TryCast turns into Nothing, so the stored value becomes Nothing
            ' rather than an empty string.
            Me.Value(e.Column.ColumnName) = TryCast(e.ProposedValue, String)
        End Sub

        Private ReadOnly Property IDataRowItem_DataRow() As DataRow Implements Interfaces.IDataRowItem.DataRow
            Get
                ' Relies on the single row that LoadRow adds in the constructor and after
                ' ClearAll.
                Return _Table.Rows(0)
            End Get
        End Property

        ''' <summary>
        ''' While True, the Address and PhoneNumbers setters (which save with Force False) leave the
        ''' saving to a later Save(True).
        ''' </summary>
        Public Property CacheUpdates() As Boolean Implements Interfaces.IDataRowItem.CacheUpdates
            Get
                Return _CacheUpdates
            End Get
            Set(ByVal value As Boolean)
                ' Only records the flag; it takes effect through Save, which checks it on each
                ' call.
                _CacheUpdates = value
            End Set
        End Property
        Private _CacheUpdates As Boolean

        Public Overloads Sub Save(Optional ByVal Force As Boolean = True) Implements Interfaces.IDataRowItem.Save
            ' Force defaults to True, so Save() always saves. Save(False) saves only while
            ' CacheUpdates is False; with CacheUpdates True, Save(False) does nothing and
            ' Save(True) still saves.
            If Force OrElse Not CacheUpdates Then MyBase.Save()
        End Sub

        ''' <summary>
        ''' Empties the company info and its inspectors (after an activation, the licensee enters
        ''' their own).
        ''' </summary>
        Public Sub ClearAll()
            ' After the base Clear, LoadRow rebuilds the row from the cleared values so that
            ' Address and PhoneNumbers see the emptied data and not the old row.
            Clear()
            LoadRow()
            ' Clear and Save each read Inspectors separately, so each makes its own GetInstance
            ' call, unlike the With block in ResetForDemo, which reads the property once.
            Inspectors.Clear()
            Inspectors.Save()
            ' Forced, so the emptied values are saved even if CacheUpdates was left True.
            Save(True)
        End Sub

        ''' <summary>
        ''' The sample company a demo runs with, in the same way as Inspection.ResetForDemo.
        ''' </summary>
        Public Sub ResetForDemo()
            ' Turned on first so the Address setters below, which save with Force False, do not
            ' save after each field.
            CacheUpdates = True
            ' These setters go through Me.Value like any edit; the single forced Save at the end
            ' of this method saves the sample values.
            CompanyName = "Sample Inspection Company"
            RegisteredContact = "Demo User"
            TagLine = "Commercial Property Inspections"
            With Address
                ' Each Address setter saves with Force False, which is skipped while CacheUpdates
                ' is True.
                .Street = "500 Sample Boulevard"
                .City = "Exampleville"
                .State = "NJ"
                .Zip = "00000"
            End With
            ' A demo is licensed for no inspectors (DorraNex.Commercial Security.InspectorCount), so it keeps none.
            With Inspectors
                .Clear()
                .Save()
            End With
            ' Reset before saving so later edits through Address and PhoneNumbers save straight
            ' away again; the Save(True) that follows saves whatever the flag is.
            CacheUpdates = False
            Save(True)
        End Sub

    End Class
End Namespace
