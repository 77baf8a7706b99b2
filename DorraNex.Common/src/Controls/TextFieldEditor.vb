' Shows up to eight labelled text boxes in a two-column table and moves their text to and from
' named columns of a DataRow. UpdateUIFromData fills the boxes from the row, and UpdateDataFromUI
' writes trimmed box text back. In both directions only fields whose FieldNVisible flag is True
' are used, and each such field reads its column name from FieldNDataField. Any edit in any box
' reaches one shared handler, which sets DirtyStateManager.IsDirty. Loading from a row turns
' DirtyStateManager.Enabled off first and back on at the end. The label texts and the first
' column's width are captured right after InitializeComponent, and the designer's ShouldSerialize
' and Reset methods compare against those captured values.
Option Compare Text

Imports System.ComponentModel

Namespace Controls
Public Class TextFieldEditor
    Inherits System.Windows.Forms.UserControl

#Region "Member Variables"
    ''' <summary>
    ''' Holds the ReadOnly value that was last set. The setter also pushes it to all eight boxes, so
    ''' this field is only a record of the last call.
    ''' </summary>
    Private _ReadOnly As Boolean = False
    ''' <summary>
    ''' This holds the designer width of the label column (60) and is the baseline for
    ''' ShouldSerializeDividerPos and ResetDividerPos.
    ''' </summary>
    Private OrigDividerPos As Single
    ''' <summary>
    ''' These hold the label texts as InitializeComponent left them. They are filled once in the
    ''' constructor and never change afterwards, so each ResetFieldNLabel always returns its label
    ''' to that first text.
    ''' </summary>
    Private OrigField1Label As String
    Private OrigField2Label As String
    Private OrigField3Label As String
    Private OrigField4Label As String
    Private OrigField5Label As String
    Private OrigField6Label As String
    Private OrigField7Label As String
    Private OrigField8Label As String

    ''' <summary>
    ''' Each field holds the column name used for its field in UpdateUIFromData and
    ''' UpdateDataFromUI. The default is empty and nothing here checks the name, so a visible field
    ''' must be given a real column of the row before either method runs.
    ''' </summary>
    Private _Field1DataField As String = String.Empty
    Private _Field2DataField As String = String.Empty
    Private _Field3DataField As String = String.Empty
    Private _Field4DataField As String = String.Empty
    Private _Field5DataField As String = String.Empty
    Private _Field6DataField As String = String.Empty
    Private _Field7DataField As String = String.Empty
    Private _Field8DataField As String = String.Empty
    ''' <summary>
    ''' The visibility flags are kept apart from the controls' own Visible. A WinForms control reads
    ''' back False while its parent is hidden, so reading the controls would report hidden fields
    ''' whenever the whole editor is off screen.
    ''' </summary>
    Private _Field1Visible As Boolean = True
    Private _Field2Visible As Boolean = True
    Private _Field3Visible As Boolean = True
    Private _Field4Visible As Boolean = True
    Private _Field5Visible As Boolean = True
    Private _Field6Visible As Boolean = True
    Private _Field7Visible As Boolean = True
    Private _Field8Visible As Boolean = True
    ''' <summary>
    ''' The same flag is handed to all eight boxes. Only the setter applies it, so the boxes keep
    ''' their designer value until the property is set.
    ''' </summary>
    Private _UseSpellCheck As Boolean
    Private _UseThesaurus As Boolean
#End Region

#Region "Events"
    Public Shadows Event PhoneTextChanged(ByVal Sender As Object, ByVal E As System.EventArgs)
    ''' <summary>
    ''' Raises PhoneTextChanged with this control as the sender and passes the caller's EventArgs
    ''' through unchanged.
    ''' </summary>
    Protected Overloads Sub OnPhoneTextChanged(ByVal e As EventArgs)
        RaiseEvent PhoneTextChanged(Me, e)
    End Sub
#End Region

#Region "Constructor"
    ''' <summary>
    ''' The snapshots of DividerPos and the eight labels must come after InitializeComponent. Before
    ''' that call the labels and the table do not exist, and the baseline used by ShouldSerialize
    ''' and Reset would be wrong or would throw.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        OrigDividerPos = DividerPos
        OrigField1Label = Field1Label
        OrigField2Label = Field2Label
        OrigField3Label = Field3Label
        OrigField4Label = Field4Label
        OrigField5Label = Field5Label
        OrigField6Label = Field6Label
        OrigField7Label = Field7Label
        OrigField8Label = Field8Label

        Brirozo.Utils.Development.IsRunTime()
    End Sub
#End Region

#Region "Public Properties"

#Region "DataField Properties"
    ''' <summary>
    ''' This is plain storage with no check. A bad or empty name only fails later, when a DataRow is
    ''' indexed with it.
    ''' </summary>
    <Category("Data")> _
    Public Property Field1DataField() As String
        Get
            Return _Field1DataField
        End Get
        Set(ByVal value As String)
            _Field1DataField = value
        End Set
    End Property

    <Category("Data")> _
    Public Property Field2DataField() As String
        Get
            Return _Field2DataField
        End Get
        Set(ByVal value As String)
            _Field2DataField = value
        End Set
    End Property

    <Category("Data")> _
    Public Property Field3DataField() As String
        Get
            Return _Field3DataField
        End Get
        Set(ByVal value As String)
            _Field3DataField = value
        End Set
    End Property

    <Category("Data")> _
    Public Property Field4DataField() As String
        Get
            Return _Field4DataField
        End Get
        Set(ByVal value As String)
            _Field4DataField = value
        End Set
    End Property

    <Category("Data")> _
    Public Property Field5DataField() As String
        Get
            Return _Field5DataField
        End Get
        Set(ByVal value As String)
            _Field5DataField = value
        End Set
    End Property

    <Category("Data")> _
    Public Property Field6DataField() As String
        Get
            Return _Field6DataField
        End Get
        Set(ByVal value As String)
            _Field6DataField = value
        End Set
    End Property

    <Category("Data")> _
    Public Property Field7DataField() As String
        Get
            Return _Field7DataField
        End Get
        Set(ByVal value As String)
            _Field7DataField = value
        End Set
    End Property

    <Category("Data")> _
    Public Property Field8DataField() As String
        Get
            Return _Field8DataField
        End Get
        Set(ByVal value As String)
            _Field8DataField = value
        End Set
    End Property
#End Region


#Region "VisibleFieldX Properties"
    <Category("Appearance")> _
    Public Property Field1Label() As String
        Get
            ' There is no backing field. The text lives only in lblField1, so the constructor's
            ' snapshot reads the designer text straight from the label.
            Return lblField1.Text
        End Get
        Set(ByVal value As String)
            lblField1.Text = value
        End Set
    End Property
    Private Function ShouldSerializeField1Label() As Boolean
        ' The file uses Option Compare Text, so this comparison is made ordinal. A label changed only
        ' in letter case, such as "field1:" against "Field1:", is serialized by the designer.
        Return Not String.Equals(Field1Label, OrigField1Label)
    End Function

    ''' <summary>
    ''' Restores the text captured in the constructor. Once this runs, ShouldSerializeField1Label
    ''' returns False and the designer stops writing the property.
    ''' </summary>
    Public Sub ResetField1Label()
        Field1Label = OrigField1Label
    End Sub
    <Category("Appearance")> _
    Public Property Field2Label() As String
        Get
            Return lblField2.Text
        End Get
        Set(ByVal value As String)
            lblField2.Text = value
        End Set
    End Property
    Private Function ShouldserializeField2Label() As Boolean
        Return Not String.Equals(Field2Label, OrigField2Label)
    End Function
    Public Sub ResetField2Label()
        Field2Label = OrigField2Label
    End Sub
    <Category("Appearance")> _
    Public Property Field3Label() As String
        Get
            Return lblField3.Text
        End Get
        Set(ByVal value As String)
            lblField3.Text = value
        End Set
    End Property
    Private Function ShouldSerializeField3Label() As Boolean
        Return Not String.Equals(Field3Label, OrigField3Label)
    End Function
    Public Sub ResetField3Label()
        Field3Label = OrigField3Label
    End Sub

    <Category("Appearance")> _
    Public Property Field4Label() As String
        Get
            Return lblField4.Text
        End Get
        Set(ByVal value As String)
            lblField4.Text = value
        End Set
    End Property
    Private Function ShouldSerializeField4Label() As Boolean
        Return Not String.Equals(Field4Label, OrigField4Label)
    End Function

    Public Sub ResetField4Label()
        Field4Label = OrigField4Label
    End Sub
    <Category("Appearance")> _
    Public Property Field5Label() As String
        Get
            Return lblField5.Text
        End Get
        Set(ByVal value As String)
            lblField5.Text = value
        End Set
    End Property

    Private Function ShouldSerializeField5Label() As Boolean
        Return Not String.Equals(Field5Label, OrigField5Label)
    End Function

    Public Sub ResetField5Label()
        Field5Label = OrigField5Label
    End Sub

    <Category("Appearance")> _
    Public Property Field6Label() As String
        Get
            Return lblField6.Text
        End Get
        Set(ByVal value As String)
            lblField6.Text = value
        End Set
    End Property
    Private Function ShouldSerializeField6Label() As Boolean
        Return Not String.Equals(Field6Label, OrigField6Label)
    End Function

    Public Sub ResetField6Label()
        Field6Label = OrigField6Label
    End Sub

    <Category("Appearance")> _
    Public Property Field7Label() As String
        Get
            Return lblField7.Text
        End Get
        Set(ByVal value As String)
            lblField7.Text = value
        End Set
    End Property
    Private Function ShouldSerializeField7Label() As Boolean
        Return Not String.Equals(Field7Label, OrigField7Label)
    End Function

    Public Sub ResetField7Label()
        Field7Label = OrigField7Label
    End Sub
    <Category("Appearance")> _
    Public Property Field8Label() As String
        Get
            Return lblField8.Text
        End Get
        Set(ByVal value As String)
            lblField8.Text = value
        End Set
    End Property
    Private Function ShouldSerializeField8Label() As Boolean
        Return Not String.Equals(Field8Label, OrigField8Label)
    End Function
    Public Sub ResetField8Label()
        Field8Label = OrigField8Label
    End Sub
    <DefaultValue(True), _
        Category("Appearance")> _
    Public Property Field1Visible() As Boolean
        Get
            Return _Field1Visible
        End Get
        Set(ByVal Value As Boolean)
            ' The flag is stored first, and then the box and its label are both shown or hidden,
            ' so the pair always stays together. A hidden field is also skipped by
            ' UpdateUIFromData and UpdateDataFromUI.
            _Field1Visible = Value
            tbField1.Visible = Value
            lblField1.Visible = Value

        End Set
    End Property

    '''<summary>
    '''Gets or sets a value indicating whether the second field is visible.
    '''</summary>
    <DefaultValue(True), _
        Category("Appearance")> _
    Public Property Field2Visible() As Boolean
        Get
            Return _Field2Visible
        End Get
        Set(ByVal Value As Boolean)
            _Field2Visible = Value
            tbField2.Visible = Value
            lblField2.Visible = Value

        End Set
    End Property

    '''<summary>
    '''Gets or sets a value indicating whether the third field is visible.
    '''</summary>
    <DefaultValue(True), _
        Category("Appearance")> _
    Public Property Field3Visible() As Boolean
        Get
            Return _Field3Visible
        End Get
        Set(ByVal Value As Boolean)
            _Field3Visible = Value
            tbField3.Visible = Value
            lblField3.Visible = Value

        End Set
    End Property

    '''<summary>
    '''Gets or sets a value indicating whether the fourth field is visible.
    '''</summary>
    <DefaultValue(True), _
        Category("Appearance")> _
    Public Property Field4Visible() As Boolean
        Get
            Return _Field4Visible
        End Get
        Set(ByVal Value As Boolean)
            _Field4Visible = Value
            tbField4.Visible = Value
            lblField4.Visible = Value

        End Set
    End Property

    '''<summary>
    '''Gets or sets a value indicating whether the fifth field is visible.
    '''</summary>
    <DefaultValue(True), _
        Category("Appearance")> _
    Public Property Field5Visible() As Boolean
        Get
            Return _Field5Visible
        End Get
        Set(ByVal Value As Boolean)
            _Field5Visible = Value
            tbField5.Visible = Value
            lblField5.Visible = Value

        End Set
    End Property

    <DefaultValue(True), _
        Category("Appearance")> _
    Public Property Field6Visible() As Boolean
        Get
            Return _Field6Visible
        End Get
        Set(ByVal Value As Boolean)
            _Field6Visible = Value
            tbField6.Visible = Value
            lblField6.Visible = Value

        End Set
    End Property

    '''<summary>
    '''Gets or sets a value indicating whether the seventh field is visible.
    '''</summary>
    <DefaultValue(True), _
        Category("Appearance")> _
    Public Property Field7Visible() As Boolean
        Get
            Return _Field7Visible
        End Get
        Set(ByVal Value As Boolean)
            _Field7Visible = Value
            tbField7.Visible = Value
            lblField7.Visible = Value

        End Set
    End Property

    '''<summary>
    '''Gets or sets a value indicating whether the eighth field is visible.
    '''</summary>
    <DefaultValue(True), _
        Category("Appearance")> _
    Public Property Field8Visible() As Boolean
        Get
            Return _Field8Visible
        End Get
        Set(ByVal Value As Boolean)
            _Field8Visible = Value
            tbField8.Visible = Value
            lblField8.Visible = Value

        End Set
    End Property
#End Region

#Region "FieldXValue Properties"
    ''' <summary>
    ''' The getter always trims, so surrounding blanks typed by the user never reach the DataRow.
    ''' For example, "  Smith  " reads back as "Smith".
    ''' </summary>
    <DefaultValue(""), Category("Data")> Public Property Field1Value() As String
        Get
            Return tbField1.Text.Trim
        End Get
        Set(ByVal value As String)
            ' Nothing clears the box and any other value is trimmed before it is stored. Setting "
            ' Ann " leaves "Ann" in the box, and the change raises TextChanged, which reaches the
            ' shared handler.
            If value Is Nothing Then
                tbField1.Clear()
            Else
                tbField1.Text = value.Trim
            End If
        End Set
    End Property

    <DefaultValue(""), Category("Data")> Public Property Field2Value() As String
        Get
            Return tbField2.Text.Trim
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                tbField2.Clear()
            Else
                tbField2.Text = value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike fields 1 and 2, this setter stores the value as given. Setting "  Ann " leaves the
    ''' blanks visible in the box, yet Field3Value still reads back "Ann", and that trimmed text is
    ''' what UpdateDataFromUI writes.
    ''' </summary>
    <DefaultValue(""), Category("Data")> Public Property Field3Value() As String
        Get
            Return tbField3.Text.Trim
        End Get
        Set(ByVal value As String)
            tbField3.Text = value
        End Set
    End Property

    <DefaultValue(""), Category("Data")> Public Property Field4Value() As String
        Get
            Return tbField4.Text.Trim
        End Get
        Set(ByVal value As String)
            tbField4.Text = value
        End Set
    End Property

    <DefaultValue(""), Category("Data")> Public Property Field5Value() As String
        Get
            Return tbField5.Text.Trim
        End Get
        Set(ByVal value As String)
            tbField5.Text = value
        End Set
    End Property

    <DefaultValue(""), Category("Data")> Public Property Field6Value() As String
        Get
            Return tbField6.Text.Trim
        End Get
        Set(ByVal value As String)
            tbField6.Text = value
        End Set
    End Property

    <DefaultValue(""), Category("Data")> Public Property Field7Value() As String
        Get
            Return tbField7.Text.Trim
        End Get
        Set(ByVal value As String)
            tbField7.Text = value
        End Set
    End Property

    <DefaultValue(""), Category("Data")> Public Property Field8Value() As String
        Get
            Return tbField8.Text.Trim
        End Get
        Set(ByVal value As String)
            tbField8.Text = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' All eight boxes are switched together, whether they are visible or hidden. Labels and the
    ''' dirty tracking are left as they are.
    ''' </summary>
    <DefaultValue(False), _
     Category("Behavior")> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal value As Boolean)
            _ReadOnly = value
            tbField1.ReadOnly = _ReadOnly
            tbField2.ReadOnly = _ReadOnly
            tbField3.ReadOnly = _ReadOnly
            tbField4.ReadOnly = _ReadOnly
            tbField5.ReadOnly = _ReadOnly
            tbField6.ReadOnly = _ReadOnly
            tbField7.ReadOnly = _ReadOnly
            tbField8.ReadOnly = _ReadOnly

        End Set
    End Property

    <DefaultValue(False), _
     Category("Behavior")>
    Public Property UseSpellCheck() As Boolean
        Get
            Return _UseSpellCheck
        End Get
        Set(ByVal value As Boolean)
            _UseSpellCheck = value
            tbField1.UseSpellChecker = _UseSpellCheck
            tbField2.UseSpellChecker = _UseSpellCheck
            tbField3.UseSpellChecker = _UseSpellCheck
            tbField4.UseSpellChecker = _UseSpellCheck
            tbField5.UseSpellChecker = _UseSpellCheck
            tbField6.UseSpellChecker = _UseSpellCheck
            tbField7.UseSpellChecker = _UseSpellCheck
            tbField8.UseSpellChecker = _UseSpellCheck
        End Set
    End Property

    ''' <summary>
    ''' Works the same way as UseSpellCheck. Every box gets the same UseThesaurus value, and there
    ''' is no way to set it for a single field.
    ''' </summary>
    <DefaultValue(False), _
     Category("Behavior")>
    Public Property UseThesaurus() As Boolean
        Get
            Return _UseThesaurus
        End Get
        Set(ByVal value As Boolean)
            _UseThesaurus = value
            tbField1.UseThesaurus = _UseThesaurus
            tbField2.UseThesaurus = _UseThesaurus
            tbField3.UseThesaurus = _UseThesaurus
            tbField4.UseThesaurus = _UseThesaurus
            tbField5.UseThesaurus = _UseThesaurus
            tbField6.UseThesaurus = _UseThesaurus
            tbField7.UseThesaurus = _UseThesaurus
            tbField8.UseThesaurus = _UseThesaurus
        End Set
    End Property

    '''<summary>
    '''Gets or sets the divider position between the labels and the textboxes
    '''</summary>
    <Category("Layout")> _
    Public Property DividerPos() As Single
        Get
            ' This is the width of the table's first column, the one holding the labels. As with
            ' any TableLayoutPanel ColumnStyle, it counts pixels or a percentage depending on that
            ' style's SizeType, which this property does not change.
            Return tlpMain.ColumnStyles(0).Width
        End Get
        Set(ByVal Value As Single)
            tlpMain.ColumnStyles(0).Width = Value
        End Set
    End Property

    ''' <summary>
    ''' This is an exact Single comparison with the width captured after InitializeComponent. Any
    ''' change at all, even a fraction, makes the designer write the value.
    ''' </summary>
    Private Function ShouldSerializeDividerPos() As Boolean
        Return (DividerPos <> OrigDividerPos)
    End Function

    '''<Summary>
    '''Resets the divider position to its original value
    '''</Summary>
    Public Sub ResetDividerPos()
        ' This restores the width captured in the constructor.
        DividerPos = OrigDividerPos
    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Empties every box, hidden ones included, but leaves the labels, the data field names and the
    ''' flags alone. If a box had text, its TextChanged reaches TextChangedHandler, so clearing
    ''' marks the state dirty while DirtyStateManager is enabled.
    ''' </summary>
    Public Sub Clear()
        tbField1.Clear()
        tbField2.Clear()
        tbField3.Clear()
        tbField4.Clear()
        tbField5.Clear()
        tbField6.Clear()
        tbField7.Clear()
        tbField8.Clear()
    End Sub
    ''' <summary>
    ''' Copies each visible field's column into its box and leaves hidden boxes untouched. The value
    ''' setters raise TextChanged, which sets IsDirty, so the whole load runs while
    ''' DirtyStateManager.Enabled is False. After this call, Enabled is True whatever it was before.
    ''' </summary>
    Public Sub UpdateUIFromData(ByVal DataRow As DataRow)
        ' ** Temporarily disable the changed state while updating data from the datarow.
        DirtyStateManager.Enabled = False

        ' A hidden field keeps whatever text its box already held, because its column is never
        ' read. Its data field name may therefore be left empty.
        If Field1Visible Then
            ' DataRow.IsNull throws ArgumentException when the name is not a column of the row's
            ' table. That includes the default empty name, so this is where a missing
            ' FieldNDataField on a visible field surfaces.
            If Not DataRow.IsNull(Field1DataField) Then
                ' CType applies VB's conversion to the column value, so an Integer 42 shows as
                ' "42". DBNull never gets here, because the IsNull branch maps it to String.Empty.
                Field1Value = CType(DataRow.Item(Field1DataField), String)
            Else
                Field1Value = String.Empty
            End If
        End If

        If Field2Visible Then
            If Not DataRow.IsNull(Field2DataField) Then
                Field2Value = CType(DataRow.Item(Field2DataField), String)
            Else
                Field2Value = String.Empty
            End If
        End If

        If Field3Visible Then
            If Not DataRow.IsNull(Field3DataField) Then
                Field3Value = CType(DataRow.Item(Field3DataField), String)
            Else
                Field3Value = String.Empty
            End If
        End If

        If Field4Visible Then
            If Not DataRow.IsNull(Field4DataField) Then
                Field4Value = CType(DataRow.Item(Field4DataField), String)
            Else
                Field4Value = String.Empty
            End If
        End If

        If Field5Visible Then
            If Not DataRow.IsNull(Field5DataField) Then
                Field5Value = CType(DataRow.Item(Field5DataField), String)
            Else
                Field5Value = String.Empty
            End If
        End If

        If Field6Visible Then
            If Not DataRow.IsNull(Field6DataField) Then
                Field6Value = CType(DataRow.Item(Field6DataField), String)
            Else
                Field6Value = String.Empty
            End If
        End If

        If Field7Visible Then
            If Not DataRow.IsNull(Field7DataField) Then
                Field7Value = CType(DataRow.Item(Field7DataField), String)
            Else
                Field7Value = String.Empty
            End If
        End If

        If Field8Visible Then
            If Not DataRow.IsNull(Field8DataField) Then
                Field8Value = CType(DataRow.Item(Field8DataField), String)
            Else
                Field8Value = String.Empty
            End If
        End If

        ' ** Re-enable the dirty state manager since we are done with database initialization.
        DirtyStateManager.Enabled = True
    End Sub

    ''' <summary>
    ''' Writes the trimmed text of each visible field into its column. An empty box is written as an
    ''' empty string, not as DBNull, and hidden fields' columns are left as the row had them.
    ''' </summary>
    Public Sub UpdateDataFromUI(ByVal DataRow As DataRow)

        If Field1Visible Then
            ' The row does the conversion into the column's type. If it cannot take the text, the
            ' assignment throws, and the fields after this one are not written.
            DataRow.Item(Field1DataField) = Field1Value
        End If

        If Field2Visible Then
            DataRow.Item(Field2DataField) = Field2Value
        End If

        If Field3Visible Then
            DataRow.Item(Field3DataField) = Field3Value
        End If

        If Field4Visible Then
            DataRow.Item(Field4DataField) = Field4Value
        End If

        If Field5Visible Then
            DataRow.Item(Field5DataField) = Field5Value
        End If

        If Field6Visible Then
            DataRow.Item(Field6DataField) = Field6Value
        End If

        If Field7Visible Then
            DataRow.Item(Field7DataField) = Field7Value
        End If

        If Field8Visible Then
            DataRow.Item(Field8DataField) = Field8Value
        End If

    End Sub

#End Region

#Region "Private Methods"
    ''' <summary>
    ''' One handler serves all eight boxes through the Handles clause. It does not look at which box
    ''' changed, so an edit in any field counts as a change to the whole editor.
    ''' </summary>
    Private Sub TextChangedHandler(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbField1.TextChanged, tbField2.TextChanged, tbField3.TextChanged, tbField4.TextChanged, tbField5.TextChanged, tbField6.TextChanged, tbField7.TextChanged, tbField8.TextChanged
        ' This sets the flag on every text change, including the ones made by Clear and by the
        ' value setters. UpdateUIFromData avoids marking the state dirty by disabling
        ' DirtyStateManager around its loads.
        DirtyStateManager.IsDirty = True
    End Sub
#End Region
End Class
End Namespace
