' Shows the selected narratives of one inspection as a Section, Category, Component and Narrative
' tree, and lets the user pick a node, returning that node's level, ID and data row. Display loads
' the rows and shows a message when there are none; otherwise it builds the dialog, whose
' constructor fills the tree through InitUI and selects the first narrative. Each selection runs
' AfterSelect, which stores the node in the tree's Tag and renders that row's fields, down to the
' node's depth, as RTF in the preview box. Display reads Tag once the dialog closes with any
' result but Cancel, so AfterSelect must keep setting it.
Option Compare Text

Imports DorraNex.Residential.DAL
Imports BriroZo.Utils.UI
Imports System.Text

Namespace Forms.InspectionForms
Public Class SelectedNarrativesDialog

    ''' <summary>
    ''' Only its Name is read, for the caption.
    ''' </summary>
    Private Inspection As DAL.InspectionAccess.InspectionsRow
    ''' <summary>
    ''' The rows InitUI walks; each node keeps the row it was created from.
    ''' </summary>
    Private SelectedNarratives As DAL.InspectionAccess.SelectedNarrativesDataTable

#Region "Rich Text Formatting"
    ''' <summary>
    ''' Opens the RTF document group with an Arial font and writes the Section line. Every preview
    ''' starts with this and ends with TemplateEndCap, which closes the group. String.Replace swaps
    ''' in the bracketed placeholders.
    ''' </summary>
    Private Const SectionTemplate As String = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fswiss\fcharset0 Arial;}}" & vbNewLine & "{\*\generator Msftedit 5.41.15.1507;}\viewkind4\uc1\pard\b\f0\fs20 Section:\b0\tab [Section]\par" & vbNewLine
    Private Const CategoryTemplate As String = "\b Category:\b0\tab [Category]\par" & vbNewLine
    Private Const ComponentTemplate As String = "\b Component:\b0\tab [Component]\par" & vbNewLine
    Private Const SummaryTemplate As String = "\b Summary:\b0\tab [Summary]\par" & vbNewLine
    ''' <summary>
    ''' Unlike the other placeholders, [FullText] gets the stored text without ToRichText, so that
    ''' text is read as RTF content.
    ''' </summary>
    Private Const FullTextTemplate As String = "\par" & vbNewLine & "\b Narrative Full Text:\b0\par" & vbNewLine & "\par" & vbNewLine & "[FullText]\par" & vbNewLine
    Private Const TemplateEndCap As String = "}"
#End Region

#Region "Static Display Method"

    ''' <summary>
    ''' Same as the two-argument overload with no parent form.
    ''' </summary>
    Public Shared Function Display(ByVal Inspection As DAL.InspectionAccess.InspectionsRow) As LevelInfo
        Return Display(Inspection, Nothing)
    End Function

    ''' <summary>
    ''' Returns Nothing both when the inspection has no selected narratives and when the dialog is
    ''' cancelled, so callers must check for it.
    ''' </summary>
    Public Shared Function Display(ByVal Inspection As DAL.InspectionAccess.InspectionsRow, ByVal ParentForm As Form) As LevelInfo
        Dim Narratives As New DAL.InspectionAccessTableAdapters.SelectedNarrativesTableAdapter
        Dim SelectedNarratives As DAL.InspectionAccess.SelectedNarrativesDataTable
        SelectedNarratives = Narratives.GetDataByInspectionID(Inspection.ID)
        Narratives = Nothing
        If SelectedNarratives.Rows.Count = 0 Then
            MsgBox("There are no selected narratives in this report.", MsgBoxStyle.Information, "No Selected Narratives")
            Return Nothing
        Else
            Dim Form As New SelectedNarrativesDialog(Inspection, SelectedNarratives)
            If BriroZo.Utils.UI.Forms.Display(Form, ParentForm) = Windows.Forms.DialogResult.Cancel Then
                '-- Cancelled
                Return Nothing
            Else
                ' Every node in the tree is a LevelNode, and InitUI always selects a narrative
                ' when there are rows, so the cast has a node to work on. The node is read from
                ' Tag, as Mono's SelectedNode gives InitUI's node again once the dialog is closed.
                Return CType(Form.MainTreeView.Tag, LevelNode).LevelInfo
            End If
        End If
    End Function

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Private, so a dialog is only built through Display, after it has found at least one row. The
    ''' fields must be set before InitUI, which reads SelectedNarratives.
    ''' </summary>
    Private Sub New(ByVal Inspection As DAL.InspectionAccess.InspectionsRow, ByVal SelectedNarratives As DAL.InspectionAccess.SelectedNarrativesDataTable)

        InitializeComponent()

        Me.Inspection = Inspection
        Me.SelectedNarratives = SelectedNarratives
        Me.Text = String.Format("Selected Narratives for '{0}'", Inspection.Name)

        InitUI()

        BriroZo.Utils.UI.Forms.WindowStateManager.PositionForm(Me, BriroZo.Enums.PositionTypeEnum.CenterParent, True)

    End Sub

    Private Sub SelectedNarrativesDialog_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        BriroZo.Utils.UI.Forms.WindowStateManager.SavePosition(Me)

    End Sub

#End Region 'Constructor

    ''' <summary>
    ''' The preview grows with depth. A Section node shows only the Section line, and a Component
    ''' node shows Section, Category and Component. Only a Narrative node adds the Summary and the
    ''' full text. The &gt;= tests rely on the enum values rising from Section to Narrative.
    ''' </summary>
    Private Sub MainTreeView_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles MainTreeView.AfterSelect

        Dim LNode As LevelNode = DirectCast(e.Node, LevelNode)
        ' Display reads the chosen node from here, so this must run on every selection.
        MainTreeView.Tag = LNode
        Dim Row As DAL.InspectionAccess.SelectedNarrativesRow = LNode.LevelInfo.Row

        Dim Template As New StringBuilder

        Template.Append(SectionTemplate.Replace("[Section]", ResidentialCommon.ToRichText(Row.Section_Name)))
        If LNode.LevelInfo.Level >= Enums.HeirarchyLevelEnum.Category Then
            Template.Append(CategoryTemplate.Replace("[Category]", ResidentialCommon.ToRichText(Row.Category_Name)))
        End If
        If LNode.LevelInfo.Level >= Enums.HeirarchyLevelEnum.Component Then
            Template.Append(ComponentTemplate.Replace("[Component]", ResidentialCommon.ToRichText(Row.Component_Name)))
        End If
        If LNode.LevelInfo.Level >= Enums.HeirarchyLevelEnum.Narrative Then
            Template.Append(SummaryTemplate.Replace("[Summary]", ResidentialCommon.ToRichText(Row.Narrative_Summary)))
            Template.Append(FullTextTemplate.Replace("[FullText]", Row.Narrative_FullText))
        End If
        Template.Append(TemplateEndCap)
        MainRichTextBox.Rtf = Template.ToString
        Template = Nothing

    End Sub

    ''' <summary>
    ''' Accepts whichever node was last selected, which is the node Tag holds.
    ''' </summary>
    Private Sub MainTreeView_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles MainTreeView.NodeMouseDoubleClick

        DialogResult = DialogResult.OK
        Close()

    End Sub

    ''' <summary>
    ''' Shared by both buttons; the sender decides which action runs.
    ''' </summary>
    Private Sub ExpandCollapseHandler(ByVal sender As Object, ByVal e As EventArgs) Handles btnExpandAll.Click, btnCollapseAll.Click

        With MainTreeView
            Select Case True
                Case sender Is btnExpandAll : .ExpandAll()
                Case sender Is btnCollapseAll : .CollapseAll()
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Builds the tree from the flat rows in one pass. Each level keeps the last node it made and
    ''' starts a new one only when the row's ID at that level differs from that node's ID. The rows
    ''' must therefore arrive grouped by section, category, component and narrative; otherwise the
    ''' same item shows up as separate nodes.
    ''' </summary>
    Private Sub InitUI()

        ' Static locals in an instance method belong to this form instance. InitUI runs once per
        ' dialog, so they start as Nothing.
        Static Section As LevelNode = Nothing
        Static Category As LevelNode = Nothing
        Static Component As LevelNode = Nothing
        Static FirstNarrative As LevelNode = Nothing
        Static Narrative As LevelNode = Nothing

        For Each Row As DAL.InspectionAccess.SelectedNarrativesRow In SelectedNarratives

            With Row

                If Section Is Nothing OrElse Section.LevelInfo.ID <> .Section_ID Then
                    Section = New LevelNode(.Section_Name, Enums.HeirarchyLevelEnum.Section, .Section_ID, Row)
                    MainTreeView.Nodes.Add(Section)
                End If

                If Category Is Nothing OrElse Category.LevelInfo.ID <> .Category_ID Then
                    Category = New LevelNode(.Category_Name, Enums.HeirarchyLevelEnum.Category, .Category_ID, Row)
                    Section.Nodes.Add(Category)
                End If

                If Component Is Nothing OrElse Component.LevelInfo.ID <> .Component_ID Then
                    Component = New LevelNode(.Component_Name, Enums.HeirarchyLevelEnum.Component, .Component_ID, Row)
                    Category.Nodes.Add(Component)
                End If

                If Narrative Is Nothing OrElse Narrative.LevelInfo.ID <> .Narrative_ID Then
                    Narrative = New LevelNode(.Narrative_Summary, Enums.HeirarchyLevelEnum.Narrative, .Narrative_ID, Row)
                    Component.Nodes.Add(Narrative)
                End If

                ' The closing line selects this node, which makes AfterSelect render it and set
                ' Tag.
                If FirstNarrative Is Nothing Then FirstNarrative = Narrative

                With MainTreeView
                    .ExpandAll()
                    .Select()
                End With

            End With

        Next

        MainTreeView.SelectedNode = FirstNarrative 'Select Narrative node

    End Sub

    ''' <summary>
    ''' Holds a node's level, its ID at that level and the row it was made from. Section, category
    ''' and component nodes keep the first row of their group, which carries their names.
    ''' </summary>
    Public Class LevelInfo

        Public ReadOnly Level As Enums.HeirarchyLevelEnum
        Public ReadOnly ID As Integer
        Public ReadOnly Row As DAL.InspectionAccess.SelectedNarrativesRow

        Public Sub New(ByVal Level As Enums.HeirarchyLevelEnum, ByVal ID As Integer, ByVal Row As DAL.InspectionAccess.SelectedNarrativesRow)
            Me.Level = Level
            Me.ID = ID
            Me.Row = Row
        End Sub
    End Class

    Public Class LevelNode
        Inherits TreeNode
        Public ReadOnly LevelInfo As LevelInfo
        ''' <summary>
        ''' Section captions are upper-cased; the other levels keep the name as given.
        ''' </summary>
        Public Sub New(ByVal Name As String, ByVal Level As Enums.HeirarchyLevelEnum, ByVal ID As Integer, ByVal Row As DAL.InspectionAccess.SelectedNarrativesRow)
            Text = Name
            LevelInfo = New LevelInfo(Level, ID, Row)
            Select Case Level
                Case Enums.HeirarchyLevelEnum.Section : Text = Text.ToUpper()
                Case Enums.HeirarchyLevelEnum.Category
                Case Enums.HeirarchyLevelEnum.Component
                Case Enums.HeirarchyLevelEnum.Narrative
            End Select
        End Sub
    End Class

End Class
End Namespace
