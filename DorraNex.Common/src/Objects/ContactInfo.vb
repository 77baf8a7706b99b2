' Wraps a contact data row, reading and writing contact fields by configurable column names and
' handing street, city, state and zip to a BriroZo Address built over the same row. String getters
' go through SafeGetString, which gives an empty string when there is no row and otherwise a
' trimmed text form of the cell, while setters write the value straight into the row. The photo is
' reached by reflection on the row's own runtime type, looked up once and cached. Format joins the
' non-blank parts one per line, and both ToString and ShouldPrint rest on it.
Imports System.Text

Namespace Objects
    Public Class ContactInfo

        #Region "Member Variables"

        ''' <summary>
        ''' AllButName makes Format leave out the name line; All puts it first.
        ''' </summary>
        Public Enum Formatoptions
            All = 0
            AllButName = 1
        End Enum

        ''' <summary>
        ''' These are the minimum required fields
        ''' </summary>
        ''' <remarks>The rest are in the address</remarks>
        Public ReadOnly DataRow As DataRow
        Public ReadOnly Address As BriroZo.Objects.Address

        ''' <summary>
        ''' Default column names; the long constructor replaces every one of them, and being
        ''' ReadOnly they can change only inside a constructor.
        ''' </summary>
        Public ReadOnly IDField As String = "ID"
        Public ReadOnly NameField As String = "Name"
        Public ReadOnly PhotoField As String = "Photo"
        Public ReadOnly CompanyField As String = "Company"
        Public ReadOnly JobTitleField As String = "JobTitle"
        Public ReadOnly PhoneBusinessField As String = "PhoneBusiness"
        Public ReadOnly PhoneFaxField As String = "PhoneFax"
        Public ReadOnly PhoneHomeField As String = "PhoneHome"
        Public ReadOnly PhoneMobileField As String = "PhoneMobile"
        Public ReadOnly PhoneOtherField As String = "PhoneOther"
        Public ReadOnly Email1Field As String = "Email1"
        Public ReadOnly Email2Field As String = "Email2"
        Public ReadOnly NotesField As String = "Notes"
        ''' <summary>
        ''' Starts as an empty array rather than Nothing; it is only stored and returned, and Format
        ''' does not use it.
        ''' </summary>
        Private p_ContactTypes As String() = New String() {}
        ''' <summary>
        ''' Cached result of the reflection lookup for the photo property, filled on the first Photo
        ''' access.
        ''' </summary>
        Private p_PhotoPropertyInfo As System.Reflection.PropertyInfo

        #End Region

        #Region "Public Properties"

        ''' <summary>
        ''' Keeps the default column names and passes only the row to Address.
        ''' </summary>
        Public Sub New(ByVal DataRow As DataRow)
            Me.DataRow = DataRow
            Address = New BriroZo.Objects.Address(DataRow)
        End Sub

        ''' <summary>
        ''' Street, city, state and zip column names go only to the Address; all the other names
        ''' replace this object's defaults.
        ''' </summary>
        Public Sub New(ByVal DataRow As DataRow, ByVal IDField As String, ByVal NameField As String, ByVal PhotoField As String, _
                       ByVal CompanyField As String, ByVal JobTitleField As String, ByVal StreetField As String, _
                       ByVal CityField As String, ByVal StateField As String, ByVal ZipField As String, ByVal PhoneBusinessField As String, _
                       ByVal PhoneFaxField As String, ByVal PhoneHomeField As String, ByVal PhoneMobileField As String, _
                       ByVal PhoneOtherField As String, ByVal Email1Field As String, ByVal Email2Field As String, ByVal NotesField As String)
            Me.DataRow = DataRow

            Me.IDField = IDField
            Me.NameField = NameField
            Me.PhotoField = PhotoField
            Me.CompanyField = CompanyField
            Me.JobTitleField = JobTitleField
            Me.PhoneBusinessField = PhoneBusinessField
            Me.PhoneFaxField = PhoneFaxField
            Me.PhoneHomeField = PhoneHomeField
            Me.PhoneMobileField = PhoneMobileField
            Me.PhoneOtherField = PhoneOtherField
            Me.Email1Field = Email1Field
            Me.Email2Field = Email2Field
            Me.NotesField = NotesField

            Address = New BriroZo.Objects.Address(DataRow, StreetField, CityField, StateField, ZipField)
        End Sub

        Public Property ID() As Integer
            Get
                ' Casts the raw cell, so a DBNull ID throws instead of reading as zero.
                Return CType(DataRow(IDField), Integer)
            End Get
            Set(ByVal Value As Integer)
                DataRow(IDField) = Value
            End Set
        End Property

        Public Property Name() As String
            Get
                ' Like the other string getters this returns a trimmed string and never Nothing,
                ' while the setter stores Value exactly as given, untrimmed.
                Return SafeGetString(NameField)
            End Get
            Set(ByVal Value As String)
                DataRow(NameField) = Value
            End Set
        End Property

        Public Property Company() As String
            Get
                Return SafeGetString(CompanyField)
            End Get
            Set(ByVal Value As String)
                DataRow(CompanyField) = Value
            End Set
        End Property

        Public Property JobTitle() As String
            Get
                Return SafeGetString(JobTitleField)
            End Get
            Set(ByVal Value As String)
                DataRow(JobTitleField) = Value
            End Set
        End Property

        Public Property PhoneBusiness() As String
            Get
                Return SafeGetString(PhoneBusinessField)
            End Get
            Set(ByVal Value As String)
                DataRow(PhoneBusinessField) = Value
            End Set
        End Property

        Public Property PhoneFax() As String
            Get
                Return SafeGetString(PhoneFaxField)
            End Get
            Set(ByVal Value As String)
                DataRow(PhoneFaxField) = Value
            End Set
        End Property

        Public Property PhoneHome() As String
            Get
                Return SafeGetString(PhoneHomeField)
            End Get
            Set(ByVal Value As String)
                DataRow(PhoneHomeField) = Value
            End Set
        End Property

        Public Property PhoneMobile() As String
            Get
                Return SafeGetString(PhoneMobileField)
            End Get
            Set(ByVal Value As String)
                DataRow(PhoneMobileField) = Value
            End Set
        End Property

        Public Property PhoneOther() As String
            Get
                Return SafeGetString(PhoneOtherField)
            End Get
            Set(ByVal Value As String)
                DataRow(PhoneOtherField) = Value
            End Set
        End Property

        Public Property Email1() As String
            Get
                Return SafeGetString(Email1Field)
            End Get
            Set(ByVal Value As String)
                DataRow(Email1Field) = Value
            End Set
        End Property

        Public Property Email2() As String
            Get
                Return SafeGetString(Email2Field)
            End Get
            Set(ByVal Value As String)
                DataRow(Email2Field) = Value
            End Set
        End Property

        Public Property Notes() As String
            Get
                Return SafeGetString(NotesField)
            End Get
            Set(ByVal Value As String)
                DataRow(NotesField) = Value
            End Set
        End Property

        ''' <summary>
        ''' True when Format with all parts, name included, yields any text; a row whose every part,
        ''' address included, is blank gives an empty string and so False.
        ''' </summary>
        Public ReadOnly Property ShouldPrint() As Boolean
            Get
                Return Format.Length > 0
            End Get
        End Property

        Public Property ContactTypes() As String()
            Get
                Return Me.p_ContactTypes
            End Get
            Set(ByVal Value As String())
                Me.p_ContactTypes = Value
            End Set
        End Property

        ''' <summary>
        ''' The photo is a property named by PhotoField with type Image on the row's runtime type,
        ''' such as a typed DataRow subclass; a plain DataRow has no such property, so the getter
        ''' returns Nothing and the setter does nothing.
        ''' </summary>
        Public Property Photo() As System.Drawing.Image
            Get
                ' Nothing also marks "not yet looked up", so a failed lookup is retried on every
                ' access.
                If p_PhotoPropertyInfo Is Nothing Then
                    p_PhotoPropertyInfo = GetPropertyInfo(PhotoField, GetType(System.Drawing.Image))
                End If
                If p_PhotoPropertyInfo Is Nothing Then
                    Return Nothing
                End If
                Return DirectCast(p_PhotoPropertyInfo.GetValue(DataRow, Nothing), System.Drawing.Image)
            End Get
            Set(ByVal Value As System.Drawing.Image)
                If p_PhotoPropertyInfo Is Nothing Then
                    p_PhotoPropertyInfo = GetPropertyInfo(PhotoField, GetType(System.Drawing.Image))
                End If
                If p_PhotoPropertyInfo Is Nothing Then
                    Return
                End If
                p_PhotoPropertyInfo.SetValue(DataRow, Value, Nothing)
            End Set
        End Property

        #End Region

        ''' <summary>
        ''' Matches by both name and return type, so a property with that name but another type is
        ''' not found.
        ''' </summary>
        Private Function GetPropertyInfo(ByVal PropertyName As String, ByVal PropertyType As System.Type) As System.Reflection.PropertyInfo
            Dim T As System.Type = DataRow.GetType
            Return T.GetProperty(PropertyName, PropertyType)
        End Function

        ''' <summary>
        ''' Returns empty when there is no row; otherwise appending an empty string turns the cell
        ''' into text, which is then trimmed, so "  Smith " reads as "Smith". A column name not in
        ''' the table still throws.
        ''' </summary>
        Private Function SafeGetString(ByVal field As String) As String
            If DataRow Is Nothing Then
                Return String.Empty
            Else
                Return CType(DataRow(field) & String.Empty, String).Trim
            End If
        End Function

        ''' <summary>
        ''' Shorthand for Format with all parts, name included.
        ''' </summary>
        Public Function Format() As String
            Return Format(Formatoptions.All)
        End Function

        ''' <summary>
        ''' Builds lines in a fixed order: name (only for All), job title, company, address, the
        ''' five phones each followed by its kind, then both emails. For example, a name plus
        ''' business phone 555, with the address and all else blank, gives two lines: the name, then
        ''' "555 - Business".
        ''' </summary>
        Public Function Format(ByVal Options As Formatoptions) As String
            Dim StrBuilder As New StringBuilder

            If Options = ContactInfo.Formatoptions.All Then
                Append(StrBuilder, Name)
            End If
            Append(StrBuilder, JobTitle)
            Append(StrBuilder, Company)

            ' The address text may itself span several lines; it is added as one chunk and trimmed
            ' like the other parts.
            Append(StrBuilder, Address.Format)

            ' A Nothing prefix concatenates as empty; the suffix labels which phone this is.
            Append(StrBuilder, PhoneBusiness, Nothing, " - Business")
            Append(StrBuilder, PhoneFax, Nothing, " - Fax")
            Append(StrBuilder, PhoneHome, Nothing, " - Home")
            Append(StrBuilder, PhoneMobile, Nothing, " - Mobile")
            Append(StrBuilder, PhoneOther, Nothing, " - Other")

            Append(StrBuilder, Email1)
            Append(StrBuilder, Email2)

            Return StrBuilder.ToString
        End Function

        ''' <summary>
        ''' Gives the full multi-line form, name included.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Format()
        End Function

        Private Sub Append(ByVal sb As StringBuilder, ByVal Text As String)
            Append(sb, Text, Nothing, Nothing)
        End Sub

        ''' <summary>
        ''' Skips Nothing and whitespace-only text, so blank parts leave no empty lines; a CRLF goes
        ''' before each part except the first, and the text is trimmed before prefix and suffix are
        ''' added.
        ''' </summary>
        Private Sub Append(ByVal sb As StringBuilder, ByVal Text As String, ByVal Prefix As String, ByVal Suffix As String)
            If Text IsNot Nothing Then
                If Text.Trim.Length = 0 Then
                    Exit Sub
                End If

                With sb
                    If .Length <> 0 Then
                        .Append(vbCrLf)
                    End If
                    .Append(Prefix & Text.Trim & Suffix)
                End With
            End If
        End Sub
    End Class
End Namespace
