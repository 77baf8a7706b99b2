' Lets the user move or copy one item of the inspection hierarchy (Inspection > Building > Unit >
' Division > Section > Category > Component > Narrative) to a new parent, together with whichever
' of its child items they tick. The constructor shows the item's ancestry, lists its children in a
' check grid, and picks which chooser list acts as the destination parent. It also hides the lists
' below that level and preselects the current ancestry while SuspendLoadChildren is set. The
' SelectedItemChanged handlers then cascade user choices down the visible lists. Move and Copy run
' PrepSelected and IsSameDir first, then ProcessItems writes the new item, copies the ticked
' children and, for a move, deletes the originals.
Option Compare Text
Option Explicit On 

Imports System.IO
Imports System.Windows.Forms
Imports DorraNex.Common
Imports DorraNex.Common.Objects
Imports DorraNex.Common.Enums
Imports BriroZo.Controls.AlsazoPanel
Imports DorraNex.Common.Controls.SmartList
Imports DorraNex.Commercial.Objects
Imports DorraNex.Commercial.Enums
Imports C1.Win.C1FlexGrid

Namespace Forms
Public Class InspectionMoveCopyDialog

#Region " Private Declarations "

    ''' <summary>
    ''' Used only by SetAllCheckedStatus, from the toolbar tools; the numeric values are not used
    ''' anywhere else here.
    ''' </summary>
    Private Enum CheckStatus
        All = 1
        None = 0
        ToggleAll = -1
    End Enum
    ''' <summary>
    ''' Copy and Move follow the same path in ProcessItems; Move additionally deletes each copied
    ''' child and the source item afterwards.
    ''' </summary>
    Private Enum ProcessTypeEnum
        Move
        Copy
    End Enum
#End Region

#Region " Constructors "

    ''' <summary>
    ''' Private, so Display is the only way to open the dialog. All setup happens here, and
    ''' PreSelectHeirarchy must run last because it relies on ReversedSourceHierarchy,
    ''' TargetParentList and the list visibility set above it.
    ''' </summary>
    Private Sub New(ByVal SourceItem As IVBaseItem)
        Me.InitializeComponent()
        BriroZo.Utils.UI.Forms.WindowStateManager.Load(Me, BriroZo.Utils.UI.Forms.WindowStateManager.WindowStateSaveType.Recursive, True)
        Me.SourceItem = SourceItem
        ' Narrative rows keep their display text in a "summary" column. ProcessItems compares
        ' lowercased column names against NameField to decide which column receives the edited
        ' name.
        If TypeOf SourceItem Is Narrative Then Me.NameField = "summary"

        '-----------------------------------------------
        'Set Properties
        Me.txtSourceName.Text = SourceItem.Name
        ' Computed once. The child grid is filled from this collection, and PrepSelected later
        ' looks up the ticked rows in it by key.
        Me.SourceChildItems = Me.GetChildItems(SourceItem)

        'Set Labels
        Me.Text = String.Format(Me.Text, SourceItem.IVTypeName(IVTypeNameFormatEnum.Singular))
        lblStep1.Text() = String.Format(lblStep1.Text, SourceItem.IVTypeName(IVTypeNameFormatEnum.Singular))
        grpOriginalLocation.Text() = String.Format(grpOriginalLocation.Text, SourceItem.IVTypeName(IVTypeNameFormatEnum.Singular), SourceItem.Parent.IVTypeName(IVTypeNameFormatEnum.Singular))
        lblStep2.Text() = String.Format(lblStep2.Text, SourceChildItems.IVTypeName(IVTypeNameFormatEnum.Plural))
        lblStep3.Text() = String.Format(lblStep3.Text, SourceItem.Parent.IVTypeName(IVTypeNameFormatEnum.Singular), SourceItem.IVTypeName(IVTypeNameFormatEnum.Singular))

        '-----------------------------------------------
        'Set Up the Source item's heirachy MoveTree
        Me.fgSourceHierarchy.Rows.Count = Me.fgSourceHierarchy.Rows.Fixed
        ' Emptied before the ancestor walk so that the collection holds only this source's
        ' ancestors.
        Call BriroZo.Collections.Clear(ReversedSourceHierarchy)
        With Me.fgSourceHierarchy
            Dim ParentItem As IVBaseItem = SourceItem.Parent
            While Not ParentItem Is Nothing
                ' Each ancestor is inserted at the first non-fixed row, so every later (higher)
                ' ancestor pushes earlier ones down. The grid ends up with the root at the top and
                ' the immediate parent at the bottom.
                Dim intHeaderRow As Integer = (Me.fgSourceHierarchy.Rows.Fixed)
                ' The tab character separates the type name from the item's text within the single
                ' cell.
                .AddItem(ParentItem.IVTypeName(IVTypeNameFormatEnum.Singular) & ":" & Chr(9) & ParentItem.ToString, intHeaderRow)
                ' Inserting before position 1 prepends. For a Section source, the walk Division,
                ' Unit, Building, Inspection leaves the collection ordered Inspection, Building,
                ' Unit, Division, which is the root-first order PreSelectHeirarchy needs.
                Me.ReversedSourceHierarchy.Add(ParentItem, , 1)
                ParentItem = ParentItem.Parent
            End While
            .Cols(0).Style.ForeColor = System.Drawing.Color.MediumBlue

            Dim BlueStyle As CellStyle = .Styles.Add("BlueStyle")
            BlueStyle.Font = New Font(BlueStyle.Font, FontStyle.Bold)
            ' The last row holds the immediate parent, because it was inserted first and pushed
            ' down, so only that entry is bolded.
            .SetCellStyle(.Rows.Count - 1, .Cols.Count - 1, BlueStyle)

            .AutoSizeCol(0)
        End With

        '-----------------------------------------------
        'Set Up the Source items children
        With Me.fgSourceChildItems.Rows
            ' Clears data rows but keeps the fixed header rows.
            .Count = .Fixed
        End With

        ' The child collection's type decides which DataTable column supplies each row's display
        ' text.
        Dim PropertyName As String
        Select Case True
            Case TypeOf SourceChildItems Is NarrativesCollection : PropertyName = "Summary"
            Case Else : PropertyName = "Name"
        End Select

        For Each Row As DataRow In SourceChildItems.DataTable.Rows
            ' The two-argument overload appends each child already ticked, so by default every
            ' child goes along with the move or copy.
            Me.AddItem(CStr(Row("Key")), CStr(Row(PropertyName)))
        Next

        Me.fgSourceChildItems.AutoSizeCols(8)

        '-----------------------------------------------
        'Figure Out What the Target Parent List Should Be
        Dim CurrentLevel As Integer
        ' The destination list is the chooser one level above the source's type. CurrentLevel
        ' counts how deep that chain goes. For a source of none of these types, CurrentLevel stays
        ' 0 and TargetParentList is not set.
        Select Case True
            Case TypeOf SourceItem Is Building : TargetParentList = Me.slInspections : CurrentLevel = 1
            Case TypeOf SourceItem Is Unit : TargetParentList = Me.slBuildings : CurrentLevel = 2
            Case TypeOf SourceItem Is Division : TargetParentList = Me.slUnits : CurrentLevel = 3
            Case TypeOf SourceItem Is Section : TargetParentList = Me.slDivisions : CurrentLevel = 4
            Case TypeOf SourceItem Is Category : TargetParentList = Me.slSections : CurrentLevel = 5
            Case TypeOf SourceItem Is Component : TargetParentList = Me.slCategories : CurrentLevel = 6
            Case TypeOf SourceItem Is Narrative : TargetParentList = Me.slComponents : CurrentLevel = 7
        End Select

        '-----------------------------------------------
        'Show the appropriate lists
        Me.slBuildings.Visible = CurrentLevel >= 2
        ' Lists deeper than the destination level are hidden. The change handlers check Visible,
        ' so hidden lists are never loaded by a user click. For example, a Division source gives
        ' level 3: Buildings and Units are shown and Units is the target.
        Me.slUnits.Visible = CurrentLevel >= 3
        Me.slDivisions.Visible = CurrentLevel >= 4
        Me.slSections.Visible = CurrentLevel >= 5
        Me.slCategories.Visible = CurrentLevel >= 6
        Me.slComponents.Visible = CurrentLevel >= 7

        '-----------------------------------------------
        'Initialize the target list

        With Me.slInspections
            ' The root list starts with no selection; PreSelectHeirarchy then selects the source's
            ' inspection.
            .Items = Globals.MainInspectionsCollection
            .SelectedDataRowIndex = -1
        End With

        '-----------------------------------------------
        'Preselect Current Heirarchy structure in the chooser lists
        Call Me.PreSelectHeirarchy()
    End Sub

#End Region

#Region " Public Methods "
    ''' <summary>
    ''' Builds the dialog for the given item and shows it through the shared helper. The result is
    ''' OK only after MoveItems or CopyItems has run ProcessItems.
    ''' </summary>
    Public Shared Function Display(ByVal SourceItem As IVBaseItem,
                                   Optional ByVal ParentForm As Form = Nothing) As DialogResult
        Dim frm As New InspectionMoveCopyDialog(SourceItem)
        Return Brirozo.Forms.Display(frm, ParentForm)
    End Function
#End Region

#Region " Private Declarations "

    'State Variables
    Private SuspendLoadChildren As Boolean

    ''' <summary>
    ''' The item being moved or copied; its Parent is the current location used for IsSameDir and
    ''' the message texts.
    ''' </summary>
    Private SourceItem As IVBaseItem
    ''' <summary>
    ''' Read at processing time, so it always reflects the user's latest choice in the destination
    ''' list rather than the preselected one.
    ''' </summary>
    Private ReadOnly Property TargetParentItem As IVBaseItem
        Get
            Return Me.TargetParentList.SelectedItem
        End Get
    End Property
    ''' <summary>
    ''' Child collection of SourceItem, one level down as mapped by GetChildItems.
    ''' </summary>
    Private SourceChildItems As IVBaseItemsCollection
    ''' <summary>
    ''' One of the chooser lists, chosen in the constructor by the source's type.
    ''' </summary>
    Private TargetParentList As Common.Controls.SmartList

    ''' <summary>
    ''' Ancestors of SourceItem ordered root first, filled by the constructor and consumed by
    ''' PreSelectHeirarchy.
    ''' </summary>
    Private ReversedSourceHierarchy As New Collection
    ''' <summary>
    ''' Rebuilt by every PrepSelected call from the ticked grid rows, and iterated by ProcessItems.
    ''' </summary>
    Private SelectedChildItems As New Collection

    ''' <summary>
    ''' Kept in lowercase because ProcessItems compares it with lowercased column names.
    ''' </summary>
    Private NameField As String = "name"
#End Region

#Region " Items List Management "
    ''' <summary>
    ''' The overloads chain down: default to ticked, then default to appending at the end.
    ''' </summary>
    Private Overloads Sub AddItem(ByVal Key As String, ByVal Text As String)
        Me.AddItem(Key, Text, CheckEnum.Checked)
    End Sub
    Private Overloads Sub AddItem(ByVal Key As String, ByVal Text As String, ByVal Checked As CheckEnum)
        Me.AddItem(Key, Text, -1, Checked)
    End Sub
    Private Overloads Sub AddItem(ByVal Key As String, ByVal Text As String, ByVal Row As Integer, ByVal Checked As CheckEnum)
        With Me.fgSourceChildItems
            ' -1 means append after the last existing row.
            If Row = -1 Then Row = .Rows.Count
            ' The hidden "Key" column lets PrepSelected map a ticked row back to its child object
            ' in SourceChildItems.
            With .Rows.Insert(Row)
                .Item("Name") = Text
                .Item("Key") = Key
            End With
            ' The tick box lives in column 0, which is the column SetAllCheckedStatus and the
            ' mouse handler also use.
            .SetCellCheck(Row, 0, Checked)
        End With
    End Sub
#End Region

#Region " List Heirarchy Load "

    'All-around method to refresh the controls to what should
    'be selected based on the parent property of the root item
    Private Sub PreSelectHeirarchy()

        'We will use this flag so we can suppress
        '.Load() from being raised in the child
        'lists when we sequentially click on all the
        'parents in the hierarchy, and we wind up
        'selecting the very same BuildingSegment in
        'the child lists that used to be there.  In other
        'words...if lobby were selected as the Section
        'for both the original and the new BuildingSegment,
        'then selecting Lobby will normally raise .Load()
        'in the child components list.  We DON'T want
        'that to happen as it kills our preselected heirarchy
        Me.SuspendLoadChildren = True

        'Algorithm:
        '   Loop through each instance in the Reversed Source Hierarchy collection
        '   Select it in the list
        '   In the next list, iterate through it's children and add them to
        '   the collection
        '   if the item we are asking it to select is not in the collection
        '   it will select nothing

        For Each Item As IVBaseItem In Me.ReversedSourceHierarchy
            ' Each pass selects one ancestor in its list, then loads that ancestor's children into
            ' the next list with no selection. The next pass selects the following ancestor in
            ' that freshly loaded list. For a Section source, passes run Inspection, Building,
            ' Unit, Division, and the Division pass fills Sections, which is the deepest list
            ' needed. The Component case loads nothing further because no list sits below it.
            Select Case True
                Case TypeOf Item Is Inspection
                    Dim Inspection As Inspection = DirectCast(Item, Inspection)
                    Me.slInspections.SelectedItem = Inspection
                    With Me.slBuildings
                        .Items = Inspection.Buildings
                        .SelectedItem = Nothing
                    End With
                Case TypeOf Item Is Building
                    Dim Building As Building = DirectCast(Item, Building)
                    Me.slBuildings.SelectedItem = Building
                    With Me.slUnits
                        .Items = Building.Units
                        .SelectedItem = Nothing
                    End With
                Case TypeOf Item Is Unit
                    Dim Unit As Unit = DirectCast(Item, Unit)
                    Me.slUnits.SelectedItem = Unit
                    With Me.slDivisions
                        .Items = Unit.Divisions
                        .SelectedItem = Nothing
                    End With
                Case TypeOf Item Is Division
                    Dim Division As Division = DirectCast(Item, Division)
                    Me.slDivisions.SelectedItem = Division
                    With Me.slSections
                        .Items = Division.Sections
                        .SelectedItem = Nothing
                    End With
                Case TypeOf Item Is Section
                    Dim Section As Section = DirectCast(Item, Section)
                    Me.slSections.SelectedItem = Section
                    With Me.slCategories
                        .Items = Section.Categories
                        .SelectedItem = Nothing
                    End With
                Case TypeOf Item Is Category
                    Dim Category As Category = DirectCast(Item, Category)
                    Me.slCategories.SelectedItem = Category
                    With Me.slComponents
                        .Items = Category.Components
                        .SelectedItem = Nothing
                    End With
                Case TypeOf Item Is Component
                    Dim Component As Component = DirectCast(Item, Component)
                    Me.slComponents.SelectedItem = Component
            End Select
        Next

        ' Cleared so that later user clicks cascade through the handlers again.
        Me.SuspendLoadChildren = False

    End Sub

#End Region

#Region " Processes "

    ''' <summary>
    ''' Validates the selection, refuses a move into the current parent, asks for confirmation, then
    ''' processes and closes with OK.
    ''' </summary>
    Private Sub MoveItems()
        ' PrepSelected fails when no destination is chosen and has already shown the message.
        If Not Me.PrepSelected Then Exit Sub

        'We need to ensure they are not trying to move
        'the selected item to the same level (ie. we 
        'can't allow them to move TaskGroup to TaskGroup).
        'Buckle up as the logic is fairly complex
        Dim msg As String
        ' A move into the same parent is always refused, whatever the name; the comparison is by
        ' directory.
        If Me.IsSameDir() Then
            msg = String.Format("You cannot move the selected {0} to the same {1} where it already exists." & vbNewLine & vbNewLine & "Please specify a new {1} as the destination.", Me.SourceItem.IVTypeName(IVTypeNameFormatEnum.Singular), Me.SourceItem.Parent.IVTypeName(IVTypeNameFormatEnum.Singular))
            MsgBox(msg, MsgBoxStyle.Exclamation, String.Format("Can't Move {0} to Same {1}!", Me.SourceItem.IVTypeName(IVTypeNameFormatEnum.Singular), Me.SourceItem.Parent.IVTypeName(IVTypeNameFormatEnum.Singular)))
            Exit Sub
        End If

        'OK, we are moving to a different group item
        'Confirm with the user that their really want to do this
        msg = String.Format("You are about to move the selected {0} to the following {1}:" & vbNewLine & Me.TargetParentList.SelectedItem.ToString & vbNewLine & vbNewLine & "Note: This will overwrite any existing {0} in the selected {1} that has the same name.It will then remove the {0} from its original location." & vbNewLine & "Is this what you want to do?", Me.SourceItem.IVTypeName(IVTypeNameFormatEnum.Singular), Me.SourceItem.Parent.IVTypeName(IVTypeNameFormatEnum.Singular))
        ' Answering No leaves the dialog open with its selections intact.
        Select Case MsgBox(msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, String.Format("Move {0}?", Me.SourceItem.IVTypeName(IVTypeNameFormatEnum.Singular)))
            Case MsgBoxResult.No : Exit Sub
        End Select

        Call Me.ProcessItems(ProcessTypeEnum.Move)
        Me.DialogResult = DialogResult.OK
        Exit Sub
    End Sub

    ''' <summary>
    ''' A copy is checked for the same parent and confirmed only when the name is unchanged. A
    ''' renamed copy, even into the current parent, goes straight to ProcessItems without any
    ''' prompt.
    ''' </summary>
    Private Sub CopyItems()

        ' Same destination check as for a move; the tick state is gathered here too.
        If Not Me.PrepSelected Then Exit Sub

        'There is a chance that they could copy the
        'item directly back into the same parent level with
        'the exact same name
        If Me.SourceItem.Name.ToUpper.Trim = Me.txtSourceName.Text.ToUpper.Trim Then

            Dim msg As String
            If Me.IsSameDir() Then
                msg = String.Format("You cannot copy the selected {0} to the same {1} where it already exist." & vbNewLine & vbNewLine & "Please rename the {0}, or specify a new {1} as the destination.", Me.SourceItem.IVTypeName(IVTypeNameFormatEnum.Singular), Me.SourceItem.Parent.IVTypeName(IVTypeNameFormatEnum.Singular))
                MsgBox(msg, MsgBoxStyle.Exclamation, String.Format("Can't Copy {0} to Same {1}!", Me.SourceItem.IVTypeName(IVTypeNameFormatEnum.Singular), Me.SourceItem.Parent.IVTypeName(IVTypeNameFormatEnum.Singular)))
                Exit Sub
            End If

            'Confirm with the user that their really want to do this
            msg = String.Format("You are about to copy the selected {0} to the following {1}:" & vbNewLine & Me.TargetParentList.SelectedItem.ToString & vbNewLine & vbNewLine & "Note: This will overwrite any existing {0} in the selected {1} that has the same name." & vbNewLine & "Is this what you want to do?", Me.SourceItem.IVTypeName(IVTypeNameFormatEnum.Singular), Me.SourceItem.Parent.IVTypeName(IVTypeNameFormatEnum.Singular))
            Select Case MsgBox(msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, String.Format("Copy {0}?", Me.SourceItem.IVTypeName(IVTypeNameFormatEnum.Singular)))
                Case MsgBoxResult.No : Exit Sub
            End Select
        End If

        Call Me.ProcessItems(ProcessTypeEnum.Copy)
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Creates the new item under the target parent, copies the ticked children into it, and for a
    ''' move removes the originals. The new item's own row is written and saved before its children
    ''' are touched, because they are reached through that saved item.
    ''' </summary>
    Private Sub ProcessItems(ByVal ProcessType As ProcessTypeEnum)

        Dim OldCursor As Cursor
        OldCursor = Me.Cursor
        Me.Cursor = Cursors.WaitCursor

        ' Lets the wait cursor paint before the work blocks the UI thread.
        Application.DoEvents()

        Dim TargetParentChildItems As IVBaseItemsCollection = Me.GetChildItems(Me.TargetParentItem)

        'Conflict index is the position of the conflicting item.  -1 means no conflict
        Dim NewRow As DataRow = TargetParentChildItems.DataTable.NewRow
        ' The new key is taken before any conflicting child is deleted.
        Dim NewKey As String = TargetParentChildItems.GetNextAvailKey
        ' The name comes from the editable text box, trimmed, so a copy can be renamed.
        Dim NewName As String = Me.txtSourceName.Text.Trim

        'Check for conflicting name
        Dim ConflictIndex As Integer = TargetParentChildItems.FindIndexByName(NewName)
        ' FindIndexByName gives -1 when nothing matches. Otherwise the same-named child is deleted
        ' first, which is the overwrite the confirmation messages warn about.
        If ConflictIndex > -1 Then TargetParentChildItems.Delete(ConflictIndex)

        ' The new row gets the new key, the edited name in the NameField column, and every other
        ' column copied from the source item's row.
        For Each Column As DataColumn In TargetParentChildItems.DataTable.Columns
            Select Case Column.ColumnName.ToLower
                Case "key" : NewRow(Column.ColumnName) = NewKey
                Case Me.NameField : NewRow(Column.ColumnName) = NewName
                Case Else : NewRow(Column.ColumnName) = Me.SourceItem.DataRow(Column.ColumnName)
            End Select
        Next
        ' The row must be added and saved before the item can be fetched by NewKey below.
        TargetParentChildItems.DataTable.Rows.Add(NewRow)
        TargetParentChildItems.Save()


        'Then copy over the new base item
        Dim NewTargetBaseItem As IVBaseItem = TargetParentChildItems(NewKey)
        Dim NewTargetBaseItemChildren As IVBaseItemsCollection = Me.GetChildItems(NewTargetBaseItem)

        ' Only children ticked at the time of the button press are copied. For a move, each
        ' original child is deleted right after its copy is made.
        For Each ChildItem As IVBaseItem In Me.SelectedChildItems
            NewTargetBaseItemChildren.CopyItem(True, ChildItem, Nothing, "Name")

            'If they are moving
            If ProcessType = ProcessTypeEnum.Move Then ChildItem.Delete()
        Next

        'We have to save it, which the copy does not
        NewTargetBaseItemChildren.Save()

        'Next delete the original (all files)
        'as it will be replaced eventually. 
        'We will delete these objects as USER the final
        'action taken in this routine
        If ProcessType = ProcessTypeEnum.Move Then Me.SourceItem.Delete()

        ' Restores the cursor that was saved at the start.
        Me.Cursor = OldCursor
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Applies one rule to every non-fixed row. ToggleAll flips each row on its own, so a mix of
    ''' ticked and unticked rows becomes its inverse.
    ''' </summary>
    Private Sub SetAllCheckedStatus(ByVal Status As CheckStatus)
        Dim NewCheck As CheckEnum
        With Me.fgSourceChildItems
            For intCount As Integer = .Rows.Fixed To .Rows.Count - 1
                Select Case Status
                    Case CheckStatus.All : NewCheck = CheckEnum.Checked
                    Case CheckStatus.None : NewCheck = CheckEnum.Unchecked
                    ' IIf returns Object, hence the CType back to CheckEnum.
                    Case CheckStatus.ToggleAll : NewCheck = CType(IIf(.GetCellCheck(intCount, 0) = CheckEnum.Checked, CheckEnum.Unchecked, CheckEnum.Checked), CheckEnum)
                End Select
                .SetCellCheck(intCount, 0, NewCheck)
            Next
        End With
    End Sub

#End Region

#Region " Basics "
    ''' <summary>
    ''' Gathers the ticked children into SelectedChildItems, then reports whether a destination is
    ''' chosen. The collection is cleared first, so pressing a button twice does not duplicate
    ''' children.
    ''' </summary>
    Private Function PrepSelected() As Boolean
        Call BriroZo.Collections.Clear(Me.SelectedChildItems)

        'Figure out what is selected and populate a list with them
        With Me.fgSourceChildItems
            For Row As Integer = 0 To .Rows.Count - 1
                If .GetCellCheck(Row, .Cols("Name").Index) = CheckEnum.Checked Then
                    Dim strKey As String = CStr(.GetData(Row, "Key"))
                    ' The row's stored key indexes SourceChildItems to get the child object
                    ' itself.
                    Me.SelectedChildItems.Add(Me.SourceChildItems(strKey))
                End If
            Next
        End With

        'Confirm that there is actually a list item selected in the target list
        If Me.TargetParentList.SelectedItem Is Nothing Then
            Dim msg As String
            msg = String.Format("You have not yet selected a {0} as a destination." & vbNewLine & vbNewLine & "Please try again.", Me.SourceItem.Parent.IVTypeName(IVTypeNameFormatEnum.Singular))
            MsgBox(msg, MsgBoxStyle.Exclamation, "Destination Not Selected")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' True when the chosen destination resolves to the same directory as the source's current
    ''' parent, which is the check for "same location".
    ''' </summary>
    Private Function IsSameDir() As Boolean
        Return Brirozo.IO.CheckDirsAreEqual(Me.SourceItem.Parent.Directory, Me.TargetParentList.SelectedItem.Directory)
    End Function
#End Region

#Region " ChildItems Access "
    ''' <summary>
    ''' Maps a parent to its child collection one level down. For any other type, no case matches
    ''' and the function returns Nothing.
    ''' </summary>
    Private Function GetChildItems(ByVal ParentItem As IVBaseItem) As IVBaseItemsCollection
        Select Case True
            Case TypeOf ParentItem Is Inspection : Return DirectCast(ParentItem, Inspection).Buildings
            Case TypeOf ParentItem Is Building : Return DirectCast(ParentItem, Building).Units
            Case TypeOf ParentItem Is Unit : Return DirectCast(ParentItem, Unit).Divisions
            Case TypeOf ParentItem Is Division : Return DirectCast(ParentItem, Division).Sections
            Case TypeOf ParentItem Is Section : Return DirectCast(ParentItem, Section).Categories
            Case TypeOf ParentItem Is Category : Return DirectCast(ParentItem, Category).Components
            Case TypeOf ParentItem Is Component : Return DirectCast(ParentItem, Component).Narratives
            Case TypeOf ParentItem Is Narrative : Return DirectCast(ParentItem, Narrative).AnnotatedPictures
        End Select
    End Function
#End Region

#Region " List Changed "
    ''' <summary>
    ''' Each list handler loads the next list with the selected item's children, or clears it when
    ''' the selection is cleared. It does nothing during PreSelectHeirarchy or when the next list is
    ''' hidden below the destination level.
    ''' </summary>
    Private Sub slInspections_SelectedItemChanged(ByVal sender As Object, ByVal e As DorraNex.Common.Controls.SmartList.IVBaseItemEventArgs) Handles slInspections.SelectedItemChanged
        If Me.SuspendLoadChildren Then Exit Sub

        With Me.slBuildings
            If Not .Visible Then Exit Sub
            Dim Inspection As Inspection = CType(e.SelectedItem, Inspection)
            If Inspection Is Nothing Then
                .Items = Nothing
            Else
                .Items = Inspection.Buildings
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same pattern one level down: a building choice fills the Units list.
    ''' </summary>
    Private Sub slBuildings_SelectedItemChanged(ByVal sender As Object, ByVal e As DorraNex.Common.Controls.SmartList.IVBaseItemEventArgs) Handles slBuildings.SelectedItemChanged
        If Me.SuspendLoadChildren Then Exit Sub

        With Me.slUnits
            If Not .Visible Then Exit Sub
            Dim Building As Building = CType(e.SelectedItem, Building)
            If Building Is Nothing Then
                .Items = Nothing
            Else
                .Items = Building.Units
            End If
        End With
    End Sub

    ''' <summary>
    ''' A unit choice fills the Divisions list when it is visible.
    ''' </summary>
    Private Sub slUnits_SelectedItemChanged(ByVal sender As Object, ByVal e As DorraNex.Common.Controls.SmartList.IVBaseItemEventArgs) Handles slUnits.SelectedItemChanged
        If Me.SuspendLoadChildren Then Exit Sub

        With Me.slDivisions
            If Not .Visible Then Exit Sub
            Dim Unit As Unit = CType(e.SelectedItem, Unit)
            If Unit Is Nothing Then
                .Items = Nothing
            Else
                .Items = Unit.Divisions
            End If
        End With
    End Sub

    ''' <summary>
    ''' A division choice fills the Sections list when it is visible.
    ''' </summary>
    Private Sub slDivisions_SelectedItemChanged(ByVal sender As Object, ByVal e As DorraNex.Common.Controls.SmartList.IVBaseItemEventArgs) Handles slDivisions.SelectedItemChanged
        If Me.SuspendLoadChildren Then Exit Sub

        With Me.slSections
            If Not .Visible Then Exit Sub
            Dim Division As Division = CType(e.SelectedItem, Division)
            If Division Is Nothing Then
                .Items = Nothing
            Else
                .Items = Division.Sections
            End If
        End With
    End Sub

    ''' <summary>
    ''' A section choice fills the Categories list when it is visible.
    ''' </summary>
    Private Sub slSections_SelectedItemChanged(ByVal sender As Object, ByVal e As DorraNex.Common.Controls.SmartList.IVBaseItemEventArgs) Handles slSections.SelectedItemChanged
        If Me.SuspendLoadChildren Then Exit Sub

        With Me.slCategories
            If Not .Visible Then Exit Sub
            Dim Section As Section = CType(e.SelectedItem, Section)
            If Section Is Nothing Then
                .Items = Nothing
            Else
                .Items = Section.Categories
            End If
        End With
    End Sub

    ''' <summary>
    ''' A category choice fills the Components list, the deepest destination list.
    ''' </summary>
    Private Sub slCategories_SelectedItemChanged(ByVal sender As Object, ByVal e As DorraNex.Common.Controls.SmartList.IVBaseItemEventArgs) Handles slCategories.SelectedItemChanged
        If Me.SuspendLoadChildren Then Exit Sub

        With Me.slComponents
            If Not .Visible Then Exit Sub
            Dim Category As Category = CType(e.SelectedItem, Category)
            If Category Is Nothing Then
                .Items = Nothing
            Else
                .Items = Category.Components
            End If
        End With
    End Sub
#End Region

#Region " Button Handling "
    ''' <summary>
    ''' One handler serves both buttons and dispatches on the sender.
    ''' </summary>
    Private Sub ButtonHandler(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCopy.Click, cmdMove.Click
        Select Case True
            Case sender Is Me.cmdMove : Me.MoveItems()
            Case sender Is Me.cmdCopy : Me.CopyItems()
        End Select
    End Sub
#End Region

#Region " Events "

    ''' <summary>
    ''' Replaces the grid's default click handling. A click on the current row, or within 20 pixels
    ''' of the left edge, flips the tick. Any other click only moves the current row there. For
    ''' example, clicking a new row at x=100 selects it, and a second click ticks or unticks it.
    ''' </summary>
    Private Sub flexSource_BeforeMouseDown(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.BeforeMouseDownEventArgs) Handles fgSourceChildItems.BeforeMouseDown
        'This code will ensure that the mouse clicks over the grid 
        'results in the highlighting of the appropriate check box.  
        Dim Grid As C1.Win.C1FlexGrid.C1FlexGrid = Me.fgSourceChildItems
        'ENSURE selection mode is left at the default of .RowSelection.
        Dim ht As C1.Win.C1FlexGrid.HitTestInfo = Grid.HitTest(e.X, e.Y)
        Dim intRow As Integer = ht.Row
        ' -1 means the click was not over a row, so the grid keeps its default handling.
        If intRow = -1 Then Exit Sub
        ' Cancelling stops the grid's own mouse processing so that only the logic below applies.
        e.Cancel = True
        Grid.Focus()
        'clicked the selected row turn the check
        If Grid.Row = intRow OrElse e.X < 20 Then
            If Grid.GetCellCheck(intRow, 0) = CheckEnum.Checked Then
                Grid.SetCellCheck(intRow, 0, CheckEnum.Unchecked)
            Else
                Grid.SetCellCheck(intRow, 0, CheckEnum.Checked)
            End If
        End If
        Grid.Row = intRow
    End Sub

    ''' <summary>
    ''' Maps the three toolbar tools to the matching CheckStatus; other tools are ignored.
    ''' </summary>
    Private Sub abMain_ClickEvent(ByVal sender As Object, ByVal e As AxActiveBarLibrary.IActiveBarEvents_ClickEvent) Handles abMain.ClickEvent
        Select Case e.tool.Name
            Case "toolSelectAll" : Me.SetAllCheckedStatus(CheckStatus.All)
            Case "toolUnselectAll" : Me.SetAllCheckedStatus(CheckStatus.None)
            Case "toolToggleSelected" : Me.SetAllCheckedStatus(CheckStatus.ToggleAll)
        End Select
    End Sub

    ''' <summary>
    ''' Saves the window layout, the counterpart of the Load call in the constructor.
    ''' </summary>
    Private Sub LibraryMoveCopy_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        BriroZo.Utils.UI.Forms.WindowStateManager.Save(Me)
    End Sub
#End Region


End Class
End Namespace
