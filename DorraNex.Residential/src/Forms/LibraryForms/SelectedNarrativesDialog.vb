Imports DorraNex.Residential.DAL.LibraryAccessTableAdapters
Imports BriroZo.Utils.UI
Imports DorraNex.Residential.DAL
Imports System.Text

Namespace Forms.LibraryForms
''' <summary>
''' Purpose:       Create a form that is to be shown in a modal manner,
''' Notes:         Shows a particuar set of pre-selected narratives from a given
'''                library. Allows for the selection of one of the narratives as well
''' </summary>
''' <remarks></remarks>
Public Class SelectedNarrativesDialog
    ''' <summary>
    ''' Class holding the data we want associated with a tree node
    ''' </summary>
    ''' <remarks></remarks>
    Public Class LevelInfo
        ''' <summary>
        ''' Level tells which tree level this node stands for, so callers must check it before
        ''' treating the item as a narrative.
        ''' </summary>
        Public ReadOnly Level As DAL.Enums.HeirarchyLevelEnum
        Public ReadOnly ID As Integer
        ''' <summary>
        ''' Row is the row whose values first created the node. For section, category and component
        ''' nodes it is the first narrative row under them, and the preview reads its names from it.
        ''' </summary>
        Public ReadOnly Row As LibraryAccess.SelectedNarrativesRow
        Public Sub New(ByVal Level As DAL.Enums.HeirarchyLevelEnum, ByVal ID As Integer, ByVal Row As LibraryAccess.SelectedNarrativesRow)
            Me.Level = Level
            Me.ID = ID
            Me.Row = Row
        End Sub
    End Class
    ''' <summary>
    ''' Class for a node in the tree
    ''' </summary>
    ''' <remarks></remarks>
    Public Class LevelNode
        Inherits TreeNode
        Public ReadOnly LevelInfo As LevelInfo
        Public Sub New(ByVal Name As String, ByVal Level As DAL.Enums.HeirarchyLevelEnum, ByVal ID As Integer, ByVal Row As LibraryAccess.SelectedNarrativesRow)
            MyBase.Text = Name
            Me.LevelInfo = New LevelInfo(Level, ID, Row)
            Select Case Level
                Case Enums.HeirarchyLevelEnum.Section_2
                    ' Only section names are shown in upper case; the other levels keep their text
                    ' as given.
                    MyBase.Text = MyBase.Text.ToUpper
                Case Enums.HeirarchyLevelEnum.Category_3
                Case Enums.HeirarchyLevelEnum.Component_4
                Case Enums.HeirarchyLevelEnum.Narrative_5
            End Select
        End Sub
    End Class

    Private Library As LibraryAccess.LibrariesRow
    Private SelectedNarratives As LibraryAccess.SelectedNarrativesDataTable

    ''' <summary>
    ''' Only the section template opens the RTF group and font table, so it must always come first.
    ''' TemplateEndCap closes the group and must always come last.
    ''' </summary>
    Private Const SectionTemplate As String = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fswiss\fcharset0 Arial;}}" + vbCr + vbLf + "{\*\generator Msftedit 5.41.15.1507;}\viewkind4\uc1\pard\b\f0\fs20 Section:\b0\tab [Section]\par" + vbCr + vbLf
    Private Const CategoryTemplate As String = "\b Category:\b0\tab [Category]\par" + vbCr + vbLf
    Private Const ComponentTemplate As String = "\b Component:\b0\tab [Component]\par" + vbCr + vbLf
    Private Const SummaryTemplate As String = "\b Summary:\b0\tab [Summary]\par" + vbCr + vbLf
    Private Const FullTextTemplate As String = "\par" + vbCr + vbLf + "\b Narrative Full Text:\b0\par" + vbCr + vbLf + "\par" + vbCr + vbLf + "[FullText]\par" + vbCr + vbLf
    Private Const TemplateEndCap As String = "}"

    ''' <summary>
    ''' Displays the form to the user, returning either the selected narrative item
    ''' from the collection (as LevelInfo data), or Nothing if they cancel.
    ''' </summary>
    ''' <param name="Library"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Display(ByVal Library As LibraryAccess.LibrariesRow) As LevelInfo
        ' With no parent form given, the dialog is shown without an owner.
        Return Display(Library, Nothing)
    End Function
    ''' <summary>
    ''' Displays the form to the user, returning either the selected narrative item
    ''' from the collection (as LevelInfo data), or Nothing if they cancel.
    ''' </summary>
    ''' <param name="Library"></param>
    ''' <param name="ParentForm"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Display(ByVal Library As LibraryAccess.LibrariesRow, _
                                   ByVal ParentForm As Form) As LevelInfo
        'Get the list of selected narratives
        Dim TableAdapter As New SelectedNarrativesTableAdapter
        Dim SelectedNarratives As LibraryAccess.SelectedNarrativesDataTable = TableAdapter.GetDataByLibraryID(Library.ID)
        TableAdapter = Nothing
        ' When the library has no pre-selected narratives, the user gets a message and the dialog
        ' is never built, so Nothing means either empty or cancelled.
        If SelectedNarratives.Rows.Count = 0 Then
            MsgBox("There are no pre-selected narratives in this library.", MsgBoxStyle.Information, "No Pre-Selected Narratives")
            Return Nothing
        End If
        'Create and display the form
        Dim Dialog As New SelectedNarrativesDialog(Library, SelectedNarratives)
        ' Any result other than Cancel counts as a selection.
        If BriroZo.Utils.UI.Forms.Display(Dialog, ParentForm) = Windows.Forms.DialogResult.Cancel Then Return Nothing
        ' The returned item can be at any level, not only a narrative. A node is always selected
        ' here because the constructor selects the first narrative. The node is read from Tag, as
        ' Mono's SelectedNode gives the constructor's node again once the dialog is closed.
        Return CType(Dialog.MainTreeView.Tag, LevelNode).LevelInfo
    End Function
    ''' <summary>
    ''' Creates a new SelectedNarrativesDialog based on the given parameters
    ''' </summary>
    ''' <param name="Library">The library to base the dialog on</param>
    ''' <param name="SelectedNarratives">A list of the pre-selected narratives</param>
    ''' <remarks></remarks>
    Private Sub New(ByVal Library As LibraryAccess.LibrariesRow, ByVal SelectedNarratives As LibraryAccess.SelectedNarrativesDataTable)
        Me.InitializeComponent()
        Library = Library
        Me.SelectedNarratives = SelectedNarratives

        'Set the title
        Me.Text = String.Format("Pre-selected Narratives in the '{0}' library", Library.Name)

        'Fill the treeview with data, etc
        InitUI()

        'Position the form
        BriroZo.Utils.UI.Forms.WindowStateManager.PositionForm(Me, BriroZo.Enums.PositionTypeEnum.MainFormPositionStyle, True)
    End Sub
    ''' <summary>
    ''' Tell the form manager to save this form's position
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SelectedNarrativesDialog_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' This pairs with PositionForm in the constructor so the dialog reopens where it was left.
        BriroZo.Utils.UI.Forms.WindowStateManager.SavePosition(Me)
    End Sub
    ''' <summary>
    ''' When an item in the tree is selected, show its details.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MainTreeView_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles MainTreeView.AfterSelect
        ' Every node is added as a LevelNode, so this cast holds.
        Dim Node As LevelNode = CType(e.Node, LevelNode)
        Me.MainTreeView.Tag = Node
        Dim Row As LibraryAccess.SelectedNarrativesRow = Node.LevelInfo.Row

        Dim Builder As New StringBuilder
        With Builder
            .Append(SectionTemplate.Replace("[Section]", ResidentialCommon.ToRichText(Row.Section_Name)))
            ' These checks depend on the enum ordering Section < Category < Component < Narrative.
            ' For example, a component node shows the section, category and component lines, but
            ' no summary or full text.
            If Node.LevelInfo.Level >= Enums.HeirarchyLevelEnum.Category_3 Then
                .Append(CategoryTemplate.Replace("[Category]", ResidentialCommon.ToRichText(Row.Category_Name)))
            End If
            If Node.LevelInfo.Level >= Enums.HeirarchyLevelEnum.Component_4 Then
                .Append(ComponentTemplate.Replace("[Component]", ResidentialCommon.ToRichText(Row.Component_Name)))
            End If
            ' Only narrative nodes show the summary and full text.
            If Node.LevelInfo.Level >= Enums.HeirarchyLevelEnum.Narrative_5 Then
                .Append(SummaryTemplate.Replace("[Summary]", ResidentialCommon.ToRichText(Row.Narrative_Summary)))
                .Append(FullTextTemplate.Replace("[FullText]", Row.Narrative_FullText))
            End If
            .Append(TemplateEndCap)
            Me.MainRichTextBox.Rtf = .ToString
        End With
        Builder = Nothing
    End Sub
    ''' <summary>
    ''' Handles expanding/collapsing the tree view 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ExpandCollapseHandler(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCollapseAll.Click, btnExpandAll.Click
        With MainTreeView
            ' The case that matches the sender runs, so one handler serves both buttons.
            Select Case True
                Case sender Is btnExpandAll
                    .ExpandAll()
                Case sender Is btnCollapseAll
                    .CollapseAll()
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Initializes the form UI
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitUI()
        'Load the TreeView with the data, setting up the needed levels
        Static PreviousSection As LevelNode = Nothing
        Static PreviousCategory As LevelNode = Nothing
        Static PreviousComponent As LevelNode = Nothing
        ' FirstNode becomes the narrative leaf of the first row, so the preview opens on a full
        ' narrative.
        Static FirstNode As LevelNode = Nothing
        Static PreviousNarrative As LevelNode = Nothing
        ' The tree is built in one pass by comparing each row with the previous one. Rows must
        ' arrive grouped by section, category, component and narrative, or the same parent will
        ' appear as several nodes.
        For Each Row As DAL.LibraryAccess.SelectedNarrativesRow In Me.SelectedNarratives

            'Go through the list and make sure we build our tree out.
            Dim CurrentRow As DAL.LibraryAccess.SelectedNarrativesRow = Row

            'Handle the Section portion of this item
            If PreviousSection Is Nothing OrElse PreviousSection.LevelInfo.ID <> CurrentRow.Section_ID Then

                'Create a new section node
                PreviousSection = New LevelNode(CurrentRow.Section_Name, Enums.HeirarchyLevelEnum.Section_2, CurrentRow.Section_ID, Row)

                'Add the node to the tree
                MainTreeView.Nodes.Add(PreviousSection)
            End If

            'Handle the Category Portion of this item
            If PreviousCategory Is Nothing OrElse PreviousCategory.LevelInfo.ID <> CurrentRow.Category_ID Then

                'Create a new category node
                PreviousCategory = New LevelNode(CurrentRow.Category_Name, Enums.HeirarchyLevelEnum.Category_3, CurrentRow.Category_ID, Row)

                'Add the node to the tree
                PreviousSection.Nodes.Add(PreviousCategory)
            End If

            'Handle the Component Portion of this item
            If PreviousComponent Is Nothing OrElse PreviousComponent.LevelInfo.ID <> CurrentRow.Component_ID Then

                'Create a new component node
                PreviousComponent = New LevelNode(CurrentRow.Component_Name, Enums.HeirarchyLevelEnum.Component_4, CurrentRow.Component_ID, Row)

                'Add the node to the tree
                PreviousCategory.Nodes.Add(PreviousComponent)
            End If

            'Handle the Narrative Portion of this item
            If PreviousNarrative Is Nothing OrElse PreviousNarrative.LevelInfo.ID <> CurrentRow.Narrative_ID Then

                'Create a new narrative node
                PreviousNarrative = New LevelNode(CurrentRow.Narrative_Summary, Enums.HeirarchyLevelEnum.Narrative_5, CurrentRow.Narrative_ID, Row)

                'Add the node to the tree
                PreviousComponent.Nodes.Add(PreviousNarrative)
            End If

            'Setup the first node if needed
            If FirstNode Is Nothing Then FirstNode = PreviousNarrative

            'expand the treeview for display
            With MainTreeView
                ' The tree is expanded again after every row so that all levels are visible when
                ' the form opens.
                .ExpandAll()
                .Select()
            End With
        Next

        'Select the first entry on the list to show the correct data...
        Me.MainTreeView.SelectedNode = FirstNode
    End Sub

End Class
End Namespace
