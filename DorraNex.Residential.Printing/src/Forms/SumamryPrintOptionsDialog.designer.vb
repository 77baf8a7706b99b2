Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SumamryPrintOptionsDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Friend WithEvents pbsMain As DorraNex.Common.Printing.PrintButtonStrip


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pbsMain = New DorraNex.Common.Printing.PrintButtonStrip
        Me.chkSaveAsLibraryDefault = New System.Windows.Forms.CheckBox
        Me.grpOptions = New System.Windows.Forms.GroupBox
        Me.chkIncludeCoverPage = New System.Windows.Forms.CheckBox
        Me.tcOptions = New System.Windows.Forms.TabControl
        Me.tpgSummaryDisclaimer = New System.Windows.Forms.TabPage
        Me.ebSummaryDisclaimer = New DorraNex.Common.Controls.EditBox
        Me.tpgOwnershipRights = New System.Windows.Forms.TabPage
        Me.ebOwnershipRights = New DorraNex.Common.Controls.EditBox
        Me.pfpcMain = New DorraNex.Common.Printing.Formatting.Controls.PrintFormatPresetChooser
        Me.grpOptions.SuspendLayout()
        Me.tcOptions.SuspendLayout()
        Me.tpgSummaryDisclaimer.SuspendLayout()
        Me.tpgOwnershipRights.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbsMain
        '
        Me.pbsMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbsMain.Location = New System.Drawing.Point(467, 15)
        Me.pbsMain.Name = "pbsMain"
        Me.pbsMain.Size = New System.Drawing.Size(100, 329)
        Me.pbsMain.TabIndex = 6
        '
        'chkSaveAsLibraryDefault
        '
        Me.chkSaveAsLibraryDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkSaveAsLibraryDefault.AutoSize = True
        Me.chkSaveAsLibraryDefault.Checked = True
        Me.chkSaveAsLibraryDefault.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaveAsLibraryDefault.Location = New System.Drawing.Point(11, 350)
        Me.chkSaveAsLibraryDefault.Name = "chkSaveAsLibraryDefault"
        Me.chkSaveAsLibraryDefault.Size = New System.Drawing.Size(250, 17)
        Me.chkSaveAsLibraryDefault.TabIndex = 7
        Me.chkSaveAsLibraryDefault.Text = "Save these settings as the default for this library"
        Me.chkSaveAsLibraryDefault.UseVisualStyleBackColor = True
        '
        'grpOptions
        '
        Me.grpOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpOptions.Controls.Add(Me.chkIncludeCoverPage)
        Me.grpOptions.Location = New System.Drawing.Point(11, 70)
        Me.grpOptions.Margin = New System.Windows.Forms.Padding(0)
        Me.grpOptions.Name = "grpOptions"
        Me.grpOptions.Padding = New System.Windows.Forms.Padding(12, 6, 12, 12)
        Me.grpOptions.Size = New System.Drawing.Size(449, 57)
        Me.grpOptions.TabIndex = 10
        Me.grpOptions.TabStop = False
        Me.grpOptions.Text = "Summary Report Options"
        '
        'chkIncludeCoverPage
        '
        Me.chkIncludeCoverPage.AutoSize = True
        Me.chkIncludeCoverPage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIncludeCoverPage.Location = New System.Drawing.Point(15, 26)
        Me.chkIncludeCoverPage.Name = "chkIncludeCoverPage"
        Me.chkIncludeCoverPage.Size = New System.Drawing.Size(120, 17)
        Me.chkIncludeCoverPage.TabIndex = 0
        Me.chkIncludeCoverPage.Text = "Include Cover Page"
        Me.chkIncludeCoverPage.UseVisualStyleBackColor = True
        '
        'tcOptions
        '
        Me.tcOptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcOptions.Controls.Add(Me.tpgSummaryDisclaimer)
        Me.tcOptions.Controls.Add(Me.tpgOwnershipRights)
        Me.tcOptions.Location = New System.Drawing.Point(11, 140)
        Me.tcOptions.Name = "tcOptions"
        Me.tcOptions.SelectedIndex = 0
        Me.tcOptions.Size = New System.Drawing.Size(449, 201)
        Me.tcOptions.TabIndex = 9
        '
        'tpgSummaryDisclaimer
        '
        Me.tpgSummaryDisclaimer.Controls.Add(Me.ebSummaryDisclaimer)
        Me.tpgSummaryDisclaimer.Location = New System.Drawing.Point(4, 22)
        Me.tpgSummaryDisclaimer.Margin = New System.Windows.Forms.Padding(0)
        Me.tpgSummaryDisclaimer.Name = "tpgSummaryDisclaimer"
        Me.tpgSummaryDisclaimer.Padding = New System.Windows.Forms.Padding(6)
        Me.tpgSummaryDisclaimer.Size = New System.Drawing.Size(441, 175)
        Me.tpgSummaryDisclaimer.TabIndex = 1
        Me.tpgSummaryDisclaimer.Text = "Summary Disclaimer"
        Me.tpgSummaryDisclaimer.UseVisualStyleBackColor = True
        '
        'ebSummaryDisclaimer
        '
        Me.ebSummaryDisclaimer.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ebSummaryDisclaimer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ebSummaryDisclaimer.DynamicMenuGroup = Nothing
        Me.ebSummaryDisclaimer.Location = New System.Drawing.Point(6, 6)
        Me.ebSummaryDisclaimer.Margin = New System.Windows.Forms.Padding(0)
        Me.ebSummaryDisclaimer.Name = "ebSummaryDisclaimer"
        Me.ebSummaryDisclaimer.Padding = New System.Windows.Forms.Padding(1)
        Me.ebSummaryDisclaimer.ShowHeader = False
        Me.ebSummaryDisclaimer.Size = New System.Drawing.Size(429, 163)
        Me.ebSummaryDisclaimer.TabIndex = 2
        Me.ebSummaryDisclaimer.Text = "Summary Disclaimer"
        '
        'tpgOwnershipRights
        '
        Me.tpgOwnershipRights.Controls.Add(Me.ebOwnershipRights)
        Me.tpgOwnershipRights.Location = New System.Drawing.Point(4, 22)
        Me.tpgOwnershipRights.Margin = New System.Windows.Forms.Padding(0)
        Me.tpgOwnershipRights.Name = "tpgOwnershipRights"
        Me.tpgOwnershipRights.Padding = New System.Windows.Forms.Padding(6)
        Me.tpgOwnershipRights.Size = New System.Drawing.Size(441, 175)
        Me.tpgOwnershipRights.TabIndex = 2
        Me.tpgOwnershipRights.Text = "Ownership Rights"
        Me.tpgOwnershipRights.UseVisualStyleBackColor = True
        '
        'ebOwnershipRights
        '
        Me.ebOwnershipRights.AutoScrollMargin = New System.Drawing.Size(0, 8)
        Me.ebOwnershipRights.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ebOwnershipRights.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ebOwnershipRights.DynamicMenuGroup = Nothing
        Me.ebOwnershipRights.Location = New System.Drawing.Point(6, 6)
        Me.ebOwnershipRights.Margin = New System.Windows.Forms.Padding(0)
        Me.ebOwnershipRights.Name = "ebOwnershipRights"
        Me.ebOwnershipRights.Padding = New System.Windows.Forms.Padding(1)
        Me.ebOwnershipRights.ShowHeader = False
        Me.ebOwnershipRights.Size = New System.Drawing.Size(429, 163)
        Me.ebOwnershipRights.TabIndex = 3
        Me.ebOwnershipRights.Text = "Ownership Rights"
        '
        'pfpcMain
        '
        Me.pfpcMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pfpcMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pfpcMain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pfpcMain.Location = New System.Drawing.Point(11, 10)
        Me.pfpcMain.Margin = New System.Windows.Forms.Padding(4)
        Me.pfpcMain.Name = "pfpcMain"
        Me.pfpcMain.SelectedPresetName = ""
        Me.pfpcMain.Size = New System.Drawing.Size(449, 56)
        Me.pfpcMain.TabIndex = 8
        '
        'SumamryPrintOptionsDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(575, 373)
        Me.Controls.Add(Me.grpOptions)
        Me.Controls.Add(Me.tcOptions)
        Me.Controls.Add(Me.pfpcMain)
        Me.Controls.Add(Me.chkSaveAsLibraryDefault)
        Me.Controls.Add(Me.pbsMain)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SumamryPrintOptionsDialog"
        Me.Padding = New System.Windows.Forms.Padding(16)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Summary Report"
        Me.grpOptions.ResumeLayout(False)
        Me.grpOptions.PerformLayout()
        Me.tcOptions.ResumeLayout(False)
        Me.tpgSummaryDisclaimer.ResumeLayout(False)
        Me.tpgOwnershipRights.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkSaveAsLibraryDefault As System.Windows.Forms.CheckBox
    Friend WithEvents grpOptions As System.Windows.Forms.GroupBox
    Friend WithEvents chkIncludeCoverPage As System.Windows.Forms.CheckBox
    Friend WithEvents tcOptions As System.Windows.Forms.TabControl
    Friend WithEvents tpgSummaryDisclaimer As System.Windows.Forms.TabPage
    Friend WithEvents ebSummaryDisclaimer As DorraNex.Common.Controls.EditBox
    Friend WithEvents tpgOwnershipRights As System.Windows.Forms.TabPage
    Friend WithEvents ebOwnershipRights As DorraNex.Common.Controls.EditBox
    Friend WithEvents pfpcMain As DorraNex.Common.Printing.Formatting.Controls.PrintFormatPresetChooser
End Class
End Namespace
