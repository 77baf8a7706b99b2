' Lets the user copy or move one library item, together with whichever of its child items they
' tick, under a new parent picked from cascading drop-down lists. The constructor resolves the
' item's child collection, fills one grid with the item's ancestry and a checkable grid with its
' children, picks the destination drop-down, and pre-selects the current ancestry through
' PreSelectHeirarchy. While that pre-selection runs, m_AllowAutoSelect is False so the
' SelectedItemChanged handlers leave the lists alone; afterwards each selection refills the list
' below it. The Copy and Move buttons validate through PrepSelected and IsSameDir, then
' ProcessItems writes a new record into the collection from TargetCollection and copies the ticked
' children under it.
Option Compare Text

Imports DorraNex.Common.Objects
Imports DorraNex.Commercial.Objects
Imports BriroZo.Controls
Imports BriroZo
Imports Enums = DorraNex.Common.Enums

Namespace Forms
    Public Class LibraryMoveCopyDialog

        ''' <summary>
        ''' Decides whether ProcessItems deletes the source children and the source item after
        ''' copying them (Move) or leaves them in place (Copy).
        ''' </summary>
        Private Enum ProcessTypeEnum
            Move
            Copy
        End Enum

        ''' <summary>
        ''' Item being moved or copied; its own record is duplicated, and its Parent chain supplies
        ''' the original location.
        ''' </summary>
        Private _Item As IVBaseItem
        ''' <summary>
        ''' Child collection one level below _Item in the Library, Division, Section, Category,
        ''' Component, Narrative, AnnotatedPictures chain; its rows fill flexSourceList and its keys
        ''' resolve the ticked rows in PrepSelected.
        ''' </summary>
        Private _ChildItems As IVBaseItemsCollection
        ''' <summary>
        ''' Drop-down holding the destination parent, one level above _Item's own type, e.g.
        ''' slSections for a Category; it stays Nothing when _Item is a Library.
        ''' </summary>
        Private _TargetList As DorraNex.Common.Controls.SmartList
        ''' <summary>
        ''' Ancestors of _Item ordered root first, because each is inserted at position 1 while
        ''' walking upward; read by PreSelectHeirarchy.
        ''' </summary>
        Private m_cxHeirarchy As New Collection
        ''' <summary>
        ''' False while PreSelectHeirarchy sets the drop-downs, so the SelectedItemChanged handlers
        ''' don't replace the lists it is filling.
        ''' </summary>
        Private m_AllowAutoSelect As Boolean
        ''' <summary>
        ''' Child items resolved from the ticked rows by PrepSelected and read by ProcessItems;
        ''' cleared and rebuilt on every Copy or Move click.
        ''' </summary>
        Private m_cxSelectedItems As New Collection

        ''' <summary>
        ''' Builds the dialog for Item and shows it through the BriroZo display helper; the dialog
        ''' itself sets OK after a finished copy or move and Cancel from the Cancel button.
        ''' </summary>
        Public Shared Function Display( _
            ByVal Item As IVBaseItem, _
            Optional ByVal ParentForm As Form = Nothing _
        ) As DialogResult
            Dim Dialog As New LibraryMoveCopyDialog(Item)
            Return BriroZo.Forms.Display(Dialog, ParentForm)
        End Function

        ' Constructor
        Private Sub New(ByVal Item As IVBaseItem)
            ' The constructor is private, so the dialog is only built through Display; saved
            ' window position and size are restored before the captions and lists are filled.
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call
            BriroZo.Utils.UI.Forms.WindowStateManager.Load(Me, BriroZo.Utils.UI.Forms.WindowStateManager.WindowStateSaveType.PositionAndSize, True)

            ' Init class object variables
            _Item = Item
            ' The name box starts with the item's current name; ProcessItems writes its trimmed
            ' text as the new record's name, so editing it renames the copy.
            txtSourceName.Text = _Item.Name

            ' Figure the child object type we're working with
            Select Case True
                ' Each type maps to the collection one level below it, e.g. a Section yields its
                ' Categories.
                Case TypeOf _Item Is Library
                    _ChildItems = CType(_Item, Library).Divisions
                Case TypeOf _Item Is Division
                    _ChildItems = CType(_Item, Division).Sections
                Case TypeOf _Item Is Section
                    _ChildItems = CType(_Item, Section).Categories
                Case TypeOf _Item Is Category
                    _ChildItems = CType(_Item, Category).Components
                Case TypeOf _Item Is Component
                    _ChildItems = CType(_Item, Component).Narratives
                Case TypeOf _Item Is Narrative
                    _ChildItems = CType(_Item, Narrative).AnnotatedPictures
            End Select

            ' Re-format labels to include the type names of the items we are moving
            Me.Text = String.Format(Me.Text, _Item.IVTypeName(Common.Enums.IVTypeNameFormatEnum.Singular))
            ' The designer captions carry {0} and {1} placeholders that receive singular or plural
            ' type names.
            lblStep1.Text = String.Format(lblStep1.Text, _Item.IVTypeName(Common.Enums.IVTypeNameFormatEnum.Singular))
            ' This caption and the step 3 caption use _Item.Parent, so the item is expected to
            ' have a parent.
            grpOriginalLocation.Text = String.Format(grpOriginalLocation.Text, _Item.IVTypeName(Common.Enums.IVTypeNameFormatEnum.Singular), _Item.Parent.IVTypeName(Common.Enums.IVTypeNameFormatEnum.Singular))
            lblStep2.Text = String.Format(lblStep2.Text, _ChildItems.IVTypeName(Common.Enums.IVTypeNameFormatEnum.Plural))
            lblStep3.Text = String.Format(lblStep3.Text, _Item.Parent.IVTypeName(Common.Enums.IVTypeNameFormatEnum.Singular), _Item.IVTypeName(Common.Enums.IVTypeNameFormatEnum.Singular))

            '' Display original location
            Dim ChildItem As IVBaseItem = _Item.Parent
            ' Walks up from the immediate parent to the root. Each ancestor goes in at the first
            ' data row and at position 1 of m_cxHeirarchy, so both end up root first: for a
            ' Category under Section S, Division D and Library L the grid reads L, D, S top to
            ' bottom.
            With Me.flexSourceLocation
                ' Drops any data rows, keeping only the fixed header rows.
                .Rows.Count = .Rows.Fixed
                BriroZo.Collections.Clear(Me.m_cxHeirarchy)
                While ChildItem IsNot Nothing
                    .AddItem(ChildItem.IVTypeName(Common.Enums.IVTypeNameFormatEnum.Singular) & ":" & vbTab & ChildItem.ToString, .Rows.Fixed)
                    Me.m_cxHeirarchy.Add(ChildItem, , 1)
                    ChildItem = ChildItem.Parent
                End While
                ' Add type name to the first column, use color and style to highlight
                With .Cols(0)
                    .Style.ForeColor = Color.MediumBlue
                End With
                ' Add a blue style
                Dim style As C1.Win.C1FlexGrid.CellStyle = .Styles.Add("BlueStyle")
                style.Font = New Font(style.Font, FontStyle.Bold)
                ' The last row is the immediate parent, so the bold style marks the cell naming
                ' the item's current container.
                .SetCellStyle(.Rows.Count - 1, .Cols.Count - 1, style)
                .AutoSizeCol(0)
            End With

            With Me.flexSourceList
                ' Empties the child list before rows are appended from _ChildItems.
                .Rows.Count = .Rows.Fixed
            End With

            Dim strColKey As String
            Select Case True
                ' Narrative records show their Summary column rather than Name, so that column
                ' supplies the row text.
                Case TypeOf _ChildItems Is NarrativesCollection
                    strColKey = "Summary"
                Case Else
                    strColKey = "Name"
            End Select

            ' Add the locations' child items to the source list
            For Each Row As DataRow In _ChildItems.DataTable.Rows
                ' Each child row is added ticked by default through AddItem's optional Checked, so
                ' every child travels with the item unless the user unticks it.
                AddItem(CStr(Row.Item("Key")), CStr(Row.Item(strColKey)))
            Next
            Me.flexSourceList.AutoSizeCols(8)

            ' Level is the depth of the destination parent, from 1 for a library to 5 for a
            ' component; it stays 0 for a Library item.
            Dim Level As Integer
            ' Figure the type of greater container object we're working with
            Select Case True
                Case TypeOf _Item Is Division
                    _TargetList = Me.slLibraries
                    Level = 1
                Case TypeOf _Item Is Section
                    _TargetList = Me.slDivisions
                    Level = 2
                Case TypeOf _Item Is Category
                    _TargetList = Me.slSections
                    Level = 3
                Case TypeOf _Item Is Component
                    _TargetList = Me.slCategories
                    Level = 4
                Case TypeOf _Item Is Narrative
                    _TargetList = Me.slComponents
                    Level = 5
            End Select

            ' Show only upto the container items based on the level of the current item
            Me.slDivisions.Visible = Level >= 2
            ' Together with the line above, shows only the drop-downs down to the destination
            ' level, e.g. Level 3 for a Category shows libraries, divisions and sections. An
            ' invisible list also makes the handler of the list above it exit early.
            Me.slSections.Visible = Level >= 3
            Me.slCategories.Visible = Level >= 4
            Me.slComponents.Visible = Level >= 5

            With Me.slLibraries
                ' Setup the first dropdown listing, on the app level
                .Items = Globals.MainLibrariesCollection
                ' Clears the library selection; PreSelectHeirarchy then selects the item's own
                ' library.
                .SelectedDataRowIndex = -1
            End With

            ' Runs after slLibraries has its items, since it selects the root library from that
            ' list.
            PreSelectHeirarchy()

        End Sub

        Private Sub PreSelectHeirarchy()

            ' Suppresses the cascading handlers, which would otherwise repopulate the next list
            ' each time a selection is set here.
            m_AllowAutoSelect = False

            ' Ancestors arrive root first, so each list has been filled by the previous iteration
            ' before its own ancestor is selected in it; the list below then gets the selected
            ' item's children with nothing selected.
            For Each Item As IVBaseItem In m_cxHeirarchy
                Select Case True
                    Case TypeOf Item Is Library
                        Dim [Lib] As Library = CType(Item, Library)
                        Me.slLibraries.SelectedItem = [Lib]
                        With Me.slDivisions
                            .Items = [Lib].Divisions
                            .SelectedItem = Nothing
                        End With
                    Case TypeOf Item Is Division
                        Dim Division As Division = CType(Item, Division)
                        Me.slDivisions.SelectedItem = Division
                        With Me.slSections
                            .Items = Division.Sections
                            .SelectedItem = Nothing
                        End With
                    Case TypeOf Item Is Section
                        Dim Section As Section = CType(Item, Section)
                        Me.slSections.SelectedItem = Section
                        With Me.slCategories
                            .Items = Section.Categories
                            .SelectedItem = Nothing
                        End With
                    Case TypeOf Item Is Category
                        Dim Category As Category = CType(Item, Category)
                        Me.slCategories.SelectedItem = Category
                        With Me.slComponents
                            .Items = Category.Components
                            .SelectedItem = Nothing
                        End With
                    Case TypeOf Item Is Component
                        Dim Component As Component = CType(Item, Component)
                        Me.slComponents.SelectedItem = Component
                        ' nothing below components to reveal
                End Select
            Next

            ' Re-enables cascading so later choices by the user refill the lists below.
            m_AllowAutoSelect = True

        End Sub

        Private Sub slLibraries_SelectedItemChanged(ByVal sender As Object, ByVal e As DorraNex.Common.Controls.SmartList.IVBaseItemEventArgs) Handles slLibraries.SelectedItemChanged

            ' Refills the division list from the chosen library, or empties it when the selection
            ' is cleared; skipped during pre-selection and when divisions are invisible because
            ' the destination is a library.
            If Not Me.m_AllowAutoSelect Then Exit Sub

            With Me.slDivisions
                If Not .Visible Then Exit Sub

                Dim Library As Library = CType(e.SelectedItem, Library)
                If Library Is Nothing Then
                    .Items = Nothing
                Else
                    .Items = Library.Divisions
                End If
            End With

        End Sub

        ''' <summary>
        ''' Same cascade one level down: the section list follows the chosen division.
        ''' </summary>
        Private Sub slDivisions_SelectedItemChanged(ByVal sender As Object, ByVal e As DorraNex.Common.Controls.SmartList.IVBaseItemEventArgs) Handles slDivisions.SelectedItemChanged
            If Not Me.m_AllowAutoSelect Then Exit Sub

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
        ''' Same cascade: the category list follows the chosen section.
        ''' </summary>
        Private Sub slSections_SelectedItemChanged(ByVal sender As Object, ByVal e As DorraNex.Common.Controls.SmartList.IVBaseItemEventArgs) Handles slSections.SelectedItemChanged
            If Not Me.m_AllowAutoSelect Then Exit Sub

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
        ''' Same cascade: the component list follows the chosen category.
        ''' </summary>
        Private Sub slCategories_SelectedItemChanged(ByVal sender As Object, ByVal e As DorraNex.Common.Controls.SmartList.IVBaseItemEventArgs) Handles slCategories.SelectedItemChanged
            If Not Me.m_AllowAutoSelect Then Exit Sub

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

        ''' <summary>
        ''' Appends a row at the end by passing -1 to the overload below.
        ''' </summary>
        Private Sub AddItem(ByVal Key As String, ByVal Text As String, Optional ByVal Checked As C1.Win.C1FlexGrid.CheckEnum = C1.Win.C1FlexGrid.CheckEnum.Checked)
            AddItem(Key, Text, -1, Checked)
        End Sub

        ''' <summary>
        ''' Inserts a row at Row, or after the last row when Row is -1, storing the display text in
        ''' Name and the item key in the Key column that PrepSelected reads back; the tick goes in
        ''' column 0.
        ''' </summary>
        Private Sub AddItem(ByVal Key As String, ByVal Text As String, ByVal Row As Integer, ByVal Checked As C1.Win.C1FlexGrid.CheckEnum)

            With Me.flexSourceList
                If Row = -1 Then Row = .Rows.Count
                With .Rows.Insert(Row)
                    .Item("Name") = Text
                    .Item("Key") = Key
                End With
                .SetCellCheck(Row, 0, Checked)
            End With
        End Sub

        ''' <summary>
        ''' Status 1 ticks every data row, 0 unticks every one, and -1 inverts each row's own state;
        ''' fixed header rows are skipped because the loop starts at Rows.Fixed.
        ''' </summary>
        Private Sub SetAllCheckedStatus(ByVal Status As Integer)

            Dim intRow As Integer

            With Me.flexSourceList
                For intRow = .Rows.Fixed To .Rows.Count - 1
                    Dim Checked As C1.Win.C1FlexGrid.CheckEnum
                    Select Case Status
                        Case 1
                            Checked = C1.Win.C1FlexGrid.CheckEnum.Checked
                        Case 0
                            Checked = C1.Win.C1FlexGrid.CheckEnum.Unchecked
                        Case -1
                            ' IIf evaluates both branches and returns Object, hence the CType back
                            ' to CheckEnum.
                            Checked = CType(IIf( _
                                .GetCellCheck(intRow, 0) = C1.Win.C1FlexGrid.CheckEnum.Checked, _
                                C1.Win.C1FlexGrid.CheckEnum.Unchecked, _
                                C1.Win.C1FlexGrid.CheckEnum.Checked _
                            ), C1.Win.C1FlexGrid.CheckEnum)
                    End Select
                    .SetCellCheck(intRow, 0, Checked)
                Next
            End With

        End Sub

        'If mouse down on text, toggle check state.
        Private Sub flexSource_BeforeMouseDown(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.BeforeMouseDownEventArgs) Handles flexSourceList.BeforeMouseDown
            Dim intRow As Integer

            With Me.flexSourceList
                ' HitTest gives the row under the pointer; -1 means the press fell outside any
                ' row.
                Dim ht As C1.Win.C1FlexGrid.HitTestInfo = .HitTest(e.X, e.Y)
                intRow = ht.Row
                If intRow = -1 Then Exit Sub
                e.Cancel = True 'cancel the selection change
                .Focus() 'make sure we steal the focus from the other list
                ' The tick toggles only when the press lands on the row that is already current or
                ' within 20 pixels of the left edge; a first press elsewhere on a row just makes
                ' it current.
                If .Row = intRow OrElse e.X < 20 Then
                    If .GetCellCheck(intRow, 0) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                        .SetCellCheck(intRow, 0, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
                    Else
                        .SetCellCheck(intRow, 0, C1.Win.C1FlexGrid.CheckEnum.Checked)
                    End If
                End If
                ' The grid's own selection change was cancelled above, so the current row is moved
                ' here instead.
                .Row = intRow
            End With
        End Sub

        Private Sub abMain_ClickEvent(ByVal sender As Object, ByVal e As AxActiveBarLibrary.IActiveBarEvents_ClickEvent) Handles abMain.ClickEvent
            ' Because of Option Compare Text these tool names match regardless of case.
            Select Case e.tool.Name
                Case "toolSelectAll"
                    SetAllCheckedStatus(1)
                Case "toolUnselectAll"
                    SetAllCheckedStatus(0)
                Case "toolToggleSelected"
                    SetAllCheckedStatus(-1)
            End Select

        End Sub

        Private Sub cmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopy.Click
            ' PrepSelected fills m_cxSelectedItems and returns False, stopping here, if no
            ' destination has been chosen.
            If Not PrepSelected() Then Exit Sub

            ' Check if the names are different if trying to copy to same directories
            If _Item.Name.ToUpper().Trim() = txtSourceName.Text.ToUpper.Trim() Then
                Dim Message As String
                If IsSameDir() Then
                    Message = String.Format( _
                        "You cannot copy the selected {0} to the same {1} where it already exist." & vbCrLf & vbCrLf & _
                        "Please rename the {0}, or specify a new {1} as the destination.", _
                        Me._Item.IVTypeName(Common.Enums.IVTypeNameFormatEnum.Singular), _
                        Me._Item.Parent.IVTypeName(Common.Enums.IVTypeNameFormatEnum.Singular) _
                    )
                    MsgBox( _
                        Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, _
                        String.Format("Can't Copy {0} to Same {1}!", _
                            Me._Item.IVTypeName(Common.Enums.IVTypeNameFormatEnum.Singular), _
                            Me._Item.Parent.IVTypeName(Common.Enums.IVTypeNameFormatEnum.Singular) _
                        ) _
                    )
                    Exit Sub
                End If

                ' The message names the destination through _TargetList.SelectedItem, which
                ' PrepSelected has already checked is set.
                Message = String.Format( _
                    "You are about to copy the selected {0} to the following {1}:" & vbCrLf & _
                    Me._TargetList.SelectedItem.ToString & vbCrLf & _
                    vbCrLf & _
                    "Note: This will overwrite any existing {0} in the selected {1} that has the same name." & vbCrLf & _
                    "Is this what you want to do?", _
                    Me._Item.IVTypeName(Common.Enums.IVTypeNameFormatEnum.Singular), _
                    Me._Item.Parent.IVTypeName(Common.Enums.IVTypeNameFormatEnum.Singular) _
                )
                ' The empty Yes branch falls through to the copy; any other answer leaves the
                ' dialog open.
                If MsgBox( _
                    Message, MsgBoxStyle.YesNo + MsgBoxStyle.Question, _
                    String.Format("Copy {0}?", Me._Item.IVTypeName(Common.Enums.IVTypeNameFormatEnum.Singular)) _
                ) = MsgBoxResult.Yes Then
                Else
                    Exit Sub
                End If
            End If

            ProcessItems(ProcessTypeEnum.Copy)

            ' Setting DialogResult closes the modal dialog with OK.
            Me.DialogResult = DialogResult.OK
        End Sub

        Private Sub cmdMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMove.Click
            If Not PrepSelected() Then Exit Sub

            Dim Message As String
            ' Unlike Copy, a move to the current parent is refused whatever the name, since
            ' ProcessItems deletes the source after writing the new record.
            If IsSameDir() Then
                Message = String.Format( _
                    "You cannot move the selected {0} to the same {1} where it already exist." & vbCrLf & vbCrLf & _
                    "Please specify a new {1} as the destination.", _
                    Me._Item.IVTypeName(Common.Enums.IVTypeNameFormatEnum.Singular), _
                    Me._Item.Parent.IVTypeName(Common.Enums.IVTypeNameFormatEnum.Singular) _
                )
                MsgBox( _
                    Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, _
                    String.Format("Can't Move {0} to Same {1}!", _
                        Me._Item.IVTypeName(Common.Enums.IVTypeNameFormatEnum.Singular), _
                        Me._Item.Parent.IVTypeName(Common.Enums.IVTypeNameFormatEnum.Singular) _
                    ) _
                )
                Exit Sub
            End If

            ' A move asks for confirmation whether or not the item was renamed.
            Message = String.Format( _
                "You are about to move the selected {0} to the following {1}:" & vbCrLf & _
                Me._TargetList.SelectedItem.ToString & vbCrLf & _
                vbCrLf & _
                "Note: This will overwrite any existing {0} in the selected {1} that has the same name." & _
                    "It will then remove the {0} from its original location." & vbCrLf & _
                "Is this what you want to do?", _
                Me._Item.IVTypeName(Common.Enums.IVTypeNameFormatEnum.Singular), _
                Me._Item.Parent.IVTypeName(Common.Enums.IVTypeNameFormatEnum.Singular) _
            )
            If MsgBox( _
                Message, MsgBoxStyle.YesNo + MsgBoxStyle.Question, _
                String.Format("Move {0}?", Me._Item.IVTypeName(Common.Enums.IVTypeNameFormatEnum.Singular)) _
            ) = MsgBoxResult.Yes Then
            Else
                Exit Sub
            End If

            ProcessItems(ProcessTypeEnum.Move)

            ' Closes with OK only after the move has been processed.
            Me.DialogResult = DialogResult.OK
        End Sub

        Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
            ' Closes the dialog with Cancel without touching any data.
            Me.DialogResult = DialogResult.Cancel
        End Sub

        ''' <summary>
        ''' Rebuilds m_cxSelectedItems from the ticked rows, resolving each row's Key through the
        ''' _ChildItems indexer, then warns and returns False when no destination parent is
        ''' selected. The selection is gathered before that check, so after a refusal the list stays
        ''' filled until the next click clears it.
        ''' </summary>
        Private Function PrepSelected() As Boolean
            ' Clear old data
            BriroZo.Collections.Clear(m_cxSelectedItems)

            Dim intRow As Integer
            Dim strKey As String
            With Me.flexSourceList
                ' The loop starts at row 0, so fixed rows are examined too; the tick is read from
                ' the column holding Name.
                For intRow = 0 To .Rows.Count - 1
                    If .GetCellCheck(intRow, .Cols("Name").Index) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                        strKey = CType(.GetData(intRow, "Key"), String)
                        m_cxSelectedItems.Add(_ChildItems(strKey))
                    End If
                Next
            End With
            If Me._TargetList.SelectedItem Is Nothing Then
                Dim Message As String = String.Format( _
                    "You have not yet selected a {0} as a destination." & vbCrLf & vbCrLf & _
                    "Please try again.", _
                    _ChildItems.Parent.IVTypeName(Common.Enums.IVTypeNameFormatEnum.Singular) _
                )
                MsgBox(Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Destination Not Selected")
                Return False
            End If

            Return True
        End Function

        ''' <summary>
        ''' Writes a duplicate of _Item's record into the destination collection under a new key,
        ''' copies the ticked children under it, and for a Move deletes those children and then
        ''' _Item. Example: moving Category C with two ticked Components to Section S2 adds a
        ''' Category row to S2.Categories, copies both Components into its Components, deletes them
        ''' from C, then deletes C.
        ''' </summary>
        Private Sub ProcessItems(ByVal ProcessType As ProcessTypeEnum)
            ' Change cursor to wait status
            Dim _OldCursor As Cursor = Me.Cursor
            Me.Cursor = Cursors.WaitCursor
            ' DoEvents lets the wait cursor appear before the blocking work starts.
            Application.DoEvents()

            ' Get original record data
            Dim OriginalRow As DataRow = _Item.DataRow

            ' Get the target collection
            Dim Target As IVBaseItemsCollection = TargetCollection()

            ' If name exists delete it
            Dim idx As Integer = Target.FindIndexByName(Me.txtSourceName.Text.Trim)
            ' An existing entry with the new name is deleted first, so the copy replaces it rather
            ' than sitting beside it; -1 means no match.
            If idx > -1 Then Target.Delete(idx)

            ' Copy original record
            Dim NewRow As DataRow = Target.DataTable.NewRow()
            ' The new record gets the collection's next free key; every other column is copied
            ' from the source row, then the name column is overwritten.
            Dim NewKey As String = Target.GetNextAvailKey()
            NewRow.Item("key") = NewKey
            Dim Column As DataColumn
            ' The loop runs over the target table's columns and reads the same column names from
            ' the source row, so both tables need to share them.
            For Each Column In Target.DataTable.Columns
                'User story 7160, 04/08/2005
                If Column.ColumnName.ToLower <> "key" Then
                    NewRow.Item(Column.ColumnName) = OriginalRow.Item(Column.ColumnName)
                End If
            Next
            ' Narratives keep their display text in summary, matching the column chosen for the
            ' source list.
            Dim strNameColKey As String = CStr(IIf( _
                TypeOf Me._Item Is Narrative, "summary", "name" _
            ))
            NewRow.Item(strNameColKey) = Me.txtSourceName.Text.Trim

            Target.DataTable.Rows.Add(NewRow)
            ' The row is added and saved before Target(NewKey) resolves it as an item object.
            Target.Save()

            Dim TargetItem As IVBaseItem = Target(NewKey)
            ' Make sure call target item collection
            Dim TargetItemColl As IVBaseItemsCollection
            ' Picks the new item's child collection, using the same level mapping that set
            ' _ChildItems in the constructor.
            Select Case True
                Case TypeOf Me._Item Is Library  ' this will never happen, but it's safe to throw in
                    TargetItemColl = CType(TargetItem, Library).Divisions
                Case TypeOf Me._Item Is Division
                    TargetItemColl = CType(TargetItem, Division).Sections
                Case TypeOf Me._Item Is Section
                    TargetItemColl = CType(TargetItem, Section).Categories
                Case TypeOf Me._Item Is Category
                    TargetItemColl = CType(TargetItem, Category).Components
                Case TypeOf Me._Item Is Component
                    TargetItemColl = CType(TargetItem, Component).Narratives
                Case TypeOf Me._Item Is Narrative
                    TargetItemColl = CType(TargetItem, Narrative).AnnotatedPictures
            End Select
            ' Copy in child items
            For Each ChildItem As IVBaseItem In Me.m_cxSelectedItems
                ' For a Move each original child is deleted right after it has been copied.
                TargetItemColl.CopyItem(ChildItem, , "Name")
                If ProcessType = ProcessTypeEnum.Move Then ChildItem.Delete()
            Next
            ' One Save after the loop stores all copied children.
            TargetItemColl.Save()

            ' Delete the source record
            If ProcessType = ProcessTypeEnum.Move Then _Item.Delete()

            ' Restore old cursor
            Me.Cursor = _OldCursor
            ' Lets the restored cursor repaint before the dialog closes.
            Application.DoEvents()
        End Sub

        ''' <summary>
        ''' Compares the directory of _Item's current parent with that of the chosen destination via
        ''' BriroZo.IO.CheckDirsAreEqual; both callers reach it only after PrepSelected has
        ''' confirmed a destination is selected.
        ''' </summary>
        Private Function IsSameDir() As Boolean
            Dim TargetDir As System.IO.DirectoryInfo
            Dim SourceDir As System.IO.DirectoryInfo = _Item.Parent.Directory
            TargetDir = _TargetList.SelectedItem.Directory
            Return BriroZo.IO.CheckDirsAreEqual(SourceDir, TargetDir)
        End Function

        Private Sub LibraryMoveCopyDialog_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
            ' Stores position and size for the Load call in the constructor to restore next time.
            BriroZo.Utils.UI.Forms.WindowStateManager.Save(Me)
        End Sub

        ''' <summary>
        ''' Returns the destination parent's collection that holds items of _Item's type, e.g. the
        ''' chosen Component's Narratives when _Item is a Narrative; the casts follow the same
        ''' mapping that picked _TargetList in the constructor.
        ''' </summary>
        Private Function TargetCollection() As IVBaseItemsCollection
            Dim ParentItem As IVBaseItem = Me._TargetList.SelectedItem

            Select Case True
                Case TypeOf Me._Item Is Division
                    Return CType(ParentItem, Library).Divisions
                Case TypeOf Me._Item Is Section
                    Return CType(ParentItem, Division).Sections
                Case TypeOf Me._Item Is Category
                    Return CType(ParentItem, Section).Categories
                Case TypeOf Me._Item Is Component
                    Return CType(ParentItem, Category).Components
                Case TypeOf Me._Item Is Narrative
                    Return CType(ParentItem, Component).Narratives
            End Select
        End Function

    End Class
End Namespace
