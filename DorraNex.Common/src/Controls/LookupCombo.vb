Option Compare Text
Option Explicit On
Option Strict On

Imports System
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Data
Imports BriroZo.Utils
Imports DorraNex.Common.Forms
Imports DorraNex.Common.DAL.LookupAccess

Namespace Controls
Public Class LookupCombo
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' This must stay equal to the DefaultValue(True) on AutoAddEnabled, or the designer will
    ''' serialize the wrong values.
    ''' </summary>
    Const m_AutoAddEnabledDefault As Boolean = True
#Region " Designer placed Code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        pnlMain.Enabled = CType(IIf(DesignMode, False, Enabled), Boolean)

    End Sub

#End Region

#Region " ComboButton Code"

    Public Event ComboTextChanged(ByVal sender As Object, ByVal e As EventArgs)

    '''SetBoundsCore: Runtime override of SetBoundsCore -- protected or obfuscated methods weren't covered by DesignTime resize avoidance
    Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As System.Windows.Forms.BoundsSpecified)

        'Ensure that height is made mandatory to be height of owner control
        MyBase.SetBoundsCore(x, y, width, cbMain.Height, specified)
    End Sub

    '''OnLoad: Enable the combo button and initialize the lookup
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)

        'Call MyBase implementation
        MyBase.OnLoad(e)

        'Do not initialize in design cycle
        If BriroZo.Utils.Development.IsRunTime Then
            'Set enabled state of combo button
            cbtnMain.Enabled = ListAttached
            ' InitLookup discards and rebuilds the collection, so it runs both here and whenever
            ' LookupCollectionKey is set.
            InitLookup()
        End If

    End Sub

    '''OnEnter: Reload the list
    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        MyBase.OnEnter(e)

        ' The items are refilled from LookupColl each time focus enters, so rows added through the
        ' dialog or AutoAdd show up.
        ReloadList()

    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        MyBase.OnTextChanged(e)

        RaiseEvent ComboTextChanged(Me, New EventArgs)

    End Sub

    Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
        MyBase.OnLeave(e)

        ' The result of AutoAdd is ignored here, so a failed add does not stop focus from leaving.
        If _AutoAddEnabled Then
            AutoAdd()
        End If

    End Sub

#End Region

    Private _ReadOnly As Boolean = False
    <DefaultValue(False)> _
     Public Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            _ReadOnly = Value
            ' Disabling the panel disables both the combo and the edit button.
            pnlMain.Enabled = Not _ReadOnly
        End Set
    End Property

    <EditorBrowsable(ComponentModel.EditorBrowsableState.Always), _
   DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible), _
   Browsable(True)> _
   Public Overrides Property Text() As String
        Get
            ' The getter trims but the setter does not, so reading Text back can differ from what
            ' was set.
            Return cbMain.Text.Trim
        End Get
        Set(ByVal Value As String)
            cbMain.Text = Value
        End Set
    End Property

    Private _LookupCollectionKey As String = String.Empty

    <DefaultValue("")> _
    Public Property LookupCollectionKey() As String
        Get
            Return _LookupCollectionKey
        End Get
        Set(ByVal Value As String)

            _LookupCollectionKey = Value

            If BriroZo.Utils.Development.IsRunTime Then
                'Set enabled state of combo button
                cbtnMain.Enabled = ListAttached

                InitLookup()
            End If

        End Set
    End Property

    Private _LookupCollection As LookupCollection
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Always), _
     DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), _
     Browsable(False)> _
     Public ReadOnly Property LookupColl() As LookupCollection
        Get
            Return _LookupCollection
        End Get
    End Property

    Private _LookupList As Objects.LookupList
    ''' <summary>
    ''' A file-based list (the Commercial program's lookups) used in place of a lookup collection:
    ''' it fills the items and takes the values AutoAdd adds.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property LookupList() As Objects.LookupList
        Get
            Return _LookupList
        End Get
        Set(ByVal Value As Objects.LookupList)
            _LookupList = Value
            cbtnMain.Enabled = ListAttached
        End Set
    End Property

    <Browsable(False)> _
    Public ReadOnly Property ListAttached() As Boolean
        Get
            Return LookupColl IsNot Nothing OrElse _LookupList IsNot Nothing
        End Get
    End Property

    ''' <summary>
    ''' Setting to immediately write a value when leaving combo
    ''' </summary>
    ''' <remarks>When set, this will insert a new value into the corresponding DB table when the combobox receives OnLeave and when 
    ''' the value is not null and not equal to any record in the table</remarks>
    <DefaultValue(True), _
    Browsable(True), DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible), _
    EditorBrowsable(ComponentModel.EditorBrowsableState.Always)> _
    Public Property AutoAddEnabled() As Boolean
        Get
            Return _AutoAddEnabled
        End Get
        Set(ByVal value As Boolean)
            _AutoAddEnabled = value
        End Set
    End Property


    Private _AutoAddEnabled As Boolean = m_AutoAddEnabledDefault
    Private _Numeric As Boolean = False

    <DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible), _
    DefaultValue(False), _
    Browsable(True), EditorBrowsable(ComponentModel.EditorBrowsableState.Always)> _
    Public Property Numeric() As Boolean
        Get
            Return _Numeric
        End Get
        Set(ByVal value As Boolean)
            _Numeric = value
        End Set
    End Property

#Region " InitLookup "

    '''InitLookup: INitialize a lookup object and a list of types it contains
    Private Sub InitLookup()

        'Check for any situation under which lookup should not be loaded
        If Not BriroZo.Utils.Development.IsRunTime Then
            Exit Sub
        End If

        ' Clearing first means a blank or whitespace key leaves ListAttached False.
        _LookupCollection = Nothing

        If Not _LookupCollectionKey Is Nothing AndAlso _LookupCollectionKey.Trim.Length > 0 Then
            'Load a new lookup collection of specified type
            _LookupCollection = New LookupCollection(_LookupCollectionKey)
        End If

        ReloadList()

    End Sub

    '''ReloadList: Re-fills the index combobox with updated records from database
    Private Sub ReloadList()

        'skip method body if LookupColl is undefined
        If LookupColl Is Nothing Then
            If _LookupList IsNot Nothing Then
                cbMain.Items.Clear()
                For Each Value As String In _LookupList
                    cbMain.Items.Add(Value)
                Next
            End If
            Exit Sub
        End If

        Dim rowView As DataRowView

        'Load the combo box with new list
        With cbMain
            With .Items
                'Clear the combo box at beginning of load
                .Clear()

                For Each rowView In LookupColl
                    ' Only the "Value" column is listed. The list is cleared first, so repeated
                    ' reloads do not duplicate entries.
                    .Add(rowView("Value"))
                Next

            End With
        End With

    End Sub

#End Region

    '''AutoAdd: If AutoAddEnabled is True, and the current text is not null, and the current text
    ''' is not present in table, then add it to table selected in LookupRecordName combo
    Function AutoAdd() As Boolean

        ' A file-based list takes the trimmed text once.
        If LookupColl Is Nothing AndAlso _LookupList IsNot Nothing AndAlso Text.Length > 0 Then
            If _LookupList.IndexOf(Text) = -1 Then
                _LookupList.Add(Text)
                _LookupList.Save()
            End If
            Return True
        End If

        'Checking if no lookup is attached or the current string is null or empty; if so exit without error
        If LookupColl Is Nothing OrElse Text.Trim.Length = 0 Then
            ' Exit Function returns the Boolean default, so no lookup or blank text gives False.
            Exit Function
        End If

        'Go ahead and try to add current text
        Try
            Dim strTextValue As String = Text.Trim
            If Numeric Then
                ' Only the reduced number is searched for and saved. The text shown in the combo
                ' is not replaced with it.
                strTextValue = ExtractNumber(Text.Trim)
            End If

            'Look for a match for this string with an existing record
            If LookupColl.FindRow("Value", strTextValue) Is Nothing Then
                'Create a new lookup item
                With LookupColl
                    ' The row is added and saved at once. A failure in AddRow or Save is caught
                    ' below, shown to the user, and gives False.
                    Dim newRow As LookupValuesRow = .CreateNewRow
                    newRow.Value = strTextValue

                    'Add the lookup assignment to table
                    .AddRow(newRow)

                    'Save lookup to reference table
                    .Save()

                End With
            End If

            'Return success
            Return True

        Catch e As Exception
            'Alert the user to the add failuer
            MessageBox.Show("Unable to add " & Text & " to " & LookupColl.LookupTypeName, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly, False)
        End Try

        'Return false if the operation was not successful
        Return False

    End Function

    ''' <summary>
    ''' This returns an empty string when Value holds no digit, decimal mark or leading minus.
    ''' </summary>
    Private Function ExtractNumber(ByVal Value As String) As String

        Dim strBuilder As New System.Text.StringBuilder
        Dim chThisChar As Char
        ' The decimal mark is the one of the user's number format.
        Dim DecimalMark As Char = CChar(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)

        'Loop through each character in string
        For Each chThisChar In Value
            Select Case chThisChar
                ' Digits and the decimal mark are kept and everything else is dropped, so "approx.
                ' 12,5 mm" becomes "12,5" where the decimal mark is a comma, the dot being dropped.
                ' Several marks are all kept, so "1,2,3" stays as it is.
                Case "0"c To "9"c, DecimalMark
                    strBuilder.Append(chThisChar)
                ' A minus is kept only when nothing has been appended yet, so "a-3" gives "-3" and
                ' "3-4" gives "34".
                Case "-"c
                    'Add this character to the string if it is in the first position
                    If strBuilder.Length = 0 Then
                        strBuilder.Append(chThisChar)
                    End If
            End Select
        Next

        'Return value based on extracted value and int
        Try
            Return strBuilder.ToString
        Catch
            Return String.Empty
        End Try

    End Function


#Region " OnComboBoxMainClicked"

    Private Sub OnComboBoxMainClicked()

        'Return if LookupColl is not defined
        If LookupColl Is Nothing Then
            ' A file-based list opens DorraNex.Common.Controls' list editor, reached by its full
            ' name because that part builds on this one.
            If _LookupList IsNot Nothing Then
                Dim NewSelection As Object = Type.GetType("DorraNex.Common.Controls.LookupListEditorDialog, DorraNex.Common.Controls", True).GetMethod("Display").Invoke(Nothing, New Object() {_LookupList, Me.ParentForm, cbMain.Text})
                If NewSelection IsNot Nothing Then
                    ReloadList()
                    cbMain.Text = CStr(NewSelection)
                End If
            End If
            Exit Sub
        End If

        'Start by rebuilding the record list (to make sure adds are reflected
        ReloadList()

        'Try to get index of current entry
        Dim intCurrentIndex As Integer
        ' This stays Nothing when the lookup is empty, and the dialog receives Nothing.
        Dim intCurrentID As Integer?

        'Start with Nothing value for ID of current record
        intCurrentID = Nothing

        'Return nothing if the lookup is empty
        If LookupColl.Count > 0 Then

            Dim strCurrentText As String = Me.Text

            'Look for an entry which may already be present
            intCurrentIndex = LookupColl.Find("Value", strCurrentText)

            ' Find gives a negative index when there is no match. The first row is then
            ' preselected, so a non-empty list always passes an ID.
            If intCurrentIndex >= 0 Then
                'Look for a pre-selection in the lookup based on current combobox editor text
                intCurrentID = CType(LookupColl(intCurrentIndex)("ID"), Integer?)
            Else
                intCurrentID = CType(LookupColl(0)("ID"), Integer?)
            End If

        End If

        Dim lookupLine As LookupValuesRow

        'Use this pre-select to determine which page is activated
        lookupLine = LookupListEditDialog.Display(LookupColl, intCurrentID, LookupColl.LookupTypeName, Me.ParentForm)

        'Reload the list in case something changed
        ReloadList()

        'Set the cbMain based on new row if not nothing
        With cbMain

            'Set the text of the editor if there is a current item in the list
            If Not lookupLine Is Nothing Then
                ' When the dialog returns Nothing, the current text is left unchanged.
                .Text = lookupLine.Value
            End If

            'Set focus on the combo
            .Focus()
        End With

    End Sub

#End Region

    Private Sub cbtnMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtnMain.Click

        OnComboBoxMainClicked()

    End Sub

    Private Sub cbMain_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMain.TextChanged

        ' Edits in the inner combo are routed through OnTextChanged, so TextChanged and
        ' ComboTextChanged are raised for this control.
        OnTextChanged(e)

    End Sub

    Private Sub cbMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMain.Resize

        ' This keeps the button as tall as the combo. SetBoundsCore likewise forces the control's
        ' height to the combo's height.
        cbtnMain.Height = cbMain.Height

    End Sub
End Class
End Namespace
