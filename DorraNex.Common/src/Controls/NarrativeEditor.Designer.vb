Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NarrativeEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NarrativeEditor))
        Me.chkChangeInLibrary = New System.Windows.Forms.CheckBox
        Me.nteMain = New DorraNex.Common.Controls.NarrativeTypeEditor
        Me.NarrativeTypeLabel = New System.Windows.Forms.Label
        Me.NarrativeTabControl = New System.Windows.Forms.TabControl
        Me.tabFullText = New System.Windows.Forms.TabPage
        Me.ebFullText = New Global.DorraNex.Common.Controls.EditBox
        Me.tabReference = New System.Windows.Forms.TabPage
        Me.ebNotes = New Global.DorraNex.Common.Controls.EditBox
        Me.ilTabs = New System.Windows.Forms.ImageList(Me.components)
        Me.SummaryLabel = New System.Windows.Forms.Label
        Me.tbSummary = New Global.DorraNex.Common.Controls.SpellCheckTextBox
        Me.MainHeaderStrip = New BriroZo.Controls.HeaderStrip
        Me.tslMain = New System.Windows.Forms.ToolStripLabel
        Me.toolExpand = New System.Windows.Forms.ToolStripButton
        Me.DirtyStateManager = New BriroZo.Components.DirtyStateManager
        Me.NarrativeTabControl.SuspendLayout()
        Me.tabFullText.SuspendLayout()
        Me.tabReference.SuspendLayout()
        Me.MainHeaderStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkChangeInLibrary
        '
        Me.chkChangeInLibrary.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkChangeInLibrary.AutoSize = True
        Me.chkChangeInLibrary.Location = New System.Drawing.Point(196, 262)
        Me.chkChangeInLibrary.Margin = New System.Windows.Forms.Padding(4, 4, 0, 4)
        Me.chkChangeInLibrary.Name = "chkChangeInLibrary"
        Me.chkChangeInLibrary.Size = New System.Drawing.Size(116, 17)
        Me.chkChangeInLibrary.TabIndex = 6
        Me.chkChangeInLibrary.Text = "Also update Library"
        Me.chkChangeInLibrary.UseVisualStyleBackColor = True
        '
        'nteMain
        '
        Me.nteMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nteMain.Location = New System.Drawing.Point(38, 259)
        Me.nteMain.Name = "nteMain"
        Me.nteMain.Size = New System.Drawing.Size(150, 22)
        Me.nteMain.TabIndex = 5
        '
        'NarrativeTypeLabel
        '
        Me.NarrativeTypeLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NarrativeTypeLabel.AutoSize = True
        Me.NarrativeTypeLabel.Location = New System.Drawing.Point(6, 263)
        Me.NarrativeTypeLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.NarrativeTypeLabel.Name = "NarrativeTypeLabel"
        Me.NarrativeTypeLabel.Size = New System.Drawing.Size(34, 13)
        Me.NarrativeTypeLabel.TabIndex = 4
        Me.NarrativeTypeLabel.Text = "Type:"
        '
        'NarrativeTabControl
        '
        Me.NarrativeTabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NarrativeTabControl.Controls.Add(Me.tabFullText)
        Me.NarrativeTabControl.Controls.Add(Me.tabReference)
        Me.NarrativeTabControl.ImageList = Me.ilTabs
        Me.NarrativeTabControl.Location = New System.Drawing.Point(5, 52)
        Me.NarrativeTabControl.Margin = New System.Windows.Forms.Padding(0)
        Me.NarrativeTabControl.Multiline = True
        Me.NarrativeTabControl.Name = "NarrativeTabControl"
        Me.NarrativeTabControl.Padding = New System.Drawing.Point(5, 2)
        Me.NarrativeTabControl.SelectedIndex = 0
        Me.NarrativeTabControl.Size = New System.Drawing.Size(501, 203)
        Me.NarrativeTabControl.TabIndex = 3
        '
        'tabFullText
        '
        Me.tabFullText.Controls.Add(Me.ebFullText)
        Me.tabFullText.Location = New System.Drawing.Point(4, 21)
        Me.tabFullText.Margin = New System.Windows.Forms.Padding(0)
        Me.tabFullText.Name = "tabFullText"
        Me.tabFullText.Size = New System.Drawing.Size(493, 178)
        Me.tabFullText.TabIndex = 0
        Me.tabFullText.Text = "Full Narrative"
        Me.tabFullText.UseVisualStyleBackColor = True
        '
        'ebFullText
        '
        Me.ebFullText.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ebFullText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ebFullText.DynamicMenuGroup = "User"
        Me.ebFullText.Location = New System.Drawing.Point(0, 0)
        Me.ebFullText.Margin = New System.Windows.Forms.Padding(6)
        Me.ebFullText.Name = "ebFullText"
        Me.ebFullText.Padding = New System.Windows.Forms.Padding(1)
        Me.ebFullText.ShowHeader = False
        Me.ebFullText.Size = New System.Drawing.Size(493, 178)
        Me.ebFullText.TabIndex = 0
        Me.ebFullText.Text = "MainEditBox"
        '
        'tabReference
        '
        Me.tabReference.BackColor = System.Drawing.Color.Transparent
        Me.tabReference.Controls.Add(Me.ebNotes)
        Me.tabReference.Location = New System.Drawing.Point(4, 21)
        Me.tabReference.Name = "tabReference"
        Me.tabReference.Size = New System.Drawing.Size(493, 178)
        Me.tabReference.TabIndex = 2
        Me.tabReference.Text = "Notes"
        Me.tabReference.UseVisualStyleBackColor = True
        '
        'ebNotes
        '
        Me.ebNotes.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ebNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ebNotes.DynamicMenuGroup = Nothing
        Me.ebNotes.Location = New System.Drawing.Point(0, 0)
        Me.ebNotes.Margin = New System.Windows.Forms.Padding(6)
        Me.ebNotes.Name = "ebNotes"
        Me.ebNotes.Padding = New System.Windows.Forms.Padding(1)
        Me.ebNotes.ShowHeader = False
        Me.ebNotes.Size = New System.Drawing.Size(493, 178)
        Me.ebNotes.TabIndex = 0
        Me.ebNotes.Text = "MainEditBox"
        '
        'ilTabs
        '
        Me.ilTabs.ImageStream = CType(resources.GetObject("ilTabs.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilTabs.TransparentColor = System.Drawing.Color.Transparent
        Me.ilTabs.Images.SetKeyName(0, "Note")
        '
        'SummaryLabel
        '
        Me.SummaryLabel.AutoSize = True
        Me.SummaryLabel.Location = New System.Drawing.Point(2, 31)
        Me.SummaryLabel.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.SummaryLabel.Name = "SummaryLabel"
        Me.SummaryLabel.Size = New System.Drawing.Size(53, 13)
        Me.SummaryLabel.TabIndex = 1
        Me.SummaryLabel.Text = "Summary:"
        '
        'tbSummary
        '
        Me.tbSummary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSummary.Location = New System.Drawing.Point(58, 28)
        Me.tbSummary.Margin = New System.Windows.Forms.Padding(0)
        Me.tbSummary.Name = "tbSummary"
        Me.tbSummary.Size = New System.Drawing.Size(446, 20)
        Me.tbSummary.TabIndex = 2
        '
        'MainHeaderStrip
        '
        Me.MainHeaderStrip.AutoSize = False
        Me.MainHeaderStrip.Font = New System.Drawing.Font("Arial", 8.75!, System.Drawing.FontStyle.Bold)
        Me.MainHeaderStrip.ForeColor = System.Drawing.Color.Black
        Me.MainHeaderStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MainHeaderStrip.HeaderStyle = BriroZo.Controls.HeaderStrip.HeaderStyleEnum.Gray
        Me.MainHeaderStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslMain, Me.toolExpand})
        Me.MainHeaderStrip.Location = New System.Drawing.Point(1, 1)
        Me.MainHeaderStrip.Name = "MainHeaderStrip"
        Me.MainHeaderStrip.Size = New System.Drawing.Size(507, 21)
        Me.MainHeaderStrip.TabIndex = 0
        Me.MainHeaderStrip.Text = "HeaderStrip1"
        '
        'tslMain
        '
        Me.tslMain.Name = "tslMain"
        Me.tslMain.Size = New System.Drawing.Size(104, 18)
        Me.tslMain.Text = "Narrative Details:"
        '
        'toolExpand
        '
        Me.toolExpand.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.toolExpand.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolExpand.Image = Global.DorraNex.Common.My.Resources.Resources.Toolbar_Expand
        Me.toolExpand.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolExpand.Margin = New System.Windows.Forms.Padding(0)
        Me.toolExpand.Name = "toolExpand"
        Me.toolExpand.Size = New System.Drawing.Size(23, 21)
        Me.toolExpand.Text = "Expand"
        Me.toolExpand.ToolTipText = "Expand Editor"
        Me.toolExpand.Visible = False
        '
        'NarrativeEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MainHeaderStrip)
        Me.Controls.Add(Me.chkChangeInLibrary)
        Me.Controls.Add(Me.nteMain)
        Me.Controls.Add(Me.NarrativeTypeLabel)
        Me.Controls.Add(Me.NarrativeTabControl)
        Me.Controls.Add(Me.SummaryLabel)
        Me.Controls.Add(Me.tbSummary)
        Me.Name = "NarrativeEditor"
        Me.Padding = New System.Windows.Forms.Padding(1)
        Me.Size = New System.Drawing.Size(509, 287)
        Me.NarrativeTabControl.ResumeLayout(False)
        Me.tabFullText.ResumeLayout(False)
        Me.tabReference.ResumeLayout(False)
        Me.MainHeaderStrip.ResumeLayout(False)
        Me.MainHeaderStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected Friend WithEvents chkChangeInLibrary As System.Windows.Forms.CheckBox
    Friend WithEvents nteMain As DorraNex.Common.Controls.NarrativeTypeEditor
    Friend WithEvents NarrativeTypeLabel As System.Windows.Forms.Label
    Friend WithEvents NarrativeTabControl As System.Windows.Forms.TabControl
    Friend WithEvents tabFullText As System.Windows.Forms.TabPage
    Friend WithEvents tabReference As System.Windows.Forms.TabPage
    Friend WithEvents SummaryLabel As System.Windows.Forms.Label
    Friend WithEvents tbSummary As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents MainHeaderStrip As BriroZo.Controls.HeaderStrip
    Friend WithEvents tslMain As System.Windows.Forms.ToolStripLabel
    Friend WithEvents toolExpand As System.Windows.Forms.ToolStripButton
    Friend WithEvents ilTabs As System.Windows.Forms.ImageList
    Public WithEvents ebFullText As Global.DorraNex.Common.Controls.EditBox
    Public WithEvents ebNotes As Global.DorraNex.Common.Controls.EditBox
    Public WithEvents DirtyStateManager As BriroZo.Components.DirtyStateManager

End Class
End Namespace
