Option Compare Text

Imports System.ComponentModel
Imports BriroZo.Utils

''' <summary>
''' Inserts the rows of one group from the shared menu data into a ToolStrip, or beside a
''' placeholder item, and rebuilds them when that data changes. Option Compare Text makes its string
''' comparisons case-insensitive.
''' </summary>
Public Class DynamicMenuManager : Inherits System.ComponentModel.Component

    'Events
    Public Event BeforeMenuUpdate As System.ComponentModel.CancelEventHandler
    Public Event AfterMenuUpdate As System.EventHandler
    Public Event ItemClick As EventHandler(Of DynamicMenuItemEventArgs)

    'Enumerations
    Enum PlaceHolderActionType
        Replace = 0
        InsertBefore = 1
        InsertAfter = 2
    End Enum
    ''' <summary>
    ''' Flag values combine, so AboveAndBelow is 3 and the And tests during insertion match either
    ''' bit.
    ''' </summary>
    <Flags()> _
    Enum SurroundingSeparatorsType
        None = 0
        AboveOnly = 1
        BelowOnly = 2
        AboveAndBelow = AboveOnly Or BelowOnly
        Both = AboveAndBelow
    End Enum

    'Private Members
    Private WithEvents p_TextBoxBase As TextBoxBase

    'Property Values
    Private p_PlaceHolderAction As PlaceHolderActionType
    Private p_SurroundingSeparators As SurroundingSeparatorsType
    Private p_GroupName As String
    Private p_ToolStrip As ToolStrip
    Private p_Placeholder As ToolStripItem

    'Component Constructor
    Public Sub New()

        'Bind the component to the data if required
        AddHandler Globals.MasterDynamicMenuData.DataChanged, AddressOf DynamicMenuDataChanged

    End Sub

#Region " Event Raisers "

    Protected Sub OnBeforeMenuUpdate(ByVal e As System.ComponentModel.CancelEventArgs)
        RaiseEvent BeforeMenuUpdate(Me, e)
    End Sub

    ''' <summary>
    ''' Returns True when a handler set Cancel, which makes the caller skip the rebuild.
    ''' </summary>
    Protected Function OnBeforeMenuUpdate() As Boolean
        Dim e As New System.ComponentModel.CancelEventArgs(False)
        RaiseEvent BeforeMenuUpdate(Me, e)
        Return e.Cancel
    End Function

    Protected Overridable Sub OnAfterMenuUpdate(ByVal e As System.EventArgs)
        RaiseEvent AfterMenuUpdate(Me, e)
    End Sub

    Protected Overridable Sub OnAfterMenuUpdate()
        RaiseEvent AfterMenuUpdate(Me, System.EventArgs.Empty)
    End Sub

    Protected Friend Overridable Sub OnItemClick(ByVal Item As DynamicMenuItem)
        RaiseEvent ItemClick(Me, New DynamicMenuItemEventArgs(Item))
    End Sub

    Protected Friend Overridable Sub OnItemClick(ByVal E As DynamicMenuItemEventArgs)
        RaiseEvent ItemClick(Me, E)
    End Sub

#End Region

    <DefaultValue("")> _
    <Category("Data")> _
    Public Property GroupName() As String
        Get
            Return p_GroupName
        End Get
        Set(ByVal Value As String)
            DeleteGroup()
            p_GroupName = Nothing
            ' Blank or whitespace-only names leave the group Nothing and build nothing; other
            ' names are trimmed, so " Tools " becomes "Tools".
            If Not Value Is Nothing AndAlso Value.Trim.Length > 0 Then
                p_GroupName = Value.Trim
                UpdateMenu()
            End If
        End Set
    End Property

    <DefaultValue(GetType(Object), "Nothing")> _
    Public Property TextBoxBase() As System.Windows.Forms.TextBoxBase
        Get
            Return p_TextBoxBase
        End Get
        Set(ByVal Value As TextBoxBase)
            p_TextBoxBase = Value
            ' The context menu is adopted only when no placeholder is set and the box already has
            ' one.
            If p_Placeholder Is Nothing AndAlso p_TextBoxBase IsNot Nothing AndAlso Not p_TextBoxBase.ContextMenuStrip Is Nothing Then ToolStrip = p_TextBoxBase.ContextMenuStrip
        End Set
    End Property

    <DefaultValue(GetType(Object), "Nothing")> _
    Public Property ToolStrip() As ToolStrip
        Get
            Return p_ToolStrip
        End Get
        Set(ByVal Value As ToolStrip)
            ' ToolStrip and PlaceHolder are exclusive targets; setting either clears the other
            ' before rebuilding.
            p_Placeholder = Nothing
            p_ToolStrip = Value
            UpdateMenu()
        End Set
    End Property

    <DefaultValue(GetType(Object), "Nothing")> _
    Public Property PlaceHolder() As ToolStripItem
        Get
            Return p_Placeholder
        End Get
        Set(ByVal Value As ToolStripItem)
            p_ToolStrip = Nothing
            p_Placeholder = Value
            UpdateMenu()
        End Set
    End Property

    <DefaultValue(GetType(PlaceHolderActionType), "Replace")> _
    Public Property PlaceHolderAction() As PlaceHolderActionType
        Get
            Return p_PlaceHolderAction
        End Get
        Set(ByVal Value As PlaceHolderActionType)
            p_PlaceHolderAction = Value
            UpdateMenu()
        End Set
    End Property

    <DefaultValue(GetType(SurroundingSeparatorsType), "None")> _
    Public Property SurroundingSeparators() As SurroundingSeparatorsType
        Get
            Return p_SurroundingSeparators
        End Get
        Set(ByVal Value As SurroundingSeparatorsType)
            p_SurroundingSeparators = Value
            UpdateMenu()
        End Set
    End Property

    ''' <summary>
    ''' Recursive. A row whose value is "-" becomes a separator and its child rows are ignored; any
    ''' other row gets its children built as a submenu.
    ''' </summary>
    Private Function BuildMenuItem(ByVal Row As DynamicMenuData.ItemsRow) As ToolStripItem

        'Build the item
        Dim Item As ToolStripItem
        If Row.Value = "-" Then
            Item = New DynamicSeparator(Me)
        Else
            Item = New DynamicMenuItem(Row, Me)

            'Add the children if any
            Dim Children As ToolStripItem() = Array.ConvertAll(Of DynamicMenuData.ItemsRow, ToolStripItem)(Row.GetItemsRows, AddressOf BuildMenuItem)
            If Children.Length > 0 Then DirectCast(Item, DynamicMenuItem).DropDownItems.AddRange(Children)
        End If

        'Return
        Return Item

    End Function

    ''' <summary>
    ''' Scans back from index, clamped to the last character. Returns True when the nearest
    ''' non-space character before a run of spaces is not a period. "Hello world" at 6 gives True,
    ''' "Hi. there" at 4 gives False, and empty text gives False.
    ''' </summary>
    Public Function IsIndexMidSentence(ByVal text As String, ByVal index As Integer) As Boolean
        Dim chars As Char() = text.ToCharArray
        Dim FoundSpace As Boolean = False
        For i As Integer = System.Math.Min(index, chars.Length - 1) To 0 Step -1
            Select Case chars(i)
                Case " "c
                    FoundSpace = True
                Case "."c
                    If FoundSpace Then Return False
                Case Else
                    If FoundSpace Then Return True
            End Select
        Next
        Return False
    End Function

    Public Sub SelectCharRangeAtPos(ByVal t As TextBoxBase, ByVal p As Point)
        Dim i As Integer = t.GetCharIndexFromPosition(p)
        SelectCharRangeAtIndex(t, i)
    End Sub

    Public Sub SelectCharRangeAtIndex(ByVal t As TextBoxBase, ByVal index As Integer)

        'Declare work variables
        Dim CharAtIndex As String
        Dim Min, Max As Integer
        With t
            ' A click past the end counts as on the last character, as Windows gives it (Mono gives
            ' the text's length). Index 0 is ignored, so a click on the first character selects nothing.
            index = System.Math.Min(index, .Text.Length - 1)
            If index <= 0 Then Exit Sub

            'Get the char at the specified index
            CharAtIndex = .Text.Substring(index, 1)

            'Examin if this char is a word character or not.
            Min = index
            Max = index

            'Manage the special case or self-selection
            Select Case True
                ' A click inside an existing selection, or at its end, keeps that selection for
                ' the menu to act on.
                Case .SelectionLength > 0 AndAlso index >= .SelectionStart AndAlso index <= .SelectionStart + .SelectionLength
                    Exit Sub
                ' Any character except space and period counts as part of a word. For "ab cd.ef"
                ' at 4 the loops select start 3, length 2, which is "cd".
                Case CharAtIndex.IndexOfAny(" .".ToCharArray) = -1

                    'Increase selection to beginning of word
                    While Min > 0 AndAlso .Text.IndexOfAny(" .".ToCharArray, Min - 1, 1) = -1
                        Min -= 1
                    End While

                    'Increase selection to end of word
                    While Max < .Text.Length - 1 AndAlso .Text.IndexOfAny(" .".ToCharArray, Max + 1, 1) = -1
                        Max += 1
                    End While
                    .Select(Min, Max - Min + 1)

                Case Else
                    .Select(index, 0)
            End Select
        End With

    End Sub

#Region " Dynamic Menu Items "

    Private Sub DeleteGroup()

        'Get a targetitem list accordingly. Note both will be null if no target is given.
        If Not p_ToolStrip Is Nothing Then
            DeleteGroup(p_ToolStrip.Items)
        ElseIf Not p_Placeholder Is Nothing Then
            If p_Placeholder.OwnerItem Is Nothing Then
                If p_Placeholder.Owner IsNot Nothing Then DeleteGroup(p_Placeholder.Owner.Items)
            Else
                DeleteGroup(DirectCast(PlaceHolder.OwnerItem, ToolStripMenuItem).DropDownItems)
            End If
        End If

    End Sub

    Private Sub DeleteGroup(ByVal TargetItems As ToolStripItemCollection)

        'Delete all instances of the specified GroupName for this Manager.  All SubGroups are also deleted.
        Dim i As Integer = TargetItems.Count - 1
        ' Walks backwards so a removal does not shift the items still to be checked. Items match
        ' by group name only, not by manager.
        While i >= 0
            Dim di As ToolStripItem = TargetItems(i)
            If TypeOf di Is iDynamicItem AndAlso DirectCast(di, iDynamicItem).GroupName = GroupName Then TargetItems.Remove(di)
            i -= 1
        End While

    End Sub

    Public Sub ReplaceSelction(ByVal Text As String)
        ReplaceSelection(Text, False)
    End Sub
    Public Sub ReplaceSelection(ByVal Text As String, ByVal AutoAdjustCase As Boolean)
        ReplaceSelection(TextBoxBase, Text, AutoAdjustCase)
    End Sub
    Public Sub ReplaceSelection(ByVal t As TextBoxBase, ByVal Text As String)
        ReplaceSelection(t, Text, False)
    End Sub
    ''' <summary>
    ''' The selection's leading and trailing whitespace is kept around the new text, and then only
    ''' the new text is selected. Replacing " foo " at 10 with "bar" writes " bar " and selects
    ''' start 11, length 3.
    ''' </summary>
    Public Sub ReplaceSelection(ByVal t As TextBoxBase, ByVal Text As String, ByVal AutoAdjustCase As Boolean)

        With t

            'This call is made to build the proper output.  Add exceptions as required.
            Dim origtext As String = .SelectedText
            Dim LeadingSpaces As Integer = origtext.Length - origtext.TrimStart(Nothing).Length
            Dim TrailingSpaces As Integer = origtext.Length - origtext.TrimEnd(Nothing).Length
            origtext = Nothing

            ' Read before SelectedText is assigned, because that assignment moves the selection.
            Dim OutputSelectionStart As Integer = .SelectionStart + LeadingSpaces
            ' Text is lowercased only mid-sentence, so a replacement at the start of a sentence
            ' keeps its case.
            If AutoAdjustCase AndAlso IsIndexMidSentence(t.Text, .SelectionStart) Then Text = Text.ToLower
            .SelectedText = Space(LeadingSpaces) & Text & Space(TrailingSpaces)
            .Select(OutputSelectionStart, Text.Length)

        End With

    End Sub

#End Region

#Region " PlaceHolder Substitution "

    Public Sub UpdateMenu()
        If Not p_Placeholder Is Nothing Then
            UpdateMenu(p_Placeholder)
        ElseIf Not p_ToolStrip Is Nothing Then
            UpdateMenu(p_ToolStrip)
        End If
    End Sub

    Public Sub UpdateMenu(ByVal ToolStrip As ToolStrip)
        UpdateMenu(ToolStrip.Items)
    End Sub

    Public Sub UpdateMenu(ByVal TargetItems As ToolStripItemCollection)
        UpdateMenu(TargetItems, TargetItems.Count)
    End Sub

    ''' <summary>
    ''' A placeholder not yet placed in any strip or drop-down leaves nothing to update.
    ''' </summary>
    Public Sub UpdateMenu(ByVal Placeholder As ToolStripItem)

        'Get a targetitem list accordingly
        Dim TargetItems As ToolStripItemCollection = Nothing

        'Set according to the placeholder
        If Placeholder.OwnerItem Is Nothing Then
            If Not Placeholder.Owner Is Nothing Then TargetItems = Placeholder.Owner.Items
        Else
            TargetItems = DirectCast(Placeholder.OwnerItem, ToolStripMenuItem).DropDownItems
        End If
        If TargetItems IsNot Nothing Then UpdateMenu(TargetItems, TargetItems.IndexOf(Placeholder))

    End Sub

    Private Sub UpdateMenu(ByVal TargetItems As ToolStripItemCollection, ByVal Position As Integer)

        'Do not proceed in design time
        If BriroZo.Utils.Development.IsDesignTime Then Exit Sub

        'Check for non negligable input
        If TargetItems Is Nothing AndAlso PlaceHolder Is Nothing Then Exit Sub
        ' Thrown when a public overload is given a collection that does not hold the current
        ' PlaceHolder.
        If Not TargetItems Is Nothing AndAlso Not PlaceHolder Is Nothing AndAlso Not TargetItems.Contains(PlaceHolder) Then Throw New Exception("The specified PlaceHolder does not belong to the TargetItems collection.")

        'Raise the Before event and cancel if required
        If OnBeforeMenuUpdate() Then Exit Sub

        'Get the latest items
        Dim ItemsTable As DynamicMenuData.ItemsDataTable = Globals.MasterDynamicMenuData.Items
        If ItemsTable IsNot Nothing Then
            With ItemsTable
                ' With no rows at all, existing group items stay and AfterMenuUpdate is not
                ' raised.
                If Not .Rows.Count = 0 Then

                    'Build the array of new items
                    Dim NewItems As ToolStripItem() = Array.ConvertAll(Of DynamicMenuData.ItemsRow, ToolStripItem)(.GetItemsRows(GroupName), AddressOf BuildMenuItem)

                    'Remove all old items belonging to this group name
                    DeleteGroup(TargetItems)

                    'Insert all items in the position of the placeholder (if any)
                    ' Base from the last item present or beginning of list if empty
                    Position = TargetItems.Count
                    ' Recomputed after DeleteGroup, whose removals can shift the placeholder's
                    ' index. Replace hides the placeholder instead of removing it, so IndexOf
                    ' still finds it on the next rebuild.
                    If PlaceHolder IsNot Nothing Then
                        Position = TargetItems.IndexOf(PlaceHolder)
                        If PlaceHolderAction = PlaceHolderActionType.InsertAfter Then Position += 1
                        'Set the visibility according to the PlaceHolderAction
                        PlaceHolder.Visible = (PlaceHolderAction <> PlaceHolderActionType.Replace)
                    End If

                    'Insert the items
                    If NewItems.Length > 0 Then

                        'Look for a preceeding separator
                        If (SurroundingSeparators And SurroundingSeparatorsType.AboveOnly) Then
                            ' DynamicSeparator is used so DeleteGroup removes these separators
                            ' along with the group. With the placeholder at 2, InsertAfter,
                            ' AboveAndBelow and two items, indexes 3 to 6 are filled.
                            TargetItems.Insert(Position, New DynamicSeparator(Me))
                            Position += 1
                        End If

                        'Add each item
                        For Each item As ToolStripItem In NewItems
                            TargetItems.Insert(Position, item)
                            Position += 1
                        Next

                        'Look for a following separator
                        If (SurroundingSeparators And SurroundingSeparatorsType.BelowOnly) Then
                            TargetItems.Insert(Position, New DynamicSeparator(Me))
                            Position += 1
                        End If

                    End If

                    'Raise the After event
                    OnAfterMenuUpdate()

                End If
            End With
        End If

    End Sub

#End Region

    Private Sub DynamicMenuDataChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        UpdateMenu()
    End Sub

    ''' <summary>
    ''' A right-click focuses the box and selects the word under the pointer, so menu commands act
    ''' on that word.
    ''' </summary>
    Private Sub p_TextBoxBase_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles p_TextBoxBase.MouseDown
        If e.Button <> MouseButtons.Right Then Exit Sub
        p_TextBoxBase.Select()
        Me.SelectCharRangeAtPos(p_TextBoxBase, e.Location)
    End Sub

End Class
