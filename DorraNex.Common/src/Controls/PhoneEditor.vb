' Provides a control that edits five phone numbers (business, home, mobile, fax, other), each
' shown as a label beside a text box, and moves them to and from a DataRow using configurable
' column names. InitFromDataRow and WriteToDataRow handle only visible fields, so a hidden field's
' column is neither read nor overwritten. Every text box edit goes to one handler that marks
' DirtyStateManager dirty, and loading switches that manager off around its assignments. The label
' texts and divider width captured right after InitializeComponent are the baseline that the
' ShouldSerialize and Reset methods compare against, so only changed layout values are written
' into designer code.
Option Compare Text
Option Explicit On
Option Strict On
Imports BriroZo
Imports System.ComponentModel

Namespace Controls
Public Class PhoneEditor

    Public Event PhoneTextChanged(ByVal Sender As Object, ByVal E As EventArgs)

    ''' <summary>
    ''' Raises PhoneTextChanged with this editor as the sender, so a derived class can signal a
    ''' change without having access to the event itself.
    ''' </summary>
    Protected Sub OnPhoneTextChanged(ByVal e As EventArgs)
        RaiseEvent PhoneTextChanged(Me, e)
    End Sub


    ' Hold the original layout info so we can detect changes and serialize
    ' only those changes.
    Private OrigDividerPos As Integer

    ''' <summary>
    ''' These hold the label texts as InitializeComponent left them, and act as the baseline for
    ''' each ShouldSerialize and Reset pair below.
    ''' </summary>
    Private OrigBusinessLabel As String
    Private OrigHomeLabel As String
    Private OrigMobileLabel As String
    Private OrigFaxLabel As String
    Private OrigOtherLabel As String

    ' Hold the DataSource property defaults.
    Private Const c_DefaultBusinessField As String = "PhoneBus"
    Private Const c_DefaultHomeField As String = "Home"
    Private Const c_DefaultMobileField As String = "Mobile"
    Private Const c_DefaultFaxField As String = "Fax"
    Private Const c_DefaultOtherField As String = "Other"

    ''' <summary>
    ''' The initial values match the DefaultValue attributes on the Field properties, so the
    ''' designer writes a column name only when it differs from these.
    ''' </summary>
    Private _BusinessField As String = c_DefaultBusinessField
    Private _HomeField As String = c_DefaultHomeField
    Private _MobileField As String = c_DefaultMobileField
    Private _FaxField As String = c_DefaultFaxField
    Private _OtherField As String = c_DefaultOtherField

    Private _ReadOnly As Boolean = False
    ''' <summary>
    ''' These back the Visible properties so the chosen visibility is kept apart from the controls'
    ''' own Visible state.
    ''' </summary>
    Private _BusinessVisible As Boolean = True, _HomeVisible As Boolean = True, _MobileVisible As Boolean = True
    Private _FaxVisible As Boolean = True, _OtherVisible As Boolean = True

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Store default layout values so we can serialize changes into designer.
        OrigDividerPos = CInt(DividerPos)

        OrigBusinessLabel = BusinessLabel
        OrigHomeLabel = HomeLabel
        OrigMobileLabel = MobileLabel
        OrigFaxLabel = FaxLabel
        OrigOtherLabel = OtherLabel

        Utils.Development.IsRunTime()


    End Sub

#Region "Properties"

#Region "Data Categeory"

    ''' <summary>
    ''' The column name in the DataRow that InitFromDataRow and WriteToDataRow use for the business
    ''' number. It is not checked, so a missing column only shows up when a row is read or written.
    ''' </summary>
    <System.ComponentModel.Category("Data")> _
    <DefaultValue(c_DefaultBusinessField)> _
    Public Property BusinessField() As String
        Get
            Return _BusinessField
        End Get
        Set(ByVal Value As String)
            _BusinessField = Value
        End Set
    End Property

    <System.ComponentModel.Category("Data")> _
    <DefaultValue(c_DefaultHomeField)> _
    Public Property HomeField() As String
        Get
            Return _HomeField
        End Get
        Set(ByVal Value As String)
            _HomeField = Value
        End Set
    End Property

    <System.ComponentModel.Category("Data")> _
    <DefaultValue(c_DefaultMobileField)> _
    Public Property MobileField() As String
        Get
            Return _MobileField
        End Get
        Set(ByVal Value As String)
            _MobileField = Value
        End Set
    End Property

    <System.ComponentModel.Category("Data")> _
    <DefaultValue(c_DefaultFaxField)> _
    Public Property FaxField() As String
        Get
            Return _FaxField
        End Get
        Set(ByVal Value As String)
            _FaxField = Value
        End Set
    End Property

    <System.ComponentModel.Category("Data")> _
    <DefaultValue(c_DefaultOtherField)> _
    Public Property OtherField() As String
        Get
            Return _OtherField
        End Get
        Set(ByVal Value As String)
            _OtherField = Value
        End Set
    End Property

#End Region

#Region "Appearance Category"

#Region "Labels"

    <System.ComponentModel.Category("Appearance")> _
    Public Property BusinessLabel() As String
        Get
            Return lblBusiness.Text
        End Get

        Set(ByVal Value As String)
            lblBusiness.Text = Value
        End Set
    End Property

    Private Function ShouldSerializeBusinessLabel() As Boolean
        ' Option Compare Text makes this comparison case-insensitive, so changing only the letter
        ' case (Business to BUSINESS) is not seen as a change and is not serialized.
        Return BusinessLabel <> OrigBusinessLabel
    End Function

    Public Sub ResetBusinessLabel()
        ' Restores the text captured in the constructor, which afterwards makes
        ' ShouldSerializeBusinessLabel return False.
        BusinessLabel = OrigBusinessLabel
    End Sub

    <System.ComponentModel.Category("Appearance")> _
    Public Property HomeLabel() As String
        Get
            Return lblHome.Text
        End Get

        Set(ByVal Value As String)
            lblHome.Text = Value
        End Set
    End Property


    Private Function ShouldserializeHomeLabel() As Boolean
        Return HomeLabel <> OrigHomeLabel
    End Function

    Public Sub ResetHomeLabel()
        HomeLabel = OrigHomeLabel
    End Sub

    <System.ComponentModel.Category("Appearance")> _
    Public Property MobileLabel() As String
        Get
            Return lblMobile.Text
        End Get

        Set(ByVal Value As String)
            lblMobile.Text = Value
        End Set
    End Property


    Private Function ShouldSerializeMobileLabel() As Boolean
        Return MobileLabel <> OrigMobileLabel
    End Function

    Public Sub ResetMobileLabel()
        MobileLabel = OrigMobileLabel
    End Sub

    <System.ComponentModel.Category("Appearance")> _
    Public Property FaxLabel() As String
        Get
            Return lblFax.Text
        End Get

        Set(ByVal Value As String)
            lblFax.Text = Value
        End Set
    End Property

    Private Function ShouldSerializeFaxLabel() As Boolean
        Return FaxLabel <> OrigFaxLabel
    End Function

    Public Sub ResetFaxLabel()
        FaxLabel = OrigFaxLabel
    End Sub

    <System.ComponentModel.Category("Appearance")> _
    Public Property OtherLabel() As String
        Get
            Return lblOther.Text
        End Get

        Set(ByVal Value As String)
            lblOther.Text = Value
        End Set
    End Property

    Private Function ShouldSerializeOtherLabel() As Boolean
        Return OtherLabel <> OrigOtherLabel
    End Function

    Public Sub ResetOtherLabel()
        OtherLabel = OrigOtherLabel
    End Sub

#End Region


#Region "Visibility"

    <System.ComponentModel.Category("Appearance")> _
    <DefaultValue(True)> _
    Public Property BusinessVisible() As Boolean
        Get
            ' Kept apart from tbBusiness.Visible, which reads False until the editor is on screen,
            ' so that loading before showing and writing after closing carry the field.
            Return _BusinessVisible
        End Get
        Set(ByVal Value As Boolean)
            ' Updates the stored flag along with both controls, so the label and text box always
            ' hide or show together.
            _BusinessVisible = Value
            tbBusiness.Visible = Value
            lblBusiness.Visible = Value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    <DefaultValue(True)> _
    Public Property HomeVisible() As Boolean
        Get
            Return _HomeVisible
        End Get
        Set(ByVal Value As Boolean)
            _HomeVisible = Value
            tbHome.Visible = Value
            lblHome.Visible = Value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    <DefaultValue(True)> _
    Public Property MobileVisible() As Boolean
        Get
            Return _MobileVisible
        End Get
        Set(ByVal Value As Boolean)
            _MobileVisible = Value
            tbMobile.Visible = Value
            lblMobile.Visible = Value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    <DefaultValue(True)> _
    Public Property FaxVisible() As Boolean
        Get
            Return _FaxVisible
        End Get
        Set(ByVal Value As Boolean)
            _FaxVisible = Value
            tbFax.Visible = Value
            lblFax.Visible = Value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    <DefaultValue(True)> _
    Public Property OtherVisible() As Boolean
        Get
            Return _OtherVisible
        End Get
        Set(ByVal Value As Boolean)
            _OtherVisible = Value
            tbOther.Visible = Value
            lblOther.Visible = Value
        End Set
    End Property

#End Region

#End Region

#Region "Data Category"

    <System.ComponentModel.Category("Data")> _
     <DefaultValue("")> _
     Public Property BusinessValue() As String
        Get
            ' Every Value getter trims its text, so "  555 1234 " is read as "555 1234", and that
            ' trimmed form is what WriteToDataRow stores.
            Return tbBusiness.Text.Trim
        End Get
        Set(ByVal value As String)
            ' Nothing empties the box instead of calling Trim on a null reference.
            If value Is Nothing Then
                tbBusiness.Clear()
            Else
                tbBusiness.Text = value.Trim
            End If
        End Set
    End Property

     <System.ComponentModel.Category("Data")> _
     <DefaultValue("")> _
     Public Property HomeValue() As String
        Get
            Return tbHome.Text.Trim
        End Get
        Set(ByVal value As String)
            ' Trims on the way in, like BusinessValue, but has no Nothing branch. InitFromDataRow
            ' never passes Nothing here.
            tbHome.Text = value.Trim
        End Set
    End Property

     <System.ComponentModel.Category("Data")> _
      <DefaultValue("")> _
      Public Property MobileValue() As String
        Get
            Return tbMobile.Text.Trim
        End Get
        Set(ByVal value As String)
            ' Stores the value untrimmed. The getter still trims, so surrounding spaces appear in
            ' the box but are dropped when read back.
            tbMobile.Text = value
        End Set
    End Property

     <System.ComponentModel.Category("Data")> _
      <DefaultValue("")> _
      Public Property FaxValue() As String
        Get
            Return tbFax.Text.Trim
        End Get
        Set(ByVal value As String)
            tbFax.Text = value
        End Set
    End Property

     <System.ComponentModel.Category("Data")> _
      <DefaultValue("")> _
      Public Property OtherValue() As String
        Get
            Return tbOther.Text.Trim
        End Get
        Set(ByVal value As String)
            tbOther.Text = value
        End Set
    End Property

#End Region

#Region "Behavior Category"

    <System.ComponentModel.Category("Behavior"), DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            ' Applies to all five text boxes together. The labels are left unchanged.
            _ReadOnly = Value
            tbBusiness.ReadOnly = _ReadOnly
            tbHome.ReadOnly = _ReadOnly
            tbMobile.ReadOnly = _ReadOnly
            tbFax.ReadOnly = _ReadOnly
            tbOther.ReadOnly = _ReadOnly
        End Set
    End Property

#End Region

#Region "Layout"

#Region "Divider Position"

    <System.ComponentModel.Category("Layout")> _
    Public Property DividerPos() As Single
        Get
            ' Column 0 of tlpMain holds the labels. Its Width is in pixels or in percent depending
            ' on that column's SizeType.
            Return tlpMain.ColumnStyles.Item(0).Width
        End Get
        Set(ByVal Value As Single)
            tlpMain.ColumnStyles.Item(0).Width = Value
        End Set
    End Property

    Private Function ShouldSerializeDividerPos() As Boolean
        ' Compares the Single width with the rounded Integer baseline, so 120.5 against 120
        ' returns True.
        Return DividerPos <> OrigDividerPos
    End Function

    Public Sub ResetDividerPos()
        DividerPos = OrigDividerPos
    End Sub

#End Region


#End Region

#End Region

#Region "Base Class overrides"

    ''' <summary>
    ''' Empties all five boxes as well as the base text. Each box that held text raises TextChanged,
    ''' which marks the control dirty.
    ''' </summary>
    Public Overrides Sub ResetText()
        MyBase.ResetText()
        tbBusiness.Text = String.Empty
        tbHome.Text = String.Empty
        tbMobile.Text = String.Empty
        tbFax.Text = String.Empty
        tbOther.Text = String.Empty
    End Sub

#End Region

#Region "Control Methods"

    ''' <summary>
    ''' Empties the five boxes. Like ResetText, this goes through TextChanged and so sets IsDirty
    ''' for each box that had content.
    ''' </summary>
    Public Sub Clear()
        tbBusiness.Clear()
        tbHome.Clear()
        tbMobile.Clear()
        tbFax.Clear()
        tbOther.Clear()
    End Sub

#End Region


#Region "Session object Routines"

    ''' <summary>
    ''' Loads the five numbers from a row. A hidden field keeps whatever its box already held, and a
    ''' DBNull column becomes an empty string.
    ''' </summary>
    Public Sub InitFromDataRow(ByVal DataRow As DataRow)
        ' The Value assignments below raise TextChanged, which reaches TextChangedHandler. The
        ' manager is switched off until every field is loaded and back on at the end. An exception
        ' from a missing column or a failed conversion leaves it switched off, because nothing
        ' restores it on that path.
        DirtyStateManager.Enabled = False

        If BusinessVisible Then
            If Not DataRow.IsNull(BusinessField) Then
                ' CType converts the column's object to a String, so a numeric column such as
                ' 5551234 loads as "5551234".
                BusinessValue = CType(DataRow(BusinessField), String)
            Else
                BusinessValue = String.Empty
            End If
        End If

        If HomeVisible Then
            If Not DataRow.IsNull(HomeField) Then
                HomeValue = CType(DataRow(HomeField), String)
            Else
                HomeValue = String.Empty
            End If
        End If

        If MobileVisible Then
            If Not DataRow.IsNull(MobileField) Then
                MobileValue = CType(DataRow(MobileField), String)
            Else
                MobileValue = String.Empty
            End If
        End If

        If FaxVisible Then
            If Not DataRow.IsNull(FaxField) Then
                FaxValue = CType(DataRow(FaxField), String)
            Else
                FaxValue = String.Empty
            End If
        End If

        If OtherVisible Then
            If Not DataRow.IsNull(OtherField) Then
                OtherValue = CType(DataRow(OtherField), String)
            Else
                OtherValue = String.Empty
            End If
        End If

        DirtyStateManager.Enabled = True
    End Sub

    ''' <summary>
    ''' Writes only visible fields, each as its trimmed text. An empty box writes an empty string,
    ''' not DBNull, so a row loaded with DBNull comes back with "" in that column.
    ''' </summary>
    Public Sub WriteToDataRow(ByVal DataRow As DataRow)
        If BusinessVisible Then
            DataRow(BusinessField) = BusinessValue
        End If
        If HomeVisible Then
            DataRow(HomeField) = HomeValue
        End If
        If MobileVisible Then
            DataRow(MobileField) = MobileValue
        End If
        If FaxVisible Then
            DataRow(FaxField) = FaxValue
        End If
        If OtherVisible Then
            DataRow(OtherField) = OtherValue
        End If
    End Sub

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Any change in any of the five boxes, whether typed or set in code, reaches this handler. The
    ''' only place these changes are isolated is InitFromDataRow, which switches the manager off
    ''' around them.
    ''' </summary>
    Private Sub TextChangedHandler(ByVal sender As Object, ByVal e As EventArgs) _
        Handles tbBusiness.TextChanged, tbHome.TextChanged, tbMobile.TextChanged, _
            tbFax.TextChanged, tbOther.TextChanged

        DirtyStateManager.IsDirty = True
    End Sub

#End Region

End Class
End Namespace
