Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditBox
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip
        Me.toolBold = New System.Windows.Forms.ToolStripButton
        Me.toolItalic = New System.Windows.Forms.ToolStripButton
        Me.toolUnderline = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.toolAlignLeft = New System.Windows.Forms.ToolStripButton
        Me.toolAlignCenter = New System.Windows.Forms.ToolStripButton
        Me.toolAlignRight = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.toolFont = New System.Windows.Forms.ToolStripButton
        Me.toolColorMenu = New System.Windows.Forms.ToolStripDropDownButton
        Me.toolColorBlack = New System.Windows.Forms.ToolStripMenuItem
        Me.toolColorRed = New System.Windows.Forms.ToolStripMenuItem
        Me.toolColorGreen = New System.Windows.Forms.ToolStripMenuItem
        Me.toolColorBlue = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.toolColorOther = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.toolResetFont = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolSpellCheck = New System.Windows.Forms.ToolStripButton
        Me.MainHeaderStrip = New BriroZo.Controls.HeaderStrip
        Me.tslMain = New System.Windows.Forms.ToolStripLabel
        Me.toolExpand = New System.Windows.Forms.ToolStripButton
        Me.rtbMain = New System.Windows.Forms.RichTextBox
        Me.mnuContext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolWords = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDiv1 = New System.Windows.Forms.ToolStripSeparator
        Me.toolCut = New System.Windows.Forms.ToolStripMenuItem
        Me.toolCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.toolPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.toolSelect = New System.Windows.Forms.ToolStripMenuItem
        Me.toolDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDiv2 = New System.Windows.Forms.ToolStripSeparator
        Me.toolCheck = New System.Windows.Forms.ToolStripMenuItem
        Me.DynamicMenuPlaceHolder = New System.Windows.Forms.ToolStripMenuItem
        Me.MainDynamicMenuManager = New BriroZo.DynamicMenus.DynamicMenuManager
        Me.MainToolStrip.SuspendLayout()
        Me.MainHeaderStrip.SuspendLayout()
        Me.mnuContext.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainToolStrip
        '
        Me.MainToolStrip.CanOverflow = False
        Me.MainToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolBold, Me.toolItalic, Me.toolUnderline, Me.ToolStripSeparator1, Me.toolAlignLeft, Me.toolAlignCenter, Me.toolAlignRight, Me.ToolStripSeparator4, Me.toolFont, Me.toolColorMenu, Me.ToolStripSeparator3, Me.toolResetFont, Me.ToolStripSeparator5, Me.ToolSpellCheck})
        Me.MainToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.MainToolStrip.Location = New System.Drawing.Point(1, 24)
        Me.MainToolStrip.Name = "MainToolStrip"
        Me.MainToolStrip.Padding = New System.Windows.Forms.Padding(0)
        Me.MainToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MainToolStrip.Size = New System.Drawing.Size(467, 23)
        Me.MainToolStrip.TabIndex = 2
        Me.MainToolStrip.Text = "AttachedToolStrip1"
        '
        'toolBold
        '
        Me.toolBold.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolBold.Image = My.Resources.Resources.Toolbar_EditBold
        Me.toolBold.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolBold.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.toolBold.Name = "toolBold"
        Me.toolBold.Size = New System.Drawing.Size(23, 20)
        Me.toolBold.Text = "Bold"
        '
        'toolItalic
        '
        Me.toolItalic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolItalic.Image = My.Resources.Resources.Toolbar_EditItalic
        Me.toolItalic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolItalic.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.toolItalic.Name = "toolItalic"
        Me.toolItalic.Size = New System.Drawing.Size(23, 20)
        Me.toolItalic.Text = "Italic"
        '
        'toolUnderline
        '
        Me.toolUnderline.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolUnderline.Image = My.Resources.Resources.Toolbar_EditUnderline
        Me.toolUnderline.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolUnderline.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.toolUnderline.Name = "toolUnderline"
        Me.toolUnderline.Size = New System.Drawing.Size(23, 20)
        Me.toolUnderline.Text = "Underline"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 23)
        '
        'toolAlignLeft
        '
        Me.toolAlignLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolAlignLeft.Image = My.Resources.Resources.Toolbar_AlignLeft
        Me.toolAlignLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolAlignLeft.Name = "toolAlignLeft"
        Me.toolAlignLeft.Size = New System.Drawing.Size(23, 20)
        Me.toolAlignLeft.Text = "Align Left"
        '
        'toolAlignCenter
        '
        Me.toolAlignCenter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolAlignCenter.Image = My.Resources.Resources.Toolbar_AlignCenter
        Me.toolAlignCenter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolAlignCenter.Name = "toolAlignCenter"
        Me.toolAlignCenter.Size = New System.Drawing.Size(23, 20)
        Me.toolAlignCenter.Text = "Align Center"
        '
        'toolAlignRight
        '
        Me.toolAlignRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolAlignRight.Image = My.Resources.Resources.Toolbar_AlignRight
        Me.toolAlignRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolAlignRight.Name = "toolAlignRight"
        Me.toolAlignRight.Size = New System.Drawing.Size(23, 20)
        Me.toolAlignRight.Text = "Align Right"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 23)
        '
        'toolFont
        '
        Me.toolFont.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolFont.Image = My.Resources.Resources.Toolbar_EditFont
        Me.toolFont.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolFont.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.toolFont.Name = "toolFont"
        Me.toolFont.Size = New System.Drawing.Size(23, 20)
        Me.toolFont.Text = "Customize Selected Text"
        Me.toolFont.ToolTipText = "Customize Selected Text" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Changes the font, color" & _
            " and alignment of the selected text"
        '
        'toolColorMenu
        '
        Me.toolColorMenu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolColorMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolColorBlack, Me.toolColorRed, Me.toolColorGreen, Me.toolColorBlue, Me.ToolStripSeparator2, Me.toolColorOther})
        Me.toolColorMenu.Image = My.Resources.Resources.Toolbar_ColorPalette
        Me.toolColorMenu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolColorMenu.Name = "toolColorMenu"
        Me.toolColorMenu.Size = New System.Drawing.Size(29, 20)
        Me.toolColorMenu.Text = "Quick Color Select"
        '
        'toolColorBlack
        '
        Me.toolColorBlack.Image = My.Resources.Resources.Toolbar_ColorBlack
        Me.toolColorBlack.Name = "toolColorBlack"
        Me.toolColorBlack.Size = New System.Drawing.Size(125, 22)
        Me.toolColorBlack.Text = "Black"
        '
        'toolColorRed
        '
        Me.toolColorRed.Image = My.Resources.Resources.Toolbar_ColorRed
        Me.toolColorRed.Name = "toolColorRed"
        Me.toolColorRed.Size = New System.Drawing.Size(125, 22)
        Me.toolColorRed.Text = "Red"
        '
        'toolColorGreen
        '
        Me.toolColorGreen.Image = My.Resources.Resources.Toolbar_ColorGreen
        Me.toolColorGreen.Name = "toolColorGreen"
        Me.toolColorGreen.Size = New System.Drawing.Size(125, 22)
        Me.toolColorGreen.Text = "Green"
        '
        'toolColorBlue
        '
        Me.toolColorBlue.Image = My.Resources.Resources.Toolbar_ColorBlue
        Me.toolColorBlue.Name = "toolColorBlue"
        Me.toolColorBlue.Size = New System.Drawing.Size(125, 22)
        Me.toolColorBlue.Text = "Blue"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(122, 6)
        '
        'toolColorOther
        '
        Me.toolColorOther.Image = My.Resources.Resources.Toolbar_ColorPalette
        Me.toolColorOther.Name = "toolColorOther"
        Me.toolColorOther.Size = New System.Drawing.Size(125, 22)
        Me.toolColorOther.Text = "Other..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 23)
        '
        'toolResetFont
        '
        Me.toolResetFont.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolResetFont.Image = My.Resources.Resources.Toolbar_Reset
        Me.toolResetFont.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolResetFont.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.toolResetFont.Name = "toolResetFont"
        Me.toolResetFont.Size = New System.Drawing.Size(23, 20)
        Me.toolResetFont.Text = "Clear Formatting"
        Me.toolResetFont.ToolTipText = "Clear Selected Formatting" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Removes all font formatt" & _
            "ing and sets font back to the default size" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Note: If nothing is selecte" & _
            "d, this resets the entire control."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 23)
        '
        'ToolSpellCheck
        '
        Me.ToolSpellCheck.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolSpellCheck.Image = My.Resources.Resources.CheckSpellingHS
        Me.ToolSpellCheck.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolSpellCheck.Name = "ToolSpellCheck"
        Me.ToolSpellCheck.Size = New System.Drawing.Size(23, 20)
        Me.ToolSpellCheck.Text = "Check Spelling"
        '
        'MainHeaderStrip
        '
        Me.MainHeaderStrip.AutoSize = False
        Me.MainHeaderStrip.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.MainHeaderStrip.ForeColor = System.Drawing.Color.Black
        Me.MainHeaderStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MainHeaderStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslMain, Me.toolExpand})
        Me.MainHeaderStrip.Location = New System.Drawing.Point(1, 1)
        Me.MainHeaderStrip.Name = "MainHeaderStrip"
        Me.MainHeaderStrip.Size = New System.Drawing.Size(467, 23)
        Me.MainHeaderStrip.TabIndex = 23
        Me.MainHeaderStrip.Text = "HeaderStrip1"
        '
        'tslMain
        '
        Me.tslMain.Name = "tslMain"
        Me.tslMain.Size = New System.Drawing.Size(91, 16)
        Me.tslMain.Text = "Narrative Details:"
        '
        'toolExpand
        '
        Me.toolExpand.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.toolExpand.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolExpand.Image = My.Resources.Resources.Toolbar_Expand
        Me.toolExpand.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolExpand.Margin = New System.Windows.Forms.Padding(0)
        Me.toolExpand.Name = "toolExpand"
        Me.toolExpand.Size = New System.Drawing.Size(23, 19)
        Me.toolExpand.Text = "Expand"
        Me.toolExpand.ToolTipText = "Expand Editor"
        '
        'rtbMain
        '
        Me.rtbMain.AcceptsTab = True
        Me.rtbMain.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbMain.ContextMenuStrip = Me.mnuContext
        Me.rtbMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbMain.EnableAutoDragDrop = True
        Me.rtbMain.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbMain.ForeColor = System.Drawing.Color.Black
        Me.rtbMain.Location = New System.Drawing.Point(1, 47)
        Me.rtbMain.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rtbMain.Name = "rtbMain"
        Me.rtbMain.Size = New System.Drawing.Size(467, 219)
        Me.rtbMain.TabIndex = 24
        Me.rtbMain.Text = ""
        '
        'mnuContext
        '
        Me.mnuContext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolWords, Me.mnuDiv1, Me.toolCut, Me.toolCopy, Me.toolPaste, Me.toolSelect, Me.toolDelete, Me.mnuDiv2, Me.toolCheck, Me.DynamicMenuPlaceHolder})
        Me.mnuContext.Name = "mnuContext"
        Me.mnuContext.Size = New System.Drawing.Size(208, 192)
        '
        'toolWords
        '
        Me.toolWords.Name = "toolWords"
        Me.toolWords.Size = New System.Drawing.Size(207, 22)
        Me.toolWords.Text = "No Synonyms Found"
        '
        'mnuDiv1
        '
        Me.mnuDiv1.Name = "mnuDiv1"
        Me.mnuDiv1.Size = New System.Drawing.Size(204, 6)
        '
        'toolCut
        '
        Me.toolCut.Image = My.Resources.Resources.Toolbar_EditCut
        Me.toolCut.Name = "toolCut"
        Me.toolCut.Size = New System.Drawing.Size(207, 22)
        Me.toolCut.Text = "Cut"
        '
        'toolCopy
        '
        Me.toolCopy.Image = My.Resources.Resources.Toolbar_EditCopy
        Me.toolCopy.Name = "toolCopy"
        Me.toolCopy.Size = New System.Drawing.Size(207, 22)
        Me.toolCopy.Text = "Copy"
        '
        'toolPaste
        '
        Me.toolPaste.Image = My.Resources.Resources.Toolbar_EditPaste
        Me.toolPaste.Name = "toolPaste"
        Me.toolPaste.Size = New System.Drawing.Size(207, 22)
        Me.toolPaste.Text = "Paste"
        '
        'toolSelect
        '
        Me.toolSelect.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolSelect.Name = "toolSelect"
        Me.toolSelect.Size = New System.Drawing.Size(207, 22)
        Me.toolSelect.Text = "Select All"
        '
        'toolDelete
        '
        Me.toolDelete.Image = My.Resources.Resources.Toolbar_Delete
        Me.toolDelete.Name = "toolDelete"
        Me.toolDelete.Size = New System.Drawing.Size(207, 22)
        Me.toolDelete.Text = "Delete"
        '
        'mnuDiv2
        '
        Me.mnuDiv2.Name = "mnuDiv2"
        Me.mnuDiv2.Size = New System.Drawing.Size(204, 6)
        '
        'toolCheck
        '
        Me.toolCheck.Image = My.Resources.Resources.CheckSpellingHS
        Me.toolCheck.Name = "toolCheck"
        Me.toolCheck.Size = New System.Drawing.Size(207, 22)
        Me.toolCheck.Text = "Check Spelling"
        '
        'DynamicMenuPlaceHolder
        '
        Me.DynamicMenuPlaceHolder.Name = "DynamicMenuPlaceHolder"
        Me.DynamicMenuPlaceHolder.Size = New System.Drawing.Size(207, 22)
        Me.DynamicMenuPlaceHolder.Text = "DynamicMenuPlaceHolder"
        Me.DynamicMenuPlaceHolder.Visible = False
        '
        'MainDynamicMenuManager
        '
        Me.MainDynamicMenuManager.GroupName = Nothing
        Me.MainDynamicMenuManager.PlaceHolder = Me.DynamicMenuPlaceHolder
        Me.MainDynamicMenuManager.SurroundingSeparators = BriroZo.DynamicMenus.DynamicMenuManager.SurroundingSeparatorsType.Both
        Me.MainDynamicMenuManager.TextBoxBase = Me.rtbMain
        '
        'EditBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Controls.Add(Me.rtbMain)
        Me.Controls.Add(Me.MainToolStrip)
        Me.Controls.Add(Me.MainHeaderStrip)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "EditBox"
        Me.Padding = New System.Windows.Forms.Padding(1)
        Me.Size = New System.Drawing.Size(469, 267)
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        Me.MainHeaderStrip.ResumeLayout(False)
        Me.MainHeaderStrip.PerformLayout()
        Me.mnuContext.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainHeaderStrip As BriroZo.Controls.HeaderStrip
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents toolBold As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolItalic As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolUnderline As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolFont As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolResetFont As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslMain As System.Windows.Forms.ToolStripLabel
    Friend WithEvents toolExpand As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolColorMenu As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents toolColorRed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolColorBlue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolColorGreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolColorBlack As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolColorOther As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolAlignLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolAlignCenter As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolAlignRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents rtbMain As System.Windows.Forms.RichTextBox
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolSpellCheck As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuContext As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents toolWords As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDiv1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolSelect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDiv2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolCheck As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainDynamicMenuManager As BriroZo.DynamicMenus.DynamicMenuManager
    Friend WithEvents DynamicMenuPlaceHolder As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
