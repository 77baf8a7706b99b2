Namespace Forms
Partial Class PrintOptionsDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ftSections As BriroZo.Controls.FlexTree

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(PrintOptionsDialog))
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ftSections = New BriroZo.Controls.FlexTree()
        Me.grpPrintSections = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.abPrintSections = New AxActiveBarLibrary.AxActiveBar()
        Me.lblLockDescription = New System.Windows.Forms.Label()
        Me.MainTabControl = New System.Windows.Forms.TabControl()
        Me.tabFullReport = New System.Windows.Forms.TabPage()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.chkPrintBldgSummaryOfEstimates = New System.Windows.Forms.CheckBox()
        Me.chkPrintBldgGenInfo = New System.Windows.Forms.CheckBox()
        Me.cbtnSelectOverrideFont = New BriroZo.Controls.ComboButton()
        Me.tbNarrativeFont = New System.Windows.Forms.TextBox()
        Me.optOverrideNarrativeFontsOn = New System.Windows.Forms.RadioButton()
        Me.chkPrintInlineImageCaptions = New System.Windows.Forms.CheckBox()
        Me.cbInlineImagesPerRow = New System.Windows.Forms.ComboBox()
        Me.lblPictureSize = New System.Windows.Forms.Label()
        Me.optOverrideNarrativeFontsOff = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkPrintInlineImages = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.chkPrintAddendumImageCaptions = New System.Windows.Forms.CheckBox()
        Me.cbAddendumImagesPerRow = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optNarrativesTOCDepth5 = New System.Windows.Forms.RadioButton()
        Me.optNarrativesTOCDepth1 = New System.Windows.Forms.RadioButton()
        Me.optNarrativesTOCDepth0 = New System.Windows.Forms.RadioButton()
        Me.optNarrativesTOCDepth4 = New System.Windows.Forms.RadioButton()
        Me.optNarrativesTOCDepth3 = New System.Windows.Forms.RadioButton()
        Me.optNarrativesTOCDepth2 = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkPrintEmptyCosts = New System.Windows.Forms.CheckBox()
        Me.chkSaveAsDefault = New System.Windows.Forms.CheckBox()
        Me.ilIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnSaveAsPDF = New System.Windows.Forms.Button()
        Me.btnUpload = New System.Windows.Forms.Button()
        Me.MainFontDialog = New System.Windows.Forms.FontDialog()
        Me.btnDefaults = New System.Windows.Forms.Button()
        CType(Me.ftSections, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPrintSections.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.abPrintSections, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainTabControl.SuspendLayout()
        Me.tabFullReport.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnPreview
        '
        Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreview.Location = New System.Drawing.Point(594, 28)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(88, 23)
        Me.btnPreview.TabIndex = 1
        Me.btnPreview.Text = "P&review"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(594, 571)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'ftSections
        '
        Me.ftSections.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ftSections.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ftSections.ColumnInfo = "2,0,0,0,0,85,Columns:0{Width:261;AllowSorting:False;Name:""Node"";AllowDragging:Fa" & _
            "lse;AllowResizing:False;Style:""TextAlign:LeftCenter;"";StyleFixed:""TextAlign:Lef" & _
            "tCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:20;AllowSorting:False;Name:""Icon"";Visible:False;AllowDragging:F" & _
            "alse;AllowResizing:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.ftSections.ExtendLastCol = True
        Me.ftSections.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.ftSections.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ftSections.Location = New System.Drawing.Point(0, 0)
        Me.ftSections.Name = "ftSections"
        Me.ftSections.Rows.Count = 0
        Me.ftSections.Rows.DefaultSize = 17
        Me.ftSections.Rows.Fixed = 0
        Me.ftSections.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ftSections.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.ftSections.Size = New System.Drawing.Size(285, 471)
        Me.ftSections.StyleInfo = "Normal{Font:Arial, 8.25pt;Border:None,1,Black,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:Control;" & _
            "ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide" & _
            ";}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{Bac" & _
            "kColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackC" & _
            "olor:Window;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal" & _
            "{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subto" & _
            "tal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;Fore" & _
            "Color:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{Back" & _
            "Color:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.ftSections.TabIndex = 0
        Me.ftSections.Tree.Column = 0
        Me.ftSections.Tree.Style = CType(15, C1.Win.C1FlexGrid.TreeStyleFlags)
        '
        'grpPrintSections
        '
        Me.grpPrintSections.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPrintSections.Controls.Add(Me.PictureBox1)
        Me.grpPrintSections.Controls.Add(Me.Panel1)
        Me.grpPrintSections.Controls.Add(Me.lblLockDescription)
        Me.grpPrintSections.ForeColor = System.Drawing.Color.DarkBlue
        Me.grpPrintSections.Location = New System.Drawing.Point(8, 8)
        Me.grpPrintSections.Name = "grpPrintSections"
        Me.grpPrintSections.Size = New System.Drawing.Size(308, 522)
        Me.grpPrintSections.TabIndex = 0
        Me.grpPrintSections.TabStop = False
        Me.grpPrintSections.Text = "Choose Items to Print in a Full Report"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(102, 498)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 15)
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.abPrintSections)
        Me.Panel1.Controls.Add(Me.ftSections)
        Me.Panel1.Location = New System.Drawing.Point(10, 20)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(289, 474)
        Me.Panel1.TabIndex = 0
        '
        'abPrintSections
        '
        Me.abPrintSections.ContainingControl = Me
        Me.abPrintSections.Enabled = True
        Me.abPrintSections.Location = New System.Drawing.Point(88, 80)
        Me.abPrintSections.Name = "abPrintSections"
        Me.abPrintSections.OcxState = CType(resources.GetObject("abPrintSections.OcxState"), System.Windows.Forms.AxHost.State)
        Me.abPrintSections.Size = New System.Drawing.Size(32, 32)
        Me.abPrintSections.TabIndex = 1
        '
        'lblLockDescription
        '
        Me.lblLockDescription.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblLockDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLockDescription.Location = New System.Drawing.Point(8, 500)
        Me.lblLockDescription.Name = "lblLockDescription"
        Me.lblLockDescription.Size = New System.Drawing.Size(232, 13)
        Me.lblLockDescription.TabIndex = 1
        Me.lblLockDescription.Text = "Items displaying a       cannot be moved"
        '
        'MainTabControl
        '
        Me.MainTabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainTabControl.Controls.Add(Me.tabFullReport)
        Me.MainTabControl.Location = New System.Drawing.Point(8, 8)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(578, 586)
        Me.MainTabControl.TabIndex = 0
        '
        'tabFullReport
        '
        Me.tabFullReport.Controls.Add(Me.GroupBox11)
        Me.tabFullReport.Controls.Add(Me.GroupBox9)
        Me.tabFullReport.Controls.Add(Me.grpPrintSections)
        Me.tabFullReport.Controls.Add(Me.GroupBox1)
        Me.tabFullReport.Controls.Add(Me.GroupBox2)
        Me.tabFullReport.Location = New System.Drawing.Point(4, 22)
        Me.tabFullReport.Name = "tabFullReport"
        Me.tabFullReport.Size = New System.Drawing.Size(570, 560)
        Me.tabFullReport.TabIndex = 0
        Me.tabFullReport.Text = "Full Report"
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Controls.Add(Me.chkPrintBldgSummaryOfEstimates)
        Me.GroupBox11.Controls.Add(Me.chkPrintBldgGenInfo)
        Me.GroupBox11.Controls.Add(Me.cbtnSelectOverrideFont)
        Me.GroupBox11.Controls.Add(Me.tbNarrativeFont)
        Me.GroupBox11.Controls.Add(Me.optOverrideNarrativeFontsOn)
        Me.GroupBox11.Controls.Add(Me.chkPrintInlineImageCaptions)
        Me.GroupBox11.Controls.Add(Me.cbInlineImagesPerRow)
        Me.GroupBox11.Controls.Add(Me.lblPictureSize)
        Me.GroupBox11.Controls.Add(Me.optOverrideNarrativeFontsOff)
        Me.GroupBox11.Controls.Add(Me.Label3)
        Me.GroupBox11.Controls.Add(Me.chkPrintInlineImages)
        Me.GroupBox11.Controls.Add(Me.Label4)
        Me.GroupBox11.ForeColor = System.Drawing.Color.DarkBlue
        Me.GroupBox11.Location = New System.Drawing.Point(324, 210)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(240, 240)
        Me.GroupBox11.TabIndex = 2
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Building Options"
        '
        'chkPrintBldgSummaryOfEstimates
        '
        Me.chkPrintBldgSummaryOfEstimates.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrintBldgSummaryOfEstimates.Location = New System.Drawing.Point(10, 39)
        Me.chkPrintBldgSummaryOfEstimates.Name = "chkPrintBldgSummaryOfEstimates"
        Me.chkPrintBldgSummaryOfEstimates.Size = New System.Drawing.Size(222, 16)
        Me.chkPrintBldgSummaryOfEstimates.TabIndex = 1
        Me.chkPrintBldgSummaryOfEstimates.Text = "Print building cost estimates page"
        '
        'chkPrintBldgGenInfo
        '
        Me.chkPrintBldgGenInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrintBldgGenInfo.Location = New System.Drawing.Point(10, 19)
        Me.chkPrintBldgGenInfo.Name = "chkPrintBldgGenInfo"
        Me.chkPrintBldgGenInfo.Size = New System.Drawing.Size(222, 16)
        Me.chkPrintBldgGenInfo.TabIndex = 0
        Me.chkPrintBldgGenInfo.Text = "Print building general information page"
        '
        'cbtnSelectOverrideFont
        '
        Me.cbtnSelectOverrideFont.BackColor = System.Drawing.SystemColors.Control
        Me.cbtnSelectOverrideFont.Enabled = False
        Me.cbtnSelectOverrideFont.Icon = CType(resources.GetObject("cbtnSelectOverrideFont.Icon"), System.Drawing.Icon)
        Me.cbtnSelectOverrideFont.Location = New System.Drawing.Point(203, 206)
        Me.cbtnSelectOverrideFont.Name = "cbtnSelectOverrideFont"
        Me.cbtnSelectOverrideFont.PictureOffset = New System.Drawing.Point(6, 3)
        Me.cbtnSelectOverrideFont.Size = New System.Drawing.Size(28, 27)
        Me.cbtnSelectOverrideFont.TabIndex = 11
        '
        'tbNarrativeFont
        '
        Me.tbNarrativeFont.BackColor = System.Drawing.SystemColors.Control
        Me.tbNarrativeFont.Enabled = False
        Me.tbNarrativeFont.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.tbNarrativeFont.Location = New System.Drawing.Point(40, 206)
        Me.tbNarrativeFont.Multiline = True
        Me.tbNarrativeFont.Name = "tbNarrativeFont"
        Me.tbNarrativeFont.ReadOnly = True
        Me.tbNarrativeFont.Size = New System.Drawing.Size(165, 26)
        Me.tbNarrativeFont.TabIndex = 10
        Me.tbNarrativeFont.Text = "12pt Times New Roman"
        Me.tbNarrativeFont.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'optOverrideNarrativeFontsOn
        '
        Me.optOverrideNarrativeFontsOn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optOverrideNarrativeFontsOn.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.optOverrideNarrativeFontsOn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOverrideNarrativeFontsOn.Location = New System.Drawing.Point(24, 185)
        Me.optOverrideNarrativeFontsOn.Name = "optOverrideNarrativeFontsOn"
        Me.optOverrideNarrativeFontsOn.Size = New System.Drawing.Size(200, 24)
        Me.optOverrideNarrativeFontsOn.TabIndex = 9
        Me.optOverrideNarrativeFontsOn.Text = "Print all narrative fonts at:"
        Me.optOverrideNarrativeFontsOn.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'chkPrintInlineImageCaptions
        '
        Me.chkPrintInlineImageCaptions.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPrintInlineImageCaptions.Enabled = False
        Me.chkPrintInlineImageCaptions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrintInlineImageCaptions.Location = New System.Drawing.Point(24, 106)
        Me.chkPrintInlineImageCaptions.Name = "chkPrintInlineImageCaptions"
        Me.chkPrintInlineImageCaptions.Size = New System.Drawing.Size(102, 24)
        Me.chkPrintInlineImageCaptions.TabIndex = 5
        Me.chkPrintInlineImageCaptions.Text = "Show Captions:"
        '
        'cbInlineImagesPerRow
        '
        Me.cbInlineImagesPerRow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInlineImagesPerRow.Enabled = False
        Me.cbInlineImagesPerRow.Location = New System.Drawing.Point(112, 82)
        Me.cbInlineImagesPerRow.Name = "cbInlineImagesPerRow"
        Me.cbInlineImagesPerRow.Size = New System.Drawing.Size(120, 21)
        Me.cbInlineImagesPerRow.TabIndex = 4
        '
        'lblPictureSize
        '
        Me.lblPictureSize.Enabled = False
        Me.lblPictureSize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPictureSize.Location = New System.Drawing.Point(24, 82)
        Me.lblPictureSize.Name = "lblPictureSize"
        Me.lblPictureSize.Size = New System.Drawing.Size(102, 21)
        Me.lblPictureSize.TabIndex = 3
        Me.lblPictureSize.Text = "Picture Size:"
        Me.lblPictureSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'optOverrideNarrativeFontsOff
        '
        Me.optOverrideNarrativeFontsOff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optOverrideNarrativeFontsOff.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.optOverrideNarrativeFontsOff.Checked = True
        Me.optOverrideNarrativeFontsOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOverrideNarrativeFontsOff.Location = New System.Drawing.Point(24, 166)
        Me.optOverrideNarrativeFontsOff.Name = "optOverrideNarrativeFontsOff"
        Me.optOverrideNarrativeFontsOff.Size = New System.Drawing.Size(201, 27)
        Me.optOverrideNarrativeFontsOff.TabIndex = 8
        Me.optOverrideNarrativeFontsOff.TabStop = True
        Me.optOverrideNarrativeFontsOff.Text = "Print fonts as displayed on screen"
        Me.optOverrideNarrativeFontsOff.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 140)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(168, 21)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Full narrative text font:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'chkPrintInlineImages
        '
        Me.chkPrintInlineImages.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrintInlineImages.Location = New System.Drawing.Point(10, 59)
        Me.chkPrintInlineImages.Name = "chkPrintInlineImages"
        Me.chkPrintInlineImages.Size = New System.Drawing.Size(222, 16)
        Me.chkPrintInlineImages.TabIndex = 2
        Me.chkPrintInlineImages.Text = "Print pictures inline with narrative:"
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(13, 135)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(219, 3)
        Me.Label4.TabIndex = 6
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.chkPrintAddendumImageCaptions)
        Me.GroupBox9.Controls.Add(Me.cbAddendumImagesPerRow)
        Me.GroupBox9.Controls.Add(Me.Label1)
        Me.GroupBox9.ForeColor = System.Drawing.Color.DarkBlue
        Me.GroupBox9.Location = New System.Drawing.Point(324, 458)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(240, 72)
        Me.GroupBox9.TabIndex = 3
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Addendum Picture Options"
        '
        'chkPrintAddendumImageCaptions
        '
        Me.chkPrintAddendumImageCaptions.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPrintAddendumImageCaptions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrintAddendumImageCaptions.Location = New System.Drawing.Point(8, 42)
        Me.chkPrintAddendumImageCaptions.Name = "chkPrintAddendumImageCaptions"
        Me.chkPrintAddendumImageCaptions.TabIndex = 2
        Me.chkPrintAddendumImageCaptions.Text = "Show Captions:"
        '
        'cbAddendumImagesPerRow
        '
        Me.cbAddendumImagesPerRow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAddendumImagesPerRow.Location = New System.Drawing.Point(98, 18)
        Me.cbAddendumImagesPerRow.Name = "cbAddendumImagesPerRow"
        Me.cbAddendumImagesPerRow.Size = New System.Drawing.Size(132, 21)
        Me.cbAddendumImagesPerRow.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Picture Size:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.optNarrativesTOCDepth5)
        Me.GroupBox1.Controls.Add(Me.optNarrativesTOCDepth1)
        Me.GroupBox1.Controls.Add(Me.optNarrativesTOCDepth0)
        Me.GroupBox1.Controls.Add(Me.optNarrativesTOCDepth4)
        Me.GroupBox1.Controls.Add(Me.optNarrativesTOCDepth3)
        Me.GroupBox1.Controls.Add(Me.optNarrativesTOCDepth2)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.ForeColor = System.Drawing.Color.DarkBlue
        Me.GroupBox1.Location = New System.Drawing.Point(324, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(240, 137)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Table of Contents Options"
        '
        'optNarrativesTOCDepth5
        '
        Me.optNarrativesTOCDepth5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optNarrativesTOCDepth5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optNarrativesTOCDepth5.Location = New System.Drawing.Point(24, 113)
        Me.optNarrativesTOCDepth5.Name = "optNarrativesTOCDepth5"
        Me.optNarrativesTOCDepth5.Size = New System.Drawing.Size(201, 16)
        Me.optNarrativesTOCDepth5.TabIndex = 6
        Me.optNarrativesTOCDepth5.Text = "Component"
        '
        'optNarrativesTOCDepth1
        '
        Me.optNarrativesTOCDepth1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optNarrativesTOCDepth1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optNarrativesTOCDepth1.Location = New System.Drawing.Point(24, 49)
        Me.optNarrativesTOCDepth1.Name = "optNarrativesTOCDepth1"
        Me.optNarrativesTOCDepth1.Size = New System.Drawing.Size(201, 16)
        Me.optNarrativesTOCDepth1.TabIndex = 2
        Me.optNarrativesTOCDepth1.Text = "Unit"
        '
        'optNarrativesTOCDepth0
        '
        Me.optNarrativesTOCDepth0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optNarrativesTOCDepth0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optNarrativesTOCDepth0.Location = New System.Drawing.Point(24, 33)
        Me.optNarrativesTOCDepth0.Name = "optNarrativesTOCDepth0"
        Me.optNarrativesTOCDepth0.Size = New System.Drawing.Size(201, 16)
        Me.optNarrativesTOCDepth0.TabIndex = 1
        Me.optNarrativesTOCDepth0.Text = "Building"
        '
        'optNarrativesTOCDepth4
        '
        Me.optNarrativesTOCDepth4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optNarrativesTOCDepth4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optNarrativesTOCDepth4.Location = New System.Drawing.Point(24, 97)
        Me.optNarrativesTOCDepth4.Name = "optNarrativesTOCDepth4"
        Me.optNarrativesTOCDepth4.Size = New System.Drawing.Size(201, 16)
        Me.optNarrativesTOCDepth4.TabIndex = 5
        Me.optNarrativesTOCDepth4.Text = "Category"
        '
        'optNarrativesTOCDepth3
        '
        Me.optNarrativesTOCDepth3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optNarrativesTOCDepth3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optNarrativesTOCDepth3.Location = New System.Drawing.Point(24, 81)
        Me.optNarrativesTOCDepth3.Name = "optNarrativesTOCDepth3"
        Me.optNarrativesTOCDepth3.Size = New System.Drawing.Size(201, 16)
        Me.optNarrativesTOCDepth3.TabIndex = 4
        Me.optNarrativesTOCDepth3.Text = "Section"
        '
        'optNarrativesTOCDepth2
        '
        Me.optNarrativesTOCDepth2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optNarrativesTOCDepth2.Checked = True
        Me.optNarrativesTOCDepth2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optNarrativesTOCDepth2.Location = New System.Drawing.Point(24, 65)
        Me.optNarrativesTOCDepth2.Name = "optNarrativesTOCDepth2"
        Me.optNarrativesTOCDepth2.Size = New System.Drawing.Size(201, 16)
        Me.optNarrativesTOCDepth2.TabIndex = 3
        Me.optNarrativesTOCDepth2.TabStop = True
        Me.optNarrativesTOCDepth2.Text = "Division"
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(192, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Select level of detail"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.chkPrintEmptyCosts)
        Me.GroupBox2.ForeColor = System.Drawing.Color.DarkBlue
        Me.GroupBox2.Location = New System.Drawing.Point(324, 153)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(240, 48)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Executive Summary Options"
        '
        'chkPrintEmptyCosts
        '
        Me.chkPrintEmptyCosts.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrintEmptyCosts.Location = New System.Drawing.Point(8, 17)
        Me.chkPrintEmptyCosts.Name = "chkPrintEmptyCosts"
        Me.chkPrintEmptyCosts.Size = New System.Drawing.Size(216, 24)
        Me.chkPrintEmptyCosts.TabIndex = 2
        Me.chkPrintEmptyCosts.Text = "Include empty probable cost types"
        '
        'chkSaveAsDefault
        '
        Me.chkSaveAsDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkSaveAsDefault.Location = New System.Drawing.Point(20, 567)
        Me.chkSaveAsDefault.Name = "chkSaveAsDefault"
        Me.chkSaveAsDefault.Size = New System.Drawing.Size(228, 16)
        Me.chkSaveAsDefault.TabIndex = 7
        Me.chkSaveAsDefault.Text = "Save options as defaults for new reports"
        '
        'ilIcons
        '
        Me.ilIcons.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.ilIcons.ImageSize = New System.Drawing.Size(16, 16)
        Me.ilIcons.ImageStream = CType(resources.GetObject("ilIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilIcons.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Location = New System.Drawing.Point(594, 58)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(88, 23)
        Me.btnPrint.TabIndex = 2
        Me.btnPrint.Text = "&Print"
        '
        'btnSaveAsPDF
        '
        Me.btnSaveAsPDF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveAsPDF.Location = New System.Drawing.Point(594, 88)
        Me.btnSaveAsPDF.Name = "btnSaveAsPDF"
        Me.btnSaveAsPDF.Size = New System.Drawing.Size(88, 23)
        Me.btnSaveAsPDF.TabIndex = 3
        Me.btnSaveAsPDF.Text = "&Save as PDF"
        '
        'btnUpload
        '
        Me.btnUpload.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpload.Location = New System.Drawing.Point(594, 148)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(88, 23)
        Me.btnUpload.TabIndex = 5
        Me.btnUpload.Text = "&Upload to Web"
        Me.btnUpload.Visible = False
        '
        'MainFontDialog
        '
        Me.MainFontDialog.FontMustExist = True
        '
        'btnDefaults
        '
        Me.btnDefaults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDefaults.Location = New System.Drawing.Point(594, 118)
        Me.btnDefaults.Name = "btnDefaults"
        Me.btnDefaults.Size = New System.Drawing.Size(88, 23)
        Me.btnDefaults.TabIndex = 6
        Me.btnDefaults.Text = "Set to Defaults"
        '
        'PrintOptionsDialog
        '
        Me.AcceptButton = Me.btnPreview
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(690, 602)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnDefaults)
        Me.Controls.Add(Me.btnUpload)
        Me.Controls.Add(Me.btnSaveAsPDF)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.chkSaveAsDefault)
        Me.Controls.Add(Me.MainTabControl)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnPreview)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "PrintOptionsDialog"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Print Options"
        CType(Me.ftSections, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPrintSections.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.abPrintSections, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainTabControl.ResumeLayout(False)
        Me.tabFullReport.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSaveAsPDF As System.Windows.Forms.Button
    Friend WithEvents chkSaveAsDefault As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintInlineImages As System.Windows.Forms.CheckBox
    Friend WithEvents lblLockDescription As System.Windows.Forms.Label
    Friend WithEvents ilIcons As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents tabFullReport As System.Windows.Forms.TabPage
    Friend WithEvents abPrintSections As AxActiveBarLibrary.AxActiveBar
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents lblPictureSize As System.Windows.Forms.Label
    Friend WithEvents optOverrideNarrativeFontsOff As System.Windows.Forms.RadioButton
    Friend WithEvents optOverrideNarrativeFontsOn As System.Windows.Forms.RadioButton
    Friend WithEvents optNarrativesTOCDepth1 As System.Windows.Forms.RadioButton
    Friend WithEvents optNarrativesTOCDepth0 As System.Windows.Forms.RadioButton
    Friend WithEvents optNarrativesTOCDepth4 As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents optNarrativesTOCDepth3 As System.Windows.Forms.RadioButton
    Friend WithEvents MainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents optNarrativesTOCDepth2 As System.Windows.Forms.RadioButton
    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents cbInlineImagesPerRow As System.Windows.Forms.ComboBox
    Friend WithEvents cbAddendumImagesPerRow As System.Windows.Forms.ComboBox
    Friend WithEvents cbtnSelectOverrideFont As BriroZo.Controls.ComboButton
    Friend WithEvents optNarrativesTOCDepth5 As System.Windows.Forms.RadioButton
    Friend WithEvents chkPrintInlineImageCaptions As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintAddendumImageCaptions As System.Windows.Forms.CheckBox
    Friend WithEvents tbNarrativeFont As System.Windows.Forms.TextBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnDefaults As System.Windows.Forms.Button
    Friend WithEvents chkPrintBldgGenInfo As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintBldgSummaryOfEstimates As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents MainFontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents grpPrintSections As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkPrintEmptyCosts As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
End Class
End Namespace
