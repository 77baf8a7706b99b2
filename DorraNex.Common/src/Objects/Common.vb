' Holds several data helpers. A table of probable cost types is built from a lookup list and from
' existing cost rows. A single shared manager loads print format definitions into one DataSet from
' a schema file, a system data file and an optional user data file, and finds rows through sorted
' DefaultViews. PrintFormat pairs a print object row that holds defaults with a user format row
' that holds overrides, and allows each property only when its bit is set in the object's format
' mask. PhoneNumbers reads and writes four phone columns on a parent item's DataRow and formats
' them, and LookupList is a string collection stored in a text file and shared per file path.
Imports DorraNex.Common.DataSets
Imports System.Collections.Specialized
Imports System.Drawing
Imports System.IO

Namespace Objects

    ' SECTION: ProbableCostTypesDataTableEx
    '-------------------------------------------------------------------------------------------------------------------------
    Public Class ProbableCostTypesDataTableEx
        Inherits ProbableCostTypesDataSet.ProbableCostTypesDataTable

        ''' <summary>
        ''' Builds the type list in two passes. When ShowAllTypes is True, every type from
        ''' Lookups.ProbableCostTypes is added first, and then the Type of each cost row. The catch
        ''' swallows any exception from AddProbableCostTypesRow, so one failed add does not stop the
        ''' loop. If duplicates throw, as the existing comment says, a lookup of A,B with cost rows
        ''' typed B,C gives A,B,C.
        ''' </summary>
        Public Sub New(ByVal ProbableCosts As ProbableCostsDataSet.ProbableCostsDataTable, ByVal ShowAllTypes As Boolean)
            Dim ProbableCostTypeTmp As String
            If ShowAllTypes = True Then
                For Each ProbableCostTypeTmp In Lookups.ProbableCostTypes
                    Me.AddProbableCostTypesRow(ProbableCostTypeTmp)
                Next
            End If
            For Each ProbableCostRow As ProbableCostsDataSet.ProbableCostsRow In ProbableCosts.Rows
                Try
                    Me.AddProbableCostTypesRow(ProbableCostRow.Type)
                Catch e As Exception
                    ' Do Nothing.  ProbableCostType already exists in this table
                End Try
            Next
        End Sub

    End Class

    ' SECTION: PrintFormatManagerClass
    ' Handles retrieval of PrintFormats
    '-------------------------------------------------------------------------------------------------------------------------
    Public Class PrintFormatManagerClass

        ''' <summary>
        ''' VB initializes a Static local only on the first call, so every caller of
        ''' GetSingleInstance gets the same manager, and the private constructor runs once.
        ''' </summary>
        Public Shared Function GetSingleInstance() As PrintFormatManagerClass
            Static instance As New PrintFormatManagerClass
            Return instance
        End Function

        ''' <summary>
        ''' Field initializers run before the constructor body, so these FileInfo objects already
        ''' exist when New reads the schema and the system data.
        ''' </summary>
        Private ReadOnly _SchemaFile As FileInfo = AppInfo.Dirs.SchemasDir("PrintFormats.schema", True)
        Private ReadOnly _SystemDataFile As FileInfo = AppInfo.Dirs.SettingsDir("PrintFormats_System.info", True)
        ''' <summary>
        ''' Not ReadOnly because Reload can replace this FileInfo with a fresh one for the same
        ''' path.
        ''' </summary>
        Private _UserDataFile As FileInfo = AppInfo.Dirs.SettingsDir("PrintFormats_User.info", False)
        Private ReadOnly _DataSet As DataSet

        Friend ReadOnly PrintObjectGroupsTable As DataTable
        Friend ReadOnly PrintObjectsTable As DataTable
        Friend ReadOnly UserSetsTable As DataTable
        Friend ReadOnly UserFormatsTable As DataTable
        Public ReadOnly Tables As TablesClass

        ''' <summary>
        ''' The order matters. The schema must be read first so the named tables and their columns
        ''' exist, TablesClass then captures those tables, the sorts are set so that Find works, the
        ''' system rows are loaded, and Reload finally adds the user rows.
        ''' </summary>
        Private Sub New()
            _DataSet = New DataSet
            With _DataSet
                .ReadXmlSchema(_SchemaFile.FullName)

                Tables = New TablesClass( _
                    .Tables("print_object_groups"), _
                    .Tables("print_objects"), _
                    .Tables("user_Sets"), _
                    .Tables("user_formats"))

                ' DataView.Find searches the view's sort columns, so each sort here defines the
                ' lookup key. FindPrintObjectRow passes (group, name) and FindUserFormatRow passes
                ' (user_set_id, group, print_object_name) in exactly these column orders. The
                ' extra spaces inside the strings are only alignment.
                With Tables
                    .PrintObjectGroups.DefaultView.Sort = "[name]               Asc"
                    .PrintObjects.DefaultView.Sort = "[print_object_group] Asc, [name]               Asc"
                    .UserSets.DefaultView.Sort = "[id]                 Asc"
                    .UserFormats.DefaultView.Sort = "[user_set_id]        Asc, [print_object_group] Asc, [print_object_name]  Asc"
                End With

                ' ReadXml fills the tables already defined by the schema, so rows land in
                ' print_object_groups and print_objects by element name.
                .ReadXml(_SystemDataFile.FullName)

                Reload()
            End With
        End Sub

        ''' <summary>
        ''' Empties the two user tables and loads them again from the user file when it exists. When
        ''' the file is absent, the user tables stay empty while the system rows are kept.
        ''' </summary>
        Public Sub Reload()
            With Tables
                .UserSets.Clear()
                .UserFormats.Clear()
            End With

            With _UserDataFile
                ' A new FileInfo for the same path drops the cached state, so a user file created
                ' after the last check is seen by the Exists test below.
                If .Exists = False Then _UserDataFile = New FileInfo(.FullName)         ' This is to update existing DirectoryInfo associations.
            End With
            If _UserDataFile.Exists = True Then _DataSet.ReadXml(_UserDataFile.FullName)

            With Tables
                ' AcceptChanges marks the freshly loaded user rows Unchanged, so only later edits
                ' count as changes.
                .UserSets.AcceptChanges()
                .UserFormats.AcceptChanges()
            End With
        End Sub

        ''' <summary>
        ''' Mode is a bit set. For example, UserData Or Schema (5) writes the user file and the
        ''' schema but not the system file, and All (-1) writes all three. Tables are copied into a
        ''' separate DataSet because a DataTable can belong to only one DataSet at a time.
        ''' </summary>
        Public Sub Save(Optional ByVal Mode As SaveMode = SaveMode.UserData)
            Dim XmlDataSet As New DataSet("xml")

            _DataSet.AcceptChanges()

            With XmlDataSet
                ' Under implicit conversion, the And result is nonzero, and so True, only when
                ' that flag bit is set.
                If (Mode And SaveMode.UserData) Then
                    With .Tables
                        .Add(Tables.UserSets.Copy)
                        .Add(Tables.UserFormats.Copy)
                    End With
                    ' WriteXml writes only the data, under a root element named after the DataSet
                    ' ("xml"), without an inline schema.
                    .WriteXml(_UserDataFile.FullName)
                End If

                If (Mode And SaveMode.SystemData) Then
                    With .Tables
                        ' Clearing first keeps the user tables, which were added above, out of the
                        ' system file.
                        .Clear()
                        .Add(Tables.PrintObjectGroups.Copy)
                        .Add(Tables.PrintObjects.Copy)
                    End With
                    XmlDataSet.WriteXml(_SystemDataFile.FullName)
                End If
            End With

            If (Mode And SaveMode.Schema) Then
                ' The schema is written from the full working DataSet, so it covers all four
                ' tables.
                _DataSet.WriteXmlSchema(_SchemaFile.FullName)
            End If

            XmlDataSet.Dispose()
        End Sub

        Public Property CurrentUserSetID() As Integer
            Get
                Return -1
            End Get
            Set(ByVal Value As Integer)
            End Set
        End Property

        Public Function GetPrintFormat(ByVal PrintObjectGroup As String, ByVal PrintObjectName As String, Optional ByVal ExceptionIfNotFound As Boolean = True) As PrintFormat
            Return GetPrintFormat(CurrentUserSetID, PrintObjectGroup, PrintObjectName, ExceptionIfNotFound)
        End Function
        ''' <summary>
        ''' A missing print object either throws ArgumentException or, when ExceptionIfNotFound is
        ''' False, returns Nothing.
        ''' </summary>
        Public Function GetPrintFormat(ByVal UserSetID As Integer, ByVal PrintObjectGroup As String, ByVal PrintObjectName As String, Optional ByVal ExceptionIfNotFound As Boolean = True) As PrintFormat
            Dim PrintObjectRow As DataRow = FindPrintObjectRow(PrintObjectGroup, PrintObjectName)
            If PrintObjectRow Is Nothing AndAlso ExceptionIfNotFound Then Throw New ArgumentException("The requested PrintFormat is either missing or does not exist")
            If PrintObjectRow Is Nothing Then Return Nothing
            Return GetPrintFormat(UserSetID, PrintObjectRow)
        End Function

        Public Function GetPrintFormat(ByVal PrintObjectRow As DataRow) As PrintFormat
            Return GetPrintFormat(CurrentUserSetID, PrintObjectRow)
        End Function
        ''' <summary>
        ''' Looks up the user's override row for this object. When none exists, a PrintFormat is
        ''' returned around a new detached row filled with defaults. That row is not added to
        ''' UserFormats here, and IsNew reports this state.
        ''' </summary>
        Public Function GetPrintFormat(ByVal UserSetID As Integer, ByVal PrintObjectRow As DataRow) As PrintFormat
            ' Item returns an Object that is converted to String implicitly, so a DBNull in these
            ' columns would fail the conversion.
            Dim PrintObjectGroup As String = PrintObjectRow.Item("print_object_group")
            Dim PrintObjectName As String = PrintObjectRow.Item("name")
            Dim Row As DataRow = FindUserFormatRow(UserSetID, PrintObjectGroup, PrintObjectName)

            If Row Is Nothing Then
                Return New PrintFormat(PrintObjectRow, UserSetID)
            Else
                Return New PrintFormat(PrintObjectRow, Row)
            End If
        End Function

        ''' <summary>
        ''' All is -1, which has every bit set, so it includes any flag tested with And.
        ''' </summary>
        <Flags()> _
        Public Enum SaveMode
            All = -1
            UserData = &H1
            SystemData = &H2
            Schema = &H4
        End Enum

        ''' <summary>
        ''' The view is sorted by name, so this searches group names. The index refers to the sorted
        ''' view, not to the table, which is why the row is taken from the view item.
        ''' </summary>
        Friend Function FindPrintObjectGroupRow(ByVal PrintObjectGroup As String) As DataRow
            Dim RowIndex As Integer = Me.Tables.PrintObjectGroups.DefaultView.Find(PrintObjectGroup)
            If RowIndex = -1 Then Return Nothing
            Return Me.Tables.PrintObjectGroups.DefaultView.Item(RowIndex).Row
        End Function

        Friend Function FindPrintObjectRow(ByVal PrintObjectGroup As String, ByVal PrintObjectName As String) As DataRow
            ' The key values must follow the sort column order of the PrintObjects view: group
            ' first, then name.
            Dim Key() As Object = {PrintObjectGroup, PrintObjectName}
            Dim RowIndex As Integer = Tables.PrintObjects.DefaultView.Find(Key)
            If RowIndex = -1 Then Return Nothing
            Return Tables.PrintObjects.DefaultView.Item(RowIndex).Row
        End Function

        Friend Function FindUserFormatRow(ByVal UserSetID As Integer, ByVal PrintObjectGroup As String, ByVal PrintObjectName As String) As DataRow
            Dim Key() As Object = {UserSetID, PrintObjectGroup, PrintObjectName}
            Dim RowIndex As Integer = Tables.UserFormats.DefaultView.Find(Key)
            If RowIndex = -1 Then Return Nothing
            Return Tables.UserFormats.DefaultView.Item(RowIndex).Row
        End Function

        ''' <summary>
        ''' Gives the four tables names by role, so callers do not repeat the table name strings.
        ''' </summary>
        Public Class TablesClass
            Public ReadOnly PrintObjectGroups As DataTable
            Public ReadOnly PrintObjects As DataTable
            Public ReadOnly UserSets As DataTable
            Public ReadOnly UserFormats As DataTable

            Public Sub New(ByVal PrintObjectGroups As DataTable, ByVal PrintObjects As DataTable, ByVal UserSets As DataTable, _
                ByVal UserFormats As DataTable)
                Me.PrintObjectGroups = PrintObjectGroups
                Me.PrintObjects = PrintObjects
                Me.UserSets = UserSets
                Me.UserFormats = UserFormats
            End Sub
        End Class
    End Class

    ' SECTION: PrintFormat
    ' An individual Print Format object (a grouping of user set configurable formatting attributes)
    '-------------------------------------------------------------------------------------------------------------------------
    Public Class PrintFormat
        Public ReadOnly PrintObjectRow As DataRow           ' This row and UserSetRow allow manipulation with high-performance data-binding ( Also provides access to all fields, if necessary. )
        Public ReadOnly UserFormatRow As DataRow            ' When UserSetRow.RowState = DataRowState.Detached, it is a new print format

        ''' <summary>
        ''' Creates a new-format wrapper. NewRow gives a row with the UserFormats columns that is
        ''' not yet in the table, and its key columns are filled from the print object. Defaults
        ''' must be copied before UpdateColorVars parses the color strings.
        ''' </summary>
        Friend Sub New(ByVal PrintObjectRow As DataRow, ByVal UserSetID As Integer)
            Me.PrintObjectRow = PrintObjectRow

            With PrintFormatManager
                UserFormatRow = .Tables.UserFormats.NewRow
                UserFormatRow.Item("user_set_id") = UserSetID
                UserFormatRow.Item("print_object_group") = PrintObjectRow("print_object_group")
                UserFormatRow.Item("print_object_name") = PrintObjectRow("name")
            End With

            ResetToDefaults()
            UpdateColorVars()
        End Sub

        ''' <summary>
        ''' Wraps a stored override row. Only the colors are parsed, because the other properties
        ''' read the row directly.
        ''' </summary>
        Friend Sub New(ByVal PrintObjectRow As DataRow, ByVal UserFormatRow As DataRow)
            Me.PrintObjectRow = PrintObjectRow
            Me.UserFormatRow = UserFormatRow
            UpdateColorVars()
        End Sub

        Public ReadOnly Property PrintObjectGroup() As String
            Get
                Return PrintObjectRow.Item("print_object_group")
            End Get
        End Property

        Public ReadOnly Property PrintObjectName() As String
            Get
                Return PrintObjectRow.Item("name")
            End Get
        End Property

        ''' <summary>
        ''' Each mask is a single bit: 1, 2, 4, 8, 16 and 32. The 2 ^ n expressions are evaluated to
        ''' constants and converted to Short.
        ''' </summary>
        <Flags()> _
        Public Enum PrintFormatMask As Short
            All = -1
            FontMask = (2 ^ 0)
            AlignmentMask = (2 ^ 1)
            ColorMask = (2 ^ 2)
            PaddingMask = (2 ^ 3)
            VisibleMask = (2 ^ 4)
            TextMask = (2 ^ 5)
        End Enum

        ''' <summary>
        ''' Read from the print object row, so which properties one object exposes is decided by its
        ''' definition, not by user data.
        ''' </summary>
        Public ReadOnly Property FormatMask() As PrintFormatMask
            Get
                Return PrintObjectRow.Item("format_mask")
            End Get
        End Property

#Region " -= DIRECT MAPPINGS =-"

        ''' <summary>
        ''' Cached parsed colors. UpdateColorVars overwrites them only when ColorMask is set, and
        ''' the setters write them back as hex.
        ''' </summary>
        Private _ForeColor As Color = Color.Black
        Private _BackColor As Color = Color.Transparent

        Public Property ForeColor() As Color
            Get
                ' (Not FormatMask) And flag is nonzero only when the flag's bit is clear. For
                ' FormatMask = 5 (Font and Color), Not 5 And 4 gives 0, so access is allowed,
                ' while Not 5 And 2 (Alignment) gives 2, so the property throws.
                If (Not FormatMask) And PrintFormatMask.ColorMask Then ThrowPropertyException("ForeColor")
                Return Me._ForeColor
            End Get

            Set(ByVal Value As Color)
                If (Not FormatMask) And PrintFormatMask.ColorMask Then ThrowPropertyException("ForeColor")
                _ForeColor = Value
                ' Stored as hex of the ARGB value. Color.Black has ToArgb = -16777216, and Hex of
                ' that gives "FF000000".
                UserFormatRow.Item("fore_color") = Hex(_ForeColor.ToArgb)
            End Set
        End Property

        Public Property BackColor() As Color
            Get
                If (Not FormatMask) And PrintFormatMask.ColorMask Then ThrowPropertyException("BackColor")
                Return Me._BackColor
            End Get

            Set(ByVal Value As Color)
                If (Not FormatMask) And PrintFormatMask.ColorMask Then ThrowPropertyException("BackColor")
                _BackColor = Value
                UserFormatRow.Item("back_color") = Hex(_BackColor.ToArgb)
            End Set
        End Property

        ''' <summary>
        ''' Built on demand by Font. Each font setter resets it to Nothing, so the next read builds
        ''' a Font from the current values.
        ''' </summary>
        Private _CachedFont As Font = Nothing
        Public ReadOnly Property Font() As Font
            Get
                If (Not FormatMask) And PrintFormatMask.FontMask Then ThrowPropertyException("Font")

                If _CachedFont Is Nothing Then
                    ' FontName, FontSize and FontStyle each repeat the FontMask check, and the
                    ' values are read from the user format row.
                    _CachedFont = New Font(New FontFamily(FontName), FontSize, FontStyle)
                End If

                Return _CachedFont
            End Get
        End Property

        Public Property FontName() As String
            Get
                If (Not FormatMask) And PrintFormatMask.FontMask Then ThrowPropertyException("FontName")
                Return UserFormatRow.Item("font_name") & String.Empty      ' To ensure that a string and not nothing is returned.
            End Get
            Set(ByVal Value As String)
                If (Not FormatMask) And PrintFormatMask.FontMask Then ThrowPropertyException("FontName")
                ' Stored trimmed. A Nothing value would throw at Trim before anything is written.
                UserFormatRow.Item("font_name") = Value.Trim
                _CachedFont = Nothing
            End Set
        End Property

        Public Property FontSize() As Single
            Get
                If (Not FormatMask) And PrintFormatMask.FontMask Then ThrowPropertyException("FontSize")
                ' The column value is converted to Single implicitly, so the column must hold a
                ' non-null number.
                Return UserFormatRow.Item("font_size")
            End Get
            Set(ByVal Value As Single)
                If (Not FormatMask) And PrintFormatMask.FontMask Then ThrowPropertyException("FontSize")
                UserFormatRow.Item("font_size") = Value
                _CachedFont = Nothing
            End Set
        End Property

        Public Property FontStyle() As FontStyle
            Get
                If (Not FormatMask) And PrintFormatMask.FontMask Then ThrowPropertyException("FontStyle")
                Return UserFormatRow.Item("font_style")
            End Get
            Set(ByVal Value As FontStyle)
                If (Not FormatMask) And PrintFormatMask.FontMask Then ThrowPropertyException("FontStyle")
                UserFormatRow.Item("font_style") = Value
                _CachedFont = Nothing
            End Set
        End Property


        ''' <summary>
        ''' These integer values are what the "alignment" column stores.
        ''' </summary>
        Public Enum TextAlignment As Integer
            Left = 0
            Center = 1
            Right = 2
            Justify = 3
        End Enum

        Public Property Alignment() As TextAlignment
            Get
                If (Not FormatMask) And PrintFormatMask.AlignmentMask Then ThrowPropertyException("Alignment")
                Return UserFormatRow.Item("alignment")
            End Get
            Set(ByVal Value As TextAlignment)
                If (Not FormatMask) And PrintFormatMask.AlignmentMask Then ThrowPropertyException("Alignment")
                UserFormatRow.Item("alignment") = Value
            End Set
        End Property

        Public Property Text() As String
            Get
                If (Not FormatMask) And PrintFormatMask.TextMask Then ThrowPropertyException("Text")
                ' This getter has no & String.Empty, unlike FontName, so the column is expected to
                ' hold a non-null value.
                Return UserFormatRow.Item("text")
            End Get
            Set(ByVal Value As String)
                If (Not FormatMask) And PrintFormatMask.TextMask Then ThrowPropertyException("Text")
                UserFormatRow.Item("text") = Value
            End Set
        End Property

        Public Property PaddingBefore() As Single
            Get
                If (Not FormatMask) And PrintFormatMask.PaddingMask Then ThrowPropertyException("PaddingBefore")
                Return UserFormatRow.Item("padding_before")
            End Get
            Set(ByVal Value As Single)
                If (Not FormatMask) And PrintFormatMask.PaddingMask Then ThrowPropertyException("PaddingBefore")
                UserFormatRow.Item("padding_before") = Value
            End Set
        End Property

        Public Property PaddingAfter() As Single
            Get
                If (Not FormatMask) And PrintFormatMask.PaddingMask Then ThrowPropertyException("PaddingAfter")
                Return UserFormatRow.Item("padding_after")
            End Get
            Set(ByVal Value As Single)
                If (Not FormatMask) And PrintFormatMask.PaddingMask Then ThrowPropertyException("PaddingAfter")
                UserFormatRow.Item("padding_after") = Value
            End Set
        End Property

        Public Property Visible() As Boolean
            Get
                If (Not FormatMask) And PrintFormatMask.VisibleMask Then ThrowPropertyException("Visible")
                Return UserFormatRow.Item("visible")
            End Get
            Set(ByVal Value As Boolean)
                If (Not FormatMask) And PrintFormatMask.VisibleMask Then ThrowPropertyException("Visible")
                UserFormatRow.Item("visible") = Value
            End Set
        End Property

#End Region

#Region " -= INDIRECT MAPPINGS OR STRAIGHT FROM DATA ROW =- "

        Public ReadOnly Property Notes() As String
            Get
                ' In an instance member, a Static local is kept per object, so the notes are
                ' computed once on the first read. The two characters backslash and n are replaced
                ' with a newline, so "A\nB" becomes A, a line break, then B.
                Static m_NotesObject As String = (PrintObjectRow("notes") & String.Empty).Trim.replace("\n", ControlChars.NewLine)

                Return m_NotesObject
            End Get
        End Property

        ''' <summary>
        ''' Copies defaults only for field groups whose mask bit is set. Columns of disabled groups
        ''' keep their current values.
        ''' </summary>
        Public Sub ResetToDefaults()
            If FormatMask And PrintFormatMask.ColorMask Then
                SetFieldToDefault("fore_color")
                SetFieldToDefault("back_color")
            End If

            If FormatMask And PrintFormatMask.FontMask Then
                SetFieldToDefault("font_name")
                SetFieldToDefault("font_size")
                SetFieldToDefault("font_style")
            End If

            If FormatMask And PrintFormatMask.PaddingMask Then
                SetFieldToDefault("padding_before")
                SetFieldToDefault("padding_after")
            End If

            If FormatMask And PrintFormatMask.AlignmentMask Then SetFieldToDefault("alignment")
            If FormatMask And PrintFormatMask.VisibleMask Then SetFieldToDefault("visible")
            If FormatMask And PrintFormatMask.TextMask Then SetFieldToDefault("text")
        End Sub

#End Region

        Public Overrides Function ToString() As String
            Return PrintObjectRow.Item("display_name")
        End Function

        Public ReadOnly Property IsNew() As Boolean
            Get
                ' Detached means the row came from NewRow and has not been added to UserFormats.
                ' Adding it to the table changes the state, after which this reports False.
                Return UserFormatRow.RowState = DataRowState.Detached
            End Get
        End Property

        Private Sub SetFieldToDefault(ByVal FieldName As String)
            ' Relies on PrintObjects having columns with the same names as UserFormats, which hold
            ' the default values.
            UserFormatRow(FieldName) = PrintObjectRow(FieldName)
        End Sub

        Private Sub UpdateColorVars()
            If FormatMask And PrintFormatMask.ColorMask Then
                ' Parses the stored hex back to ARGB. "FF000000" parsed as a hex Int32 gives
                ' -16777216, which is black again, and "FFFFFF" gives 16777215, which is
                ' transparent white.
                Me._ForeColor = Color.FromArgb(Int32.Parse(UserFormatRow.Item("fore_color"), Globalization.NumberStyles.HexNumber))
                Me._BackColor = Color.FromArgb(Int32.Parse(UserFormatRow.Item("back_color"), Globalization.NumberStyles.HexNumber))
            End If
        End Sub

        ''' <summary>
        ''' Every masked getter and setter reports a blocked property through this
        ''' InvalidOperationException.
        ''' </summary>
        Private Sub ThrowPropertyException(ByVal PropertyName As String)
            Throw New InvalidOperationException(String.Format("{0} is not available for this PrintFormat", PropertyName))
        End Sub
    End Class

    ' SECTION: PhoneNumbers class
    ' Immutable class restricting access for better management of phone numbers
    '-------------------------------------------------------------------------------------------------------------------------
    Public Class PhoneNumbers
        ''' <summary>
        ''' The parent supplies both the DataRow that holds the phone columns and the Save call made
        ''' after each change.
        ''' </summary>
        Public ReadOnly ParentItem As Interfaces.IDataRowItem
        Protected ReadOnly HomeField As String
        Protected ReadOnly OfficeField As String
        Protected ReadOnly MobileField As String
        Protected ReadOnly FaxField As String

        ''' <summary>
        ''' The column names default to phone_home, phone_office, phone_mobile and phone_fax, and
        ''' can be overridden for rows that use other names.
        ''' </summary>
        Public Sub New(ByVal ParentItem As Interfaces.IDataRowItem, Optional ByVal HomeField As String = "phone_home", _
                Optional ByVal OfficeField As String = "phone_office", Optional ByVal MobileField As String = "phone_mobile", _
                Optional ByVal FaxField As String = "phone_fax")
            Me.ParentItem = ParentItem
            Me.HomeField = HomeField
            Me.OfficeField = OfficeField
            Me.MobileField = MobileField
            Me.FaxField = FaxField
        End Sub

        Public Property Home() As String
            Get
                ' & "" turns a DBNull or Nothing value into an empty string, so the getter never
                ' returns Nothing.
                Return ParentItem.DataRow.Item(HomeField) & ""
            End Get
            Set(ByVal Value As String)
                ' The value is trimmed before storing, and each setter calls the parent's
                ' Save(False) right after its own single write.
                ParentItem.DataRow.Item(HomeField) = Value.Trim
                ParentItem.Save(False)
            End Set
        End Property

        Public Property Office() As String
            Get
                Return ParentItem.DataRow.Item(OfficeField) & ""
            End Get
            Set(ByVal Value As String)
                ParentItem.DataRow.Item(OfficeField) = Value.Trim
                ParentItem.Save(False)
            End Set
        End Property

        Public Property Mobile() As String
            Get
                Return ParentItem.DataRow.Item(MobileField) & ""
            End Get
            Set(ByVal Value As String)
                ParentItem.DataRow.Item(MobileField) = Value.Trim
                ParentItem.Save(False)
            End Set
        End Property

        Public Property Fax() As String
            Get
                Return ParentItem.DataRow.Item(FaxField) & ""
            End Get
            Set(ByVal Value As String)
                ParentItem.DataRow.Item(FaxField) = Value.Trim
                ParentItem.Save(False)
            End Set
        End Property

        ''' <summary>
        ''' Writes all four columns and then saves once. Passing Nothing clears every number to an
        ''' empty string.
        ''' </summary>
        Public Sub CopyFrom(ByVal PhoneNumbersToCopy As PhoneNumbers)
            With Me.ParentItem
                If PhoneNumbersToCopy Is Nothing Then
                    With .DataRow
                        .Item(HomeField) = ""
                        .Item(OfficeField) = ""
                        .Item(MobileField) = ""
                        .Item(FaxField) = ""
                    End With
                Else
                    With .DataRow
                        .Item(HomeField) = PhoneNumbersToCopy.Home
                        .Item(OfficeField) = PhoneNumbersToCopy.Office
                        .Item(MobileField) = PhoneNumbersToCopy.Mobile
                        .Item(FaxField) = PhoneNumbersToCopy.Fax
                    End With
                End If
                .Save(False)
            End With
        End Sub

        ''' <summary>
        ''' Default property, so an instance can be indexed with a style to get the formatted text.
        ''' </summary>
        Default Public ReadOnly Property FormattedPhoneNumbers(ByVal LineFormatStyle As BriroZo.Enums.LineFormatStyleEnum, _
                Optional ByVal SingleLinePartSeparator As String = ", ") As String
            Get
                Return FormatPhoneNumbers(Home, Office, Mobile, Fax, LineFormatStyle, SingleLinePartSeparator)
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return Me.FormattedPhoneNumbers(BriroZo.Enums.LineFormatStyleEnum.SingleLine)
        End Function

        ''' <summary>
        ''' Skips empty numbers and puts the separator only between parts that are present. With
        ''' Home "555-1234", no office, Mobile "555-9" and SingleLine style, the result is "Home:
        ''' 555-1234, Mobile: 555-9". With LabelOnEnd, it is "555-1234 - Home", a line break, then
        ''' "555-9 - Mobile". The inputs must not be Nothing, because .Length is read from each one.
        ''' </summary>
        Public Shared Function FormatPhoneNumbers(ByVal Home As String, ByVal Office As String, ByVal Mobile As String, _
                ByVal Fax As String, ByVal LineFormatStyle As BriroZo.Enums.LineFormatStyleEnum, _
                Optional ByVal SingleLinePartSeparator As String = ", ") As String
            Dim sb As New System.Text.StringBuilder
            ' Only SingleLine uses the given separator. Every other style puts each part on its
            ' own line.
            Dim LinesSeparator As String = CStr(IIf(LineFormatStyle = BriroZo.Enums.LineFormatStyleEnum.SingleLine, SingleLinePartSeparator, ControlChars.NewLine))

            With sb
                If LineFormatStyle = BriroZo.Enums.LineFormatStyleEnum.LabelOnEnd Then
                    ' A nonzero Length converts to True, so only non-empty numbers are appended.
                    If Home.Length Then .Append(Home & " - Home")
                    If Office.Length Then
                        If .Length Then .Append(LinesSeparator)
                        .Append(Office & " - Office")
                    End If
                    If Mobile.Length Then
                        If .Length Then .Append(LinesSeparator)
                        .Append(Mobile & " - Mobile")
                    End If
                    If Fax.Length Then
                        If .Length Then .Append(LinesSeparator)
                        .Append(Fax & " - Fax")
                    End If
                Else
                    If Home.Length Then .Append(String.Format("Home: {0}", Home))
                    If Office.Length Then
                        If .Length Then .Append(LinesSeparator)
                        .Append(String.Format("Office: {0}", Office))
                    End If
                    If Mobile.Length Then
                        If .Length Then .Append(LinesSeparator)
                        .Append(String.Format("Mobile: {0}", Mobile))
                    End If
                    If Fax.Length Then
                        If .Length Then .Append(LinesSeparator)
                        .Append(String.Format("Fax: {0}", Fax))
                    End If
                End If
                Return .ToString
            End With
        End Function
    End Class

    ' SECTION: LookupList
    '-------------------------------------------------------------------------------------------------------------------------
    Public Class LookupList
        Inherits StringCollection

        ' Static and shared members for access to instances of LookupList
        '--------------------------------------------------------------------------
        Private Shared m_wrcxLookupLists As New BriroZo.Objects.WeakRefsCollection()

        ' Provides the sole access point for creation of lookup collections.
        '
        Public Shared Function GetInstance(ByVal FileName As String, ByVal LookupTypeName As String) As LookupList
            ' The key is the lowercased full path, so relative or differently cased names for the
            ' same file share one instance. When the lookup gives Nothing, a new list is built,
            ' and it registers itself.
            Dim oLookupList As LookupList = CType(m_wrcxLookupLists.GetExistingReference(New FileInfo(FileName).FullName.ToLower), LookupList)
            If oLookupList Is Nothing Then oLookupList = New LookupList(FileName, LookupTypeName)
            Return oLookupList
        End Function

        ' Instance members
        '--------------------------------------------------------------------------
        Public ReadOnly DataFile As FileInfo
        Private _LookupTypeName As String

        ' Prevent public access to Constructor.
        '
        Private Sub New(ByVal FileName As String, ByVal LookupTypeName As String)
            DataFile = New FileInfo(FileName)
            ' Registered under the same lowercased full path key that GetInstance searches.
            m_wrcxLookupLists.HoldReference(Me, DataFile.FullName.ToLower)

            ' A missing file is created holding just the type name. Otherwise Reload replaces the
            ' name with the file's first line.
            _LookupTypeName = LookupTypeName.Trim
            If Not DataFile.Exists Then
                Save()
            Else
                Reload()
            End If
        End Sub

        Public Property LookupTypeName() As String
            Get
                Return _LookupTypeName
            End Get
            Set(ByVal Value As String)
                _LookupTypeName = Value
            End Set
        End Property

        ''' <summary>
        ''' Duplicates are rejected by an exact, case-sensitive IndexOf, so "Foo" and "foo" can both
        ''' be added.
        ''' </summary>
        Public Shadows Function Add(ByVal Value As String) As Integer
            If Me.IndexOf(Value) <> -1 Then
                Throw New Exception("The item already exists in the lookup list.")

            Else
                ' return the index of the added item.
                Return MyBase.Add(Value)
            End If
        End Function

        Public Shadows Function IndexOf(ByVal Value As String) As Integer
            Return MyBase.IndexOf(Value)
        End Function

        ''' <summary>
        ''' Overwrites the file. The first line is the type name, followed by one trimmed value per
        ''' line, which is the layout Reload expects.
        ''' </summary>
        Public Sub Save()
            With New StreamWriter(DataFile.FullName)
                .WriteLine(_LookupTypeName)
                For Each sValue As String In Me
                    .WriteLine(sValue.Trim)
                Next
                .Close()
            End With
        End Sub

        ''' <summary>
        ''' Goes through the list's own Add, so a duplicate in the source throws, leaving only the
        ''' items before it in the list.
        ''' </summary>
        Public Sub CopyFrom(ByVal StringCollection As StringCollection)
            ' Clear yourself first.
            Me.Clear()

            ' Then copy in from the given collection
            For Each sValue As String In StringCollection
                Me.Add(sValue)
            Next
        End Sub

        ''' <summary>
        ''' Empties the list and then refills it from the file. Refresh makes Exists reflect the
        ''' current disk state, not a cached one.
        ''' </summary>
        Public Sub Reload()
            ' Clear current lookups.
            Me.Clear()

            Dim sLine As String

            ' Return immediately if the file doesn't exist.
            With DataFile
                .Refresh()
                If Not .Exists Then Exit Sub
            End With

            ' Reload from the file.
            With New StreamReader(DataFile.FullName)
              Try
                ' The first line is the type name. Every later non-blank line becomes one trimmed
                ' item, and a repeated item throws from Add, with the Finally still closing the
                ' reader.
                _LookupTypeName = .ReadLine.Trim
                Do
                    sLine = .ReadLine()
                    If sLine Is Nothing Then Exit Do
                    If sLine.Trim.Length > 0 Then
                        Me.Add(sLine.Trim)
                    End If
                Loop

              Finally
                .Close()
              End Try
            End With
        End Sub

        ''' <summary>
        ''' Joins the items with newlines, with none before the first item or after the last, and
        ''' returns an empty string for an empty list.
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim oSB As New System.Text.StringBuilder
            With oSB
                For Each sValue As String In Me
                    If .Length Then .Append(ControlChars.NewLine)
                    .Append(sValue)
                Next
                Return .ToString
            End With
        End Function

    End Class

End Namespace
