' Lets the user choose which report sections of an Inspection print, in what order, and with which
' formatting options, then reports which print action was picked. Display builds the dialog and
' returns DisplayResult once BriroZo.Forms.Display returns. The constructor creates a PrintOptions
' for the inspection, and InitUI then calls ReloadPrintOptions, which calls ReloadPrintSections to
' fill the tree with one root per section row plus building, form and contract children. Pressing
' Preview, Print, Save as PDF or Upload sets DisplayResult, whose setter calls SavePrintOptions to
' write the tree order, check states and control values back before closing with OK. The node
' fields filled during reload are read by the save methods, so a reload must run before any save.
Imports C1.Win.C1FlexGrid
Imports BriroZo
Imports BriroZo.Controls
Imports DorraNex.Commercial.Printing.DataSets
Imports DorraNex.Commercial.Objects
Imports DorraNex.Commercial.Printing.Objects
Imports DorraNex.Common.Printing.Enums
Imports Windows = System.Windows
Imports IO = System.IO

Namespace Forms
Public Class PrintOptionsDialog

    ''' <summary>
    ''' The Using block disposes the dialog only after DisplayResult has been read, so the result
    ''' survives the form's disposal.
    ''' </summary>
    Public Shared Function Display(ByVal Inspection As Inspection) As PreviewPrintActionEnum
        Using Dialog As New PrintOptionsDialog(Inspection)
            BriroZo.Forms.Display(Dialog)
            Return Dialog.DisplayResult
        End Using
    End Function

    ''' <summary>
    ''' Same as the overload above, but passes ParentForm on to BriroZo.Forms.Display.
    ''' </summary>
    Public Shared Function Display(ByVal Inspection As Inspection, ByVal ParentForm As Form) As PreviewPrintActionEnum
        Using Dialog As New PrintOptionsDialog(Inspection)
            BriroZo.Forms.Display(Dialog, ParentForm)
            Return Dialog.DisplayResult
        End Using
    End Function

#Region "Member Variables"

    ''' <summary>
    ''' Starts as Cancel, so the result is Cancel and nothing is saved on any path that never
    ''' assigns DisplayResult, such as closing the window directly.
    ''' </summary>
    Private _DisplayResult As PreviewPrintActionEnum = PreviewPrintActionEnum.Cancel

    Public ReadOnly Inspection As Inspection
    Public ReadOnly PrintOptions As PrintOptions

    ''' <summary>
    ''' Set by ReloadPrintSections when the matching section row is met; read by the save methods,
    ''' ReloadPrintOptions and BeforeParentCheckUpdated. A node field stays unset if its section
    ''' type never appears in PrintSections.
    ''' </summary>
    Public ExecutiveSummaryNode As Node
    Public ProbableCostsNode As Node

    Public BuildingsNode As Node
    Public FormsNode As Node
    Public ContractsNode As Node

    ''' <summary>
    ''' Indexed directly by NarrativesTocDepthEnum values in the NarrativesTOCDepth property, so the
    ''' button order here must follow the enum's numeric values 0 to 5.
    ''' </summary>
    Public optNarrativesTOCDepth() As RadioButton
#End Region

#Region "Constructors, Initializers"
    ''' <summary>
    ''' Private, so instances come only from Display. Order matters: the cell styles must exist and
    ''' PrintOptions must be created before InitUI, because the reload applies styles by name and
    ''' reads PrintOptions.
    ''' </summary>
    Private Sub New(ByVal Inspection As Inspection)
        InitializeComponent()

        ' Initialize Flextree
        With ftSections
            ' OwnerDraw is what makes ftSections_OwnerDrawCell fire; without it the lock icons
            ' would not be painted when the image column is hidden.
            .DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
            .BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        End With

        ' Built after InitializeComponent because the designer creates the radio buttons there;
        ' earlier they would be Nothing.
        optNarrativesTOCDepth = New Windows.Forms.RadioButton() _
                {optNarrativesTOCDepth0, _
                optNarrativesTOCDepth1, _
                optNarrativesTOCDepth2, _
                optNarrativesTOCDepth3, _
                optNarrativesTOCDepth4, _
                optNarrativesTOCDepth5}


        ' Initialze the Active Bar
        abPrintSections.Attach()

        ' Init the style for the flextree root nodes
        InitCellStyles()

        Me.Inspection = Inspection
        Me.PrintOptions = New PrintOptions(Inspection)

        ' These bindings tie Enabled to the checkbox's Checked value, so the image size and
        ' caption controls follow it without a handler.
        lblPictureSize.DataBindings.Add("Enabled", chkPrintInlineImages, "Checked")
        cbInlineImagesPerRow.DataBindings.Add("Enabled", chkPrintInlineImages, "Checked")
        chkPrintInlineImageCaptions.DataBindings.Add("Enabled", chkPrintInlineImages, "Checked")


        ' Same binding pattern: the font box and its selector button are usable only while the
        ' override option is on.
        tbNarrativeFont.DataBindings.Add("Enabled", optOverrideNarrativeFontsOn, "Checked")
        cbtnSelectOverrideFont.DataBindings.Add("Enabled", optOverrideNarrativeFontsOn, "Checked")

        InitUI()

    End Sub

    ''' <summary>
    ''' Each style inherits from "Normal" and is later applied by its string name in AddRootNode and
    ''' AddChildNode, so the names must match exactly. The root style is bold and one point larger;
    ''' an 8.25pt Normal font gives 9.25pt.
    ''' </summary>
    Private Sub InitCellStyles()
        Dim FontStyle As CellStyle

        ' Init the style for the Root Nodes (Font and Color)
        FontStyle = ftSections.Styles.Add("RootNode", "Normal")
        FontStyle.ForeColor = Color.Black
        FontStyle.Font = New Font(FontStyle.Font.FontFamily, FontStyle.Font.SizeInPoints + 1, System.Drawing.FontStyle.Bold, GraphicsUnit.Point)

        ' Init the style for Probable Cost Nodes
        FontStyle = ftSections.Styles.Add("ProbableCosts", "Normal")
        FontStyle.ForeColor = Color.DarkMagenta

        ' Init the style for Building Nodes
        FontStyle = ftSections.Styles.Add("BuildingNode", "Normal")
        FontStyle.ForeColor = Color.DarkBlue

        ' Init the style for Form Nodes
        FontStyle = ftSections.Styles.Add("FormNode", "Normal")
        FontStyle.ForeColor = Color.DarkGreen

        ' Init the style for Contract Nodes
        FontStyle = ftSections.Styles.Add("ContractNode", "Normal")
        FontStyle.ForeColor = Color.DarkRed

    End Sub

    ''' <summary>
    ''' Restores defaults in the object and refreshes the controls, but persists nothing; saving
    ''' still waits for a print action.
    ''' </summary>
    Private Sub ResetDefaults()
        PrintOptions.Reset()
        ReloadPrintOptions()
    End Sub
#End Region

#Region "UI Handling"

    ' Initialize the display
    Public Sub InitUI()

        ' Initialize the form caption
        Me.Text = String.Format("Print Options for '{0}'", Inspection.Name)

        ' Load the available picture sizes
        LoadAvailableImageSizes(Me.cbInlineImagesPerRow)
        ' Both combos get the same list, and SetSelectedImageSize later picks the entry by its
        ' ImagesPerRow.
        LoadAvailableImageSizes(Me.cbAddendumImagesPerRow)

        ' Load the print option settings
        ReloadPrintOptions()

    End Sub

    ' Load available image sizes into a Combobox
    Private Sub LoadAvailableImageSizes(ByVal CB As ComboBox)
        Dim ImageSize As PrintOptions.ImageSize
        For Each ImageSize In PrintOptions.AvailableImageSizes
            CB.Items.Add(ImageSize)
        Next
    End Sub

    ''' <summary>
    ''' Linear search on ImagesPerRow; if no item matches, the current selection is left unchanged.
    ''' </summary>
    Private Sub SetSelectedImageSize(ByVal CB As ComboBox, ByVal ImagesPerRow As Integer)
        Dim ImgSize As PrintOptions.ImageSize
        For Each ImgSize In CB.Items
            If ImgSize.ImagesPerRow = ImagesPerRow Then
                CB.SelectedItem = ImgSize
                Exit For
            End If
        Next
    End Sub

    ' (Re)-Load the UI Controls with values from the PrintOptions Object
    Public Sub ReloadPrintOptions()

        ' Check the SaveAsDefault checkbox if there is no print options file
        Me.chkSaveAsDefault.Checked = Not PrintOptions.DataFile.Exists

        ' Set the values for the Flextree
        ReloadPrintSections()

        ' Copies each option group into its control; this is the mirror of the assignments in
        ' SavePrintOptions.
        With Me.PrintOptions

            ' Set the "Full Report" Tab Controls
            With .TOCOptions
                ' Going through the property checks the radio button at the index equal to the
                ' stored depth.
                NarrativesTOCDepth = CType(.NarrativesTOCDepth, PrintOptions.NarrativesTocDepthEnum)
            End With

            With .ExecutiveSummaryOptions
                Me.chkPrintEmptyCosts.Checked = .PrintEmptyCostTypes
            End With

            Me.chkPrintBldgGenInfo.Checked = .BuildingGeneralInfoOptions.Print

            Me.chkPrintBldgSummaryOfEstimates.Checked = .BuildingExpenseSummaryOptions.Print

            With .NarrativeOptions
                Me.chkPrintInlineImages.Checked = .PrintInlineImages
            End With

            With .NarrativeInlineImagesOptions
                SetSelectedImageSize(Me.cbInlineImagesPerRow, .ImagesPerRow)
                Me.chkPrintInlineImageCaptions.Checked = .PrintCaptions
            End With

            With .AddendumPicturesOptions
                SetSelectedImageSize(Me.cbAddendumImagesPerRow, .ImagesPerRow)
                Me.chkPrintAddendumImageCaptions.Checked = .PrintCaptions
            End With

            With .NarrativeOptions
                If .OverrideNarrativeFont Then
                    optOverrideNarrativeFontsOn.Checked = True
                Else
                    optOverrideNarrativeFontsOff.Checked = True
                End If
            End With
            ' The property setter also rewrites the text box caption with the point size and font
            ' name.
            Me.NarrativeFont = .NarrativeFont

            ' Set the Probable Costs Checkbox state
            ftSections.CheckState(ProbableCostsNode) = IIf(Me.PrintOptions.ExecutiveSummaryOptions.PrintProbableCosts, CheckEnum.Checked, CheckEnum.Unchecked)

        End With

    End Sub

    ''' <summary>
    ''' Rebuilds the tree from scratch: setting Rows.Count to 0 drops every old node, then one root
    ''' is added per PrintSections row, so row order becomes display order. Node.Key holds the
    ''' section enum, which BeforeParentCheckUpdated compares.
    ''' </summary>
    Public Sub ReloadPrintSections()
        ' Clear the section flextree
        ftSections.Rows.Count = 0

        Dim Node As Node
        Dim PrintSection As PrintOptionsDataSet.PrintSectionsRow
        Dim SectionType As PrintOptions.PrintSectionTypeEnum

        Dim Building As Building
        Dim Form As UserForm
        Dim Contract As Contract


        For Each PrintSection In PrintOptions.PrintSections.Rows
            ' Maps the stored ItemTypeName to the enum that drives the Select Case below and the
            ' lock lookup.
            SectionType = PrintOptions.GetPrintSectionTypeFromName(PrintSection.ItemTypeName)
            Node = AddRootNode(PrintSection)

            ' Set the root node key to an enumerated PrintSectionTypeEnum
            Node.Key = SectionType

            ' Locked sections get the first icon of ilIcons; OwnerDrawCell paints it in the tree
            ' column when the image column is hidden.
            If PrintOptions.GetLockedStatus(SectionType) Then
                ftSections.SetNodeImage(Node.Row.Index, ilIcons.Images(0))
            End If

            Select Case SectionType

                ' The probable costs child takes its check from ExecutiveSummaryOptions; unlike
                ' the other cases the root's check is not recomputed from children, so it keeps
                ' the section row's Selected value.
                Case PrintOptions.PrintSectionTypeEnum.ExecutiveSummary
                    ExecutiveSummaryNode = Node


                    ' Add the "Include Probable Costs" child node
                    ProbableCostsNode = AddChildNode( _
                            ExecutiveSummaryNode, _
                            "Opinions of Probable Costs", _
                            PrintOptions.ExecutiveSummaryOptions.PrintProbableCosts, _
                            "ProbableCosts")

                Case PrintOptions.PrintSectionTypeEnum.Buildings
                    BuildingsNode = Node

                    ' Add the buildings as children
                    For Each Building In Inspection.Buildings
                        Me.AddChildNode(BuildingsNode, _
                                        Building, _
                                        Building.Selected, _
                                        "BuildingNode")
                    Next
                    ' Called on the root after all children exist, so the root's check reflects
                    ' the buildings' Selected values.
                    ftSections.UpdateCheckStateByChildren(Node)

                Case PrintOptions.PrintSectionTypeEnum.UserForms
                    FormsNode = Node

                    ' Add the Forms as children
                    For Each Form In Inspection.Forms
                        Me.AddChildNode(FormsNode, _
                                        Form, _
                                        Form.Selected, _
                                        "FormNode")
                    Next
                    ftSections.UpdateCheckStateByChildren(Node)


                Case PrintOptions.PrintSectionTypeEnum.Contracts
                    ContractsNode = Node

                    ' Add the Contracts as children
                    For Each Contract In Inspection.Contracts
                        Me.AddChildNode(ContractsNode, _
                                        Contract, _
                                        Contract.Selected, _
                                        "ContractNode")
                    Next
                    ftSections.UpdateCheckStateByChildren(Node)

            End Select

            ' Expansion is restored last, once the node's children have been added.
            Node.Expanded = PrintSection.Expanded

        Next

    End Sub
#End Region

#Region "Save Printing Options"
    ''' <summary>
    ''' Sections, then buildings, forms and contracts, then option fields, then PrintOptions.Save,
    ''' then the optional copy. Called only from the DisplayResult setter for non-Cancel actions.
    ''' </summary>
    Public Sub SavePrintOptions()

        ' Save the Print Section Options
        SavePrintSections()
        SaveBuildings()
        SaveForms()
        SaveContracts()

        With PrintOptions

            With .TOCOptions
                .NarrativesTOCDepth = NarrativesTOCDepth
            End With

            With .BuildingGeneralInfoOptions
                .Print = Me.chkPrintBldgGenInfo.Checked
            End With

            With .NarrativeOptions
                .PrintInlineImages = Me.chkPrintInlineImages.Checked
                .OverrideNarrativeFont = Me.optOverrideNarrativeFontsOn.Checked

            End With

            With .NarrativeInlineImagesOptions
                ' SelectedItem is cast to ImageSize; the combos hold only ImageSize items loaded
                ' by LoadAvailableImageSizes.
                Dim ImageSize As PrintOptions.ImageSize = Me.cbInlineImagesPerRow.SelectedItem
                .ImagesPerRow = ImageSize.ImagesPerRow
                .PrintCaptions = chkPrintInlineImageCaptions.Checked
            End With

            With .BuildingExpenseSummaryOptions
                .Print = Me.chkPrintBldgSummaryOfEstimates.Checked
            End With

            With .AddendumPicturesOptions
                Dim ImageSize As PrintOptions.ImageSize = Me.cbAddendumImagesPerRow.SelectedItem
                .ImagesPerRow = ImageSize.ImagesPerRow
                .PrintCaptions = chkPrintAddendumImageCaptions.Checked
            End With

            With .ExecutiveSummaryOptions
                ' Probable costs come back from the tree node's check state, not from a checkbox.
                .PrintProbableCosts = ftSections.CheckState(ProbableCostsNode) = CheckEnum.Checked
                .PrintEmptyCostTypes = chkPrintEmptyCosts.Checked
            End With


        End With

        ' The font is stored even when the override is off; OverrideNarrativeFont decides whether
        ' it is used.
        PrintOptions.NarrativeFont = NarrativeFont
        PrintOptions.Save()

        ' Save print options as defaults
        If chkSaveAsDefault.Checked Then
            ' Overwrites (True) the PrintOptions.dat in the settings directory with the file just
            ' saved. The checkbox starts checked when no data file existed at load time.
            PrintOptions.DataFile.CopyTo( _
                    IO.Path.Combine(DorraNex.Common.Globals.AppInfo().Dirs.SettingsDir().FullName, "PrintOptions.dat"), _
                    True)
        End If

    End Sub

    ' Save the Print Section settings
    Private Sub SavePrintSections()
        ' Starts at row 0 and walks only root siblings; child rows are never visited here. Ndx
        ' counts each root's position in the tree.
        Dim ThisNode As Node = ftSections.Rows(0).Node()
        Dim ThisSection As PrintOptionsDataSet.PrintSectionsRow
        Dim Ndx As Integer = 0

        ' Save the Print Sections
        Do While Not ThisNode Is Nothing
            ' Get the data associated with the current node
            ThisSection = CType(ftSections(ThisNode), PrintSectionWrapper).Row

            ' Set the Expanded property
            ThisSection.Expanded = ThisNode.Expanded

            ' Set the Selected Property
            Select Case GetCheckedState(ThisNode.Row.Index)
                ' Only these three states count as not selected; everything else, including a
                ' partial check, selects the section. A Buildings root that is partly checked
                ' because one of three buildings is chosen still prints.
                Case CheckEnum.None, CheckEnum.Unchecked, CheckEnum.TSUnchecked
                    ThisSection.Selected = False
                Case Else
                    ThisSection.Selected = True
            End Select

            ' Move thisSection to position in the Dataset
            BriroZo.Utils.Data.MoveRow(ThisSection, Ndx, False)
            Ndx += 1

            ThisNode = ThisNode.GetNode(NodeTypeEnum.NextSibling)
        Loop
        ' DataTable.AcceptChanges marks every row Unchanged after the moves and edits;
        ' PrintOptions.Save is what persists them afterwards.
        PrintOptions.PrintSections.AcceptChanges()
    End Sub

    ' Save the Building overrides
    Private Sub SaveBuildings()
        Dim Building As Building
        Dim ThisNode As C1.Win.C1FlexGrid.Node

        Dim Ndx As Integer = 0
        ' Walks the building children in tree order, storing each one's check state and moving its
        ' data row to the same position.
        ThisNode = BuildingsNode.GetNode(NodeTypeEnum.FirstChild)
        Do While Not ThisNode Is Nothing
            Building = CType(ftSections.Item(ThisNode), Building)
            Building.Selected = GetBooleanCheckedState(ThisNode.Row.Index)

            ' Move thisSection to position in the Dataset
            If Not Building.DataRow.Table.Rows(Ndx) Is Building.DataRow Then
                BriroZo.Utils.Data.MoveRow(Building.DataRow, Ndx, False)
            End If

            Ndx += 1
            ThisNode = ThisNode.GetNode(NodeTypeEnum.NextSibling)
        Loop

        ' Persists the Selected flags and the new row order of the inspection's buildings.
        PrintOptions.Inspection.Buildings.Save()
    End Sub

    ' Save the form parameters
    Private Sub SaveForms()
        Dim Form As UserForm
        Dim ThisNode As C1.Win.C1FlexGrid.Node

        Dim Ndx As Integer = 0
        ThisNode = FormsNode.GetNode(NodeTypeEnum.FirstChild)
        Do While Not ThisNode Is Nothing
            Form = CType(ftSections.Item(ThisNode), UserForm)
            Form.Selected = GetBooleanCheckedState(ThisNode.Row.Index)

            ' Move thisSection to position in the Dataset
            BriroZo.Utils.Data.MoveRow(Form.DataRow, Ndx, False)

            Ndx += 1
            ThisNode = ThisNode.GetNode(NodeTypeEnum.NextSibling)
        Loop

        PrintOptions.Inspection.Forms.Save()
    End Sub

    ' Save the Contract parameters
    Private Sub SaveContracts()
        Dim Contract As Contract
        Dim ThisNode As C1.Win.C1FlexGrid.Node

        Dim Ndx As Integer = 0
        ThisNode = ContractsNode.GetNode(NodeTypeEnum.FirstChild)
        Do While Not ThisNode Is Nothing
            Contract = CType(ftSections.Item(ThisNode), Contract)

            Contract.Selected = GetBooleanCheckedState(ThisNode.Row.Index)

            ' Move thisSection to position in the Dataset
            BriroZo.Utils.Data.MoveRow(Contract.DataRow, Ndx, False)

            Ndx += 1
            ThisNode = ThisNode.GetNode(NodeTypeEnum.NextSibling)
        Loop

        PrintOptions.Inspection.Contracts.Save()
    End Sub


#End Region

#Region "Flextree Helper Methods"

    ''' <summary>
    ''' The check box lives in the tree column, so every check read and write goes through
    ''' Tree.Column.
    ''' </summary>
    Public Sub SetCheckedState(ByVal Index As Integer, ByVal Checked As CheckEnum)
        With ftSections
            .SetCellCheck(Index, .Tree.Column, Checked)
        End With
    End Sub

    ''' <summary>
    ''' Maps True to Checked and False to Unchecked.
    ''' </summary>
    Public Sub SetCheckedState(ByVal Index As Integer, ByVal Checked As Boolean)
        With ftSections
            .SetCellCheck(Index, .Tree.Column, IIf(Checked, CheckEnum.Checked, CheckEnum.Unchecked))
        End With
    End Sub

    Public Function AddRootNode( _
            ByVal PrintSection As PrintOptionsDataSet.PrintSectionsRow) As Node

        ' Inserting at Rows.Count appends to the end; Level is then forced to 0 so the node is a
        ' root. The cell value is a PrintSectionWrapper, which SavePrintSections and
        ' GetPrintSectionRow cast back.
        Dim ThisNode As Node = ftSections.Rows.InsertNode(ftSections.Rows.Count, -1)
        With ThisNode
            ftSections(.Row.Index) = New PrintSectionWrapper(PrintSection)
            SetCheckedState(.Row.Index, PrintSection.Selected)
            .Level = 0
            ftSections.SetCellStyle(.Row.Index, ftSections.Tree.Column, "RootNode")
        End With
        Return ThisNode
    End Function

    Public Function AddChildNode( _
            ByVal ParentNode As Node, _
            ByVal Item As Object, _
            ByVal Checked As Boolean, _
            ByVal StyleName As String) As Node

        ' The Item object becomes the node's value, and SaveBuildings, SaveForms and SaveContracts
        ' cast it back to its own type.
        Dim ChildNode As Node = ParentNode.AddNode(NodeTypeEnum.LastChild, Item)
        SetCheckedState(ChildNode.Row.Index, Checked)
        With ftSections
            .SetCellStyle(ChildNode.Row.Index, .Tree.Column, StyleName)
        End With
        Return ChildNode

    End Function

    ' Get the Checked State of a Node
    Public Function GetBooleanCheckedState(ByVal Index As Integer) As Boolean
        ' if checked or indeterminate, then return True, else False
        With ftSections
            ' Same rule as SavePrintSections, inverted: Checked, Grayed and TSChecked count as
            ' selected.
            Select Case .GetCellCheck(Index, .Tree.Column)
                Case CheckEnum.Checked, CheckEnum.Grayed, CheckEnum.TSChecked
                    Return True
                Case Else
                    Return False
            End Select
        End With
    End Function

    Public Function GetCheckedState(ByVal Index As Integer) As CheckEnum
        With ftSections
            Return .GetCellCheck(Index, .Tree.Column)
        End With
    End Function

    ''' <summary>
    ''' Both overloads return the section row held by the root node's PrintSectionWrapper; they are
    ''' only valid for root rows.
    ''' </summary>
    Private Function GetPrintSectionRow(ByVal Node As Node) As PrintOptionsDataSet.PrintSectionsRow
        Return GetPrintSectionRow(Node.Row.Index)
    End Function

    Private Function GetPrintSectionRow(ByVal Index As Integer) As PrintOptionsDataSet.PrintSectionsRow
        With ftSections
            Return CType(.Item(Index), PrintSectionWrapper).Row
        End With
    End Function

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' One handler for six buttons. Assigning DisplayResult saves and sets DialogResult, which
    ''' closes a modal form; Defaults only resets the controls, so the dialog stays open.
    ''' </summary>
    Private Sub SavePreviewPrintHandler(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles btnPreview.Click, btnPrint.Click, btnUpload.Click, _
                    btnSaveAsPDF.Click, btnCancel.Click, btnDefaults.Click

        Select Case True
            Case sender Is btnPreview
                DisplayResult = PreviewPrintActionEnum.Preview
            Case sender Is btnPrint
                DisplayResult = PreviewPrintActionEnum.Print
            Case sender Is btnSaveAsPDF
                DisplayResult = PreviewPrintActionEnum.ExportToPDF
            Case sender Is btnUpload
                DisplayResult = PreviewPrintActionEnum.Upload
            Case sender Is btnDefaults
                ResetDefaults()
            Case sender Is btnCancel
                DisplayResult = PreviewPrintActionEnum.Cancel
        End Select

    End Sub

    ' Active Bar Handler
    Private Sub abPrintSections_ClickEvent(ByVal sender As Object, ByVal e As AxActiveBarLibrary.IActiveBarEvents_ClickEvent) Handles abPrintSections.ClickEvent
        ' The tool names are matched as strings and must equal the names defined on the ActiveBar.
        With Me.ftSections
            Select Case e.tool.Name
                Case "toolMoveUp"
                    .MoveSelectedNode(C1.Win.C1FlexGrid.NodeMoveEnum.MoveUp)
                Case "toolMoveDown"
                    .MoveSelectedNode(C1.Win.C1FlexGrid.NodeMoveEnum.MoveDown)
                Case "toolSelectAll"
                    .SetCheckStateForAll(CheckEnum.Checked)
                Case "toolUnselectAll"
                    .SetCheckStateForAll(CheckEnum.Unchecked)
                Case "toolExpandAll"
                    .SetAllNodesExpandedState(True)
                Case "toolCollapseAll"
                    .SetAllNodesExpandedState(False)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Only root moves are checked; child nodes move freely. A locked root cannot move, nor can an
    ''' unlocked root swap with a locked neighbour: with A locked, B and C, moving B up is
    ''' cancelled, while moving B down past C is allowed.
    ''' </summary>
    Private Sub ftSections_BeforeNodeMoved( _
            ByRef sender As Object, _
            ByRef e As BriroZo.Controls.FlexTree.NodeMoveCancelEventArgs) _
            Handles ftSections.BeforeNodeMoved

        If e.Node.Level > 0 Then Exit Sub

        ' Do not allow a root level node to be moved if it is a locked item
        Dim ItemTypeName As String = GetPrintSectionRow(e.Node).ItemTypeName
        If PrintOptions.GetLockedStatus(ItemTypeName) Then
            e.Cancel = True
            Beep()
            Exit Sub
        End If

        ' Stays Nothing when Direction is neither MoveUp nor MoveDown, which the check below
        ' treats as nothing to block.
        Dim RootNode As Node
        Select Case e.Direction
            Case C1.Win.C1FlexGrid.NodeMoveEnum.MoveDown
                ' If moving a node down, disallow the move if moving to the next root sibling (node) is a locked item
                RootNode = e.Node.GetNode(NodeTypeEnum.NextSibling)
            Case C1.Win.C1FlexGrid.NodeMoveEnum.MoveUp
                ' If moving a node up, disallow the move if moving to the previous root sibling (node) is a locked item
                RootNode = e.Node.GetNode(NodeTypeEnum.PreviousSibling)
        End Select

        ' If there is no root node, we're at the edge moving up/down
        If RootNode Is Nothing Then Exit Sub

        ' Do not allow a root level node to be moved if it is a locked item
        ItemTypeName = GetPrintSectionRow(RootNode).ItemTypeName
        If PrintOptions.GetLockedStatus(ItemTypeName) Then
            e.Cancel = True
            Beep()
            Exit Sub
        End If

    End Sub

    ' Owner draw the cells
    Private Sub ftSections_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles ftSections.OwnerDrawCell
        ' Paints the lock icon inside the tree cell when the image column is hidden: five spaces
        ' are added to the text to make room, the cell is drawn normally, then the icon is drawn
        ' at Left + (level + 2) * Indent + 2. A root at level 0 with an indent of 16 puts it 34
        ' pixels in.
        Dim Text As String

        If e.Col <> ftSections.Tree.Column Then Exit Sub
        ' When the image column is visible the grid already shows the icon there.
        If ftSections.ImageCol.Visible Then Exit Sub

        Dim img As Image

        With e
            img = ftSections.GetCellImage(.Row, ftSections.ImageCol.Index)
            If img Is Nothing Then Exit Sub

            ' get image position
            Dim level As Integer = ftSections.Rows(.Row).Node.Level

            ' display image in proper position
            .Handled = True

            ' leave space for user drawing above/below text
            Text = Space(5) + e.Text

            ' draw text
            .Text = Text
            ' The default cell is drawn first so the icon lands on top of the padded text.
            .DrawCell(DrawCellFlags.All)

            .Graphics.DrawImage(img, .Bounds.Left + ((level + 2) * ftSections.Tree.Indent) + 2, .Bounds.Top)
        End With

    End Sub

    ' Narrative Font Selector
    Private Sub cbtnSelectOverrideFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtnSelectOverrideFont.Click
        ' Cancelling the font dialog leaves the current narrative font untouched.
        With MainFontDialog
            .Font = NarrativeFont
            If .ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then Exit Sub
            NarrativeFont = .Font
        End With
    End Sub

    ' Prevent the expenses parent check from being unchecked
    Private Sub ftSections_BeforeParentCheckUpdated(ByRef sender As Object, ByRef e As BriroZo.Controls.FlexTree.NodeCancelEventArgs) Handles ftSections.BeforeParentCheckUpdated
        ' Any change under Executive Summary that leaves the child anything but Checked is stopped
        ' from updating the parent, so unchecking Probable Costs does not uncheck the root.
        ' Comparing Key, the section enum, still works after a reload replaces the node objects.
        If e.ParentNode.Key = ExecutiveSummaryNode.Key Then
            If ftSections.CheckState(e.Node) <> CheckEnum.Checked Then
                e.Cancel = True
            End If
        End If


    End Sub

    Private Sub optOverrideNarrativeFontsOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optOverrideNarrativeFontsOn.CheckedChanged
        ' Only On's CheckedChanged is handled; selecting Off unchecks On and fires this too.
        ' Window shading shows the box is editable, Control shading shows it is not.
        tbNarrativeFont.BackColor = IIf(optOverrideNarrativeFontsOn.Checked, SystemColors.Window, SystemColors.Control)
    End Sub

#End Region

#Region "Properties"
    ''' <summary>
    ''' The setter has side effects: any non-Cancel value saves every option before setting
    ''' DialogResult to OK, so the save finishes before the form closes.
    ''' </summary>
    Private Property DisplayResult() As PreviewPrintActionEnum
        Get
            Return _DisplayResult
        End Get
        Set(ByVal value As PreviewPrintActionEnum)
            _DisplayResult = value
            If _DisplayResult = PreviewPrintActionEnum.Cancel Then
                Me.DialogResult = DialogResult.Cancel
            Else
                SavePrintOptions()
                Me.DialogResult = DialogResult.OK
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns the first enum value whose radio button is checked; if none is, the getter ends
    ''' without Return and VB yields the enum's zero value.
    ''' </summary>
    Public Property NarrativesTOCDepth() As PrintOptions.NarrativesTocDepthEnum
        Get
            Dim td As PrintOptions.NarrativesTocDepthEnum
            For Each td In [Enum].GetValues(td.GetType)
                If optNarrativesTOCDepth(td).Checked Then
                    Return td
                End If
            Next
        End Get
        Set(ByVal value As PrintOptions.NarrativesTocDepthEnum)
            ' The enum value is used directly as the array index.
            optNarrativesTOCDepth(value).Checked = True
        End Set
    End Property

    ''' <summary>
    ''' The font lives on the text box itself. The caption uses CInt, which rounds half to even, so
    ''' 9.75pt Arial shows "10pt Arial" and 10.5pt shows "10pt".
    ''' </summary>
    Private Property NarrativeFont() As Font
        Get
            Return tbNarrativeFont.Font
        End Get
        Set(ByVal value As Font)
            With tbNarrativeFont
                .Font = value
                Dim PointSize As Integer = CInt(value.SizeInPoints)
                .Text = String.Format("{0}pt {1}", PointSize, value.Name)
            End With
        End Set
    End Property

#End Region

End Class
End Namespace
