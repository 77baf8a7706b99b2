Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintOptionsDialog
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.tabPrintOptions = New System.Windows.Forms.TabControl()
		Me.tabItems = New System.Windows.Forms.TabPage()
		Me.grpItems = New System.Windows.Forms.GroupBox()
		Me.pimgr = New DorraNex.Common.Printing.Controls.PrintItemsManager()
		Me.tabOptions = New System.Windows.Forms.TabPage()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		Me.chkContractSignature = New System.Windows.Forms.CheckBox()
		Me.chkContractAddress = New System.Windows.Forms.CheckBox()
		Me.chkContractClient = New System.Windows.Forms.CheckBox()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.chkSummaryPhotos = New System.Windows.Forms.CheckBox()
		Me.chkSummaryNotes = New System.Windows.Forms.CheckBox()
		Me.chkSummaryDisclaimers = New System.Windows.Forms.CheckBox()
		Me.tcTextOptions = New System.Windows.Forms.TabControl()
		Me.tpgFullDisclaimer = New System.Windows.Forms.TabPage()
		Me.ebFullDisclaimer = New DorraNex.Common.Controls.EditBox()
		Me.tpgSummaryDisclaimer = New System.Windows.Forms.TabPage()
		Me.ebSummaryDisclaimer = New DorraNex.Common.Controls.EditBox()
		Me.tpgOwnershipRights = New System.Windows.Forms.TabPage()
		Me.ebOwnershipRights = New DorraNex.Common.Controls.EditBox()
		Me.grpOptions = New System.Windows.Forms.GroupBox()
		Me.chkPrintPhotoCaptions = New System.Windows.Forms.CheckBox()
		Me.chkSectionPageBreaks = New System.Windows.Forms.CheckBox()
		Me.chkSectionNumbering = New System.Windows.Forms.CheckBox()
		Me.chkCondenseSections = New System.Windows.Forms.CheckBox()
		Me.pfpcMain = New DorraNex.Common.Printing.Formatting.Controls.PrintFormatPresetChooser()
		Me.pbsMain = New DorraNex.Common.Printing.PrintButtonStrip()
		Me.chkSaveAsLibraryDefault = New System.Windows.Forms.CheckBox()
		Me.tabPrintOptions.SuspendLayout()
		Me.tabItems.SuspendLayout()
		Me.grpItems.SuspendLayout()
		Me.tabOptions.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.tcTextOptions.SuspendLayout()
		Me.tpgFullDisclaimer.SuspendLayout()
		Me.tpgSummaryDisclaimer.SuspendLayout()
		Me.tpgOwnershipRights.SuspendLayout()
		Me.grpOptions.SuspendLayout()
		Me.SuspendLayout()
		'
		'tabPrintOptions
		'
		Me.tabPrintOptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tabPrintOptions.Controls.Add(Me.tabItems)
		Me.tabPrintOptions.Controls.Add(Me.tabOptions)
		Me.tabPrintOptions.Location = New System.Drawing.Point(11, 11)
		Me.tabPrintOptions.Name = "tabPrintOptions"
		Me.tabPrintOptions.SelectedIndex = 0
		Me.tabPrintOptions.Size = New System.Drawing.Size(630, 502)
		Me.tabPrintOptions.TabIndex = 5
		'
		'tabItems
		'
		Me.tabItems.Controls.Add(Me.grpItems)
		Me.tabItems.Location = New System.Drawing.Point(4, 22)
		Me.tabItems.Margin = New System.Windows.Forms.Padding(0)
		Me.tabItems.Name = "tabItems"
		Me.tabItems.Padding = New System.Windows.Forms.Padding(8)
		Me.tabItems.Size = New System.Drawing.Size(622, 476)
		Me.tabItems.TabIndex = 0
		Me.tabItems.Text = "Select Items to Print"
		Me.tabItems.UseVisualStyleBackColor = True
		'
		'grpItems
		'
		Me.grpItems.Controls.Add(Me.pimgr)
		Me.grpItems.Dock = System.Windows.Forms.DockStyle.Fill
		Me.grpItems.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpItems.ForeColor = System.Drawing.Color.DarkBlue
		Me.grpItems.Location = New System.Drawing.Point(8, 8)
		Me.grpItems.Margin = New System.Windows.Forms.Padding(0)
		Me.grpItems.Name = "grpItems"
		Me.grpItems.Padding = New System.Windows.Forms.Padding(12, 6, 12, 12)
		Me.grpItems.Size = New System.Drawing.Size(606, 460)
		Me.grpItems.TabIndex = 6
		Me.grpItems.TabStop = False
		Me.grpItems.Text = "Use this tab to choose which items appear in your printed report."
		'
		'pimgr
		'
		Me.pimgr.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pimgr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pimgr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.pimgr.Location = New System.Drawing.Point(12, 21)
		Me.pimgr.Margin = New System.Windows.Forms.Padding(4)
		Me.pimgr.Name = "pimgr"
		Me.pimgr.Size = New System.Drawing.Size(582, 427)
		Me.pimgr.TabIndex = 4
		'
		'tabOptions
		'
		Me.tabOptions.Controls.Add(Me.GroupBox2)
		Me.tabOptions.Controls.Add(Me.GroupBox1)
		Me.tabOptions.Controls.Add(Me.tcTextOptions)
		Me.tabOptions.Controls.Add(Me.grpOptions)
		Me.tabOptions.Controls.Add(Me.pfpcMain)
		Me.tabOptions.Location = New System.Drawing.Point(4, 22)
		Me.tabOptions.Margin = New System.Windows.Forms.Padding(0)
		Me.tabOptions.Name = "tabOptions"
		Me.tabOptions.Padding = New System.Windows.Forms.Padding(8)
		Me.tabOptions.Size = New System.Drawing.Size(622, 476)
		Me.tabOptions.TabIndex = 1
		Me.tabOptions.Text = "Printing Options"
		Me.tabOptions.UseVisualStyleBackColor = True
		'
		'GroupBox2
		'
		Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.GroupBox2.Controls.Add(Me.chkContractSignature)
		Me.GroupBox2.Controls.Add(Me.chkContractAddress)
		Me.GroupBox2.Controls.Add(Me.chkContractClient)
		Me.GroupBox2.Location = New System.Drawing.Point(320, 166)
		Me.GroupBox2.Margin = New System.Windows.Forms.Padding(0)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Padding = New System.Windows.Forms.Padding(12, 6, 12, 12)
		Me.GroupBox2.Size = New System.Drawing.Size(291, 106)
		Me.GroupBox2.TabIndex = 11
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "Contract Options"
		'
		'chkContractSignature
		'
		Me.chkContractSignature.AutoSize = True
		Me.chkContractSignature.Location = New System.Drawing.Point(15, 68)
		Me.chkContractSignature.Name = "chkContractSignature"
		Me.chkContractSignature.Size = New System.Drawing.Size(123, 17)
		Me.chkContractSignature.TabIndex = 5
		Me.chkContractSignature.Text = "Print Signature Lines"
		Me.chkContractSignature.UseVisualStyleBackColor = True
		'
		'chkContractAddress
		'
		Me.chkContractAddress.AutoSize = True
		Me.chkContractAddress.Location = New System.Drawing.Point(15, 45)
		Me.chkContractAddress.Name = "chkContractAddress"
		Me.chkContractAddress.Size = New System.Drawing.Size(140, 17)
		Me.chkContractAddress.TabIndex = 4
		Me.chkContractAddress.Text = "Print Inspection Address"
		Me.chkContractAddress.UseVisualStyleBackColor = True
		'
		'chkContractClient
		'
		Me.chkContractClient.AutoSize = True
		Me.chkContractClient.Location = New System.Drawing.Point(15, 22)
		Me.chkContractClient.Name = "chkContractClient"
		Me.chkContractClient.Size = New System.Drawing.Size(131, 17)
		Me.chkContractClient.TabIndex = 0
		Me.chkContractClient.Text = "Print Client Information"
		Me.chkContractClient.UseVisualStyleBackColor = True
		'
		'GroupBox1
		'
		Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.GroupBox1.Controls.Add(Me.chkSummaryPhotos)
		Me.GroupBox1.Controls.Add(Me.chkSummaryNotes)
		Me.GroupBox1.Controls.Add(Me.chkSummaryDisclaimers)
		Me.GroupBox1.Location = New System.Drawing.Point(8, 166)
		Me.GroupBox1.Margin = New System.Windows.Forms.Padding(0)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Padding = New System.Windows.Forms.Padding(12, 6, 12, 12)
		Me.GroupBox1.Size = New System.Drawing.Size(302, 106)
		Me.GroupBox1.TabIndex = 10
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Summary Report Options"
		'
		'chkSummaryPhotos
		'
		Me.chkSummaryPhotos.AutoSize = True
		Me.chkSummaryPhotos.Location = New System.Drawing.Point(15, 68)
		Me.chkSummaryPhotos.Name = "chkSummaryPhotos"
		Me.chkSummaryPhotos.Size = New System.Drawing.Size(83, 17)
		Me.chkSummaryPhotos.TabIndex = 5
		Me.chkSummaryPhotos.Text = "Print Photos"
		Me.chkSummaryPhotos.UseVisualStyleBackColor = True
		'
		'chkSummaryNotes
		'
		Me.chkSummaryNotes.AutoSize = True
		Me.chkSummaryNotes.Location = New System.Drawing.Point(15, 45)
		Me.chkSummaryNotes.Name = "chkSummaryNotes"
		Me.chkSummaryNotes.Size = New System.Drawing.Size(212, 17)
		Me.chkSummaryNotes.TabIndex = 4
		Me.chkSummaryNotes.Text = "Print Full Narrative instead of comments"
		Me.chkSummaryNotes.UseVisualStyleBackColor = True
		'
		'chkSummaryDisclaimers
		'
		Me.chkSummaryDisclaimers.AutoSize = True
		Me.chkSummaryDisclaimers.Location = New System.Drawing.Point(15, 22)
		Me.chkSummaryDisclaimers.Name = "chkSummaryDisclaimers"
		Me.chkSummaryDisclaimers.Size = New System.Drawing.Size(138, 17)
		Me.chkSummaryDisclaimers.TabIndex = 0
		Me.chkSummaryDisclaimers.Text = "Print section disclaimers"
		Me.chkSummaryDisclaimers.UseVisualStyleBackColor = True
		'
		'tcTextOptions
		'
		Me.tcTextOptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tcTextOptions.Controls.Add(Me.tpgFullDisclaimer)
		Me.tcTextOptions.Controls.Add(Me.tpgSummaryDisclaimer)
		Me.tcTextOptions.Controls.Add(Me.tpgOwnershipRights)
		Me.tcTextOptions.Location = New System.Drawing.Point(8, 282)
		Me.tcTextOptions.Name = "tcTextOptions"
		Me.tcTextOptions.SelectedIndex = 0
		Me.tcTextOptions.Size = New System.Drawing.Size(607, 187)
		Me.tcTextOptions.TabIndex = 3
		'
		'tpgFullDisclaimer
		'
		Me.tpgFullDisclaimer.Controls.Add(Me.ebFullDisclaimer)
		Me.tpgFullDisclaimer.Location = New System.Drawing.Point(4, 22)
		Me.tpgFullDisclaimer.Margin = New System.Windows.Forms.Padding(0)
		Me.tpgFullDisclaimer.Name = "tpgFullDisclaimer"
		Me.tpgFullDisclaimer.Padding = New System.Windows.Forms.Padding(6)
		Me.tpgFullDisclaimer.Size = New System.Drawing.Size(599, 161)
		Me.tpgFullDisclaimer.TabIndex = 0
		Me.tpgFullDisclaimer.Text = "Full Disclaimer"
		Me.tpgFullDisclaimer.UseVisualStyleBackColor = True
		'
		'ebFullDisclaimer
		'
		Me.ebFullDisclaimer.BackColor = System.Drawing.SystemColors.ControlDark
		Me.ebFullDisclaimer.Dock = System.Windows.Forms.DockStyle.Fill
		Me.ebFullDisclaimer.DynamicMenuGroup = Nothing
		Me.ebFullDisclaimer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ebFullDisclaimer.ForeColor = System.Drawing.Color.Black
		Me.ebFullDisclaimer.Location = New System.Drawing.Point(6, 6)
		Me.ebFullDisclaimer.Margin = New System.Windows.Forms.Padding(0)
		Me.ebFullDisclaimer.Name = "ebFullDisclaimer"
		Me.ebFullDisclaimer.Padding = New System.Windows.Forms.Padding(1)
		Me.ebFullDisclaimer.ShowHeader = False
		Me.ebFullDisclaimer.Size = New System.Drawing.Size(587, 149)
		Me.ebFullDisclaimer.TabIndex = 1
		Me.ebFullDisclaimer.Text = "Full Disclaimer"
		'
		'tpgSummaryDisclaimer
		'
		Me.tpgSummaryDisclaimer.Controls.Add(Me.ebSummaryDisclaimer)
		Me.tpgSummaryDisclaimer.Location = New System.Drawing.Point(4, 22)
		Me.tpgSummaryDisclaimer.Margin = New System.Windows.Forms.Padding(0)
		Me.tpgSummaryDisclaimer.Name = "tpgSummaryDisclaimer"
		Me.tpgSummaryDisclaimer.Padding = New System.Windows.Forms.Padding(6)
		Me.tpgSummaryDisclaimer.Size = New System.Drawing.Size(599, 161)
		Me.tpgSummaryDisclaimer.TabIndex = 1
		Me.tpgSummaryDisclaimer.Text = "Summary Disclaimer"
		Me.tpgSummaryDisclaimer.UseVisualStyleBackColor = True
		'
		'ebSummaryDisclaimer
		'
		Me.ebSummaryDisclaimer.BackColor = System.Drawing.SystemColors.ControlDark
		Me.ebSummaryDisclaimer.Dock = System.Windows.Forms.DockStyle.Fill
		Me.ebSummaryDisclaimer.DynamicMenuGroup = Nothing
		Me.ebSummaryDisclaimer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ebSummaryDisclaimer.ForeColor = System.Drawing.Color.Black
		Me.ebSummaryDisclaimer.Location = New System.Drawing.Point(6, 6)
		Me.ebSummaryDisclaimer.Margin = New System.Windows.Forms.Padding(0)
		Me.ebSummaryDisclaimer.Name = "ebSummaryDisclaimer"
		Me.ebSummaryDisclaimer.Padding = New System.Windows.Forms.Padding(1)
		Me.ebSummaryDisclaimer.ShowHeader = False
		Me.ebSummaryDisclaimer.Size = New System.Drawing.Size(587, 149)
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
		Me.tpgOwnershipRights.Size = New System.Drawing.Size(599, 161)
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
		Me.ebOwnershipRights.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ebOwnershipRights.ForeColor = System.Drawing.Color.Black
		Me.ebOwnershipRights.Location = New System.Drawing.Point(6, 6)
		Me.ebOwnershipRights.Margin = New System.Windows.Forms.Padding(0)
		Me.ebOwnershipRights.Name = "ebOwnershipRights"
		Me.ebOwnershipRights.Padding = New System.Windows.Forms.Padding(1)
		Me.ebOwnershipRights.ShowHeader = False
		Me.ebOwnershipRights.Size = New System.Drawing.Size(587, 149)
		Me.ebOwnershipRights.TabIndex = 3
		Me.ebOwnershipRights.Text = "Ownership Rights"
		'
		'grpOptions
		'
		Me.grpOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.grpOptions.Controls.Add(Me.chkPrintPhotoCaptions)
		Me.grpOptions.Controls.Add(Me.chkSectionPageBreaks)
		Me.grpOptions.Controls.Add(Me.chkSectionNumbering)
		Me.grpOptions.Controls.Add(Me.chkCondenseSections)
		Me.grpOptions.Location = New System.Drawing.Point(8, 67)
		Me.grpOptions.Margin = New System.Windows.Forms.Padding(0)
		Me.grpOptions.Name = "grpOptions"
		Me.grpOptions.Padding = New System.Windows.Forms.Padding(12, 6, 12, 12)
		Me.grpOptions.Size = New System.Drawing.Size(606, 88)
		Me.grpOptions.TabIndex = 9
		Me.grpOptions.TabStop = False
		Me.grpOptions.Text = "Full Report Options"
		'
		'chkPrintPhotoCaptions
		'
		Me.chkPrintPhotoCaptions.AutoSize = True
		Me.chkPrintPhotoCaptions.Location = New System.Drawing.Point(15, 45)
		Me.chkPrintPhotoCaptions.Name = "chkPrintPhotoCaptions"
		Me.chkPrintPhotoCaptions.Size = New System.Drawing.Size(120, 17)
		Me.chkPrintPhotoCaptions.TabIndex = 3
		Me.chkPrintPhotoCaptions.Text = "Print photo captions"
		Me.chkPrintPhotoCaptions.UseVisualStyleBackColor = True
		'
		'chkSectionPageBreaks
		'
		Me.chkSectionPageBreaks.AutoSize = True
		Me.chkSectionPageBreaks.Location = New System.Drawing.Point(15, 22)
		Me.chkSectionPageBreaks.Name = "chkSectionPageBreaks"
		Me.chkSectionPageBreaks.Size = New System.Drawing.Size(186, 17)
		Me.chkSectionPageBreaks.TabIndex = 0
		Me.chkSectionPageBreaks.Text = "Start each section on a new page"
		Me.chkSectionPageBreaks.UseVisualStyleBackColor = True
		'
		'chkSectionNumbering
		'
		Me.chkSectionNumbering.AutoSize = True
		Me.chkSectionNumbering.Location = New System.Drawing.Point(216, 22)
		Me.chkSectionNumbering.Name = "chkSectionNumbering"
		Me.chkSectionNumbering.Size = New System.Drawing.Size(127, 17)
		Me.chkSectionNumbering.TabIndex = 3
		Me.chkSectionNumbering.Text = "Print section numbers"
		Me.chkSectionNumbering.UseVisualStyleBackColor = True
		'
		'chkCondenseSections
		'
		Me.chkCondenseSections.AutoSize = True
		Me.chkCondenseSections.Location = New System.Drawing.Point(15, 68)
		Me.chkCondenseSections.Name = "chkCondenseSections"
		Me.chkCondenseSections.Size = New System.Drawing.Size(116, 17)
		Me.chkCondenseSections.TabIndex = 1
		Me.chkCondenseSections.Text = "Condense sections"
		Me.chkCondenseSections.UseVisualStyleBackColor = True
		'
		'pfpcMain
		'
		Me.pfpcMain.Dock = System.Windows.Forms.DockStyle.Top
		Me.pfpcMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pfpcMain.ForeColor = System.Drawing.SystemColors.ControlText
		Me.pfpcMain.Location = New System.Drawing.Point(8, 8)
		Me.pfpcMain.Margin = New System.Windows.Forms.Padding(4)
		Me.pfpcMain.Name = "pfpcMain"
		Me.pfpcMain.SelectedPresetName = ""
		Me.pfpcMain.Size = New System.Drawing.Size(606, 52)
		Me.pfpcMain.TabIndex = 2
		'
		'pbsMain
		'
		Me.pbsMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.pbsMain.Location = New System.Drawing.Point(647, 30)
		Me.pbsMain.Name = "pbsMain"
		Me.pbsMain.Size = New System.Drawing.Size(100, 500)
		Me.pbsMain.TabIndex = 6
		'
		'chkSaveAsLibraryDefault
		'
		Me.chkSaveAsLibraryDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.chkSaveAsLibraryDefault.AutoSize = True
		Me.chkSaveAsLibraryDefault.Checked = True
		Me.chkSaveAsLibraryDefault.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkSaveAsLibraryDefault.Location = New System.Drawing.Point(11, 521)
		Me.chkSaveAsLibraryDefault.Name = "chkSaveAsLibraryDefault"
		Me.chkSaveAsLibraryDefault.Size = New System.Drawing.Size(250, 17)
		Me.chkSaveAsLibraryDefault.TabIndex = 7
		Me.chkSaveAsLibraryDefault.Text = "Save these settings as the default for this library"
		Me.chkSaveAsLibraryDefault.UseVisualStyleBackColor = True
		'
		'PrintOptionsDialog
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(755, 544)
		Me.Controls.Add(Me.chkSaveAsLibraryDefault)
		Me.Controls.Add(Me.pbsMain)
		Me.Controls.Add(Me.tabPrintOptions)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "PrintOptionsDialog"
		Me.Padding = New System.Windows.Forms.Padding(16)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Print Report"
		Me.tabPrintOptions.ResumeLayout(False)
		Me.tabItems.ResumeLayout(False)
		Me.grpItems.ResumeLayout(False)
		Me.tabOptions.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.tcTextOptions.ResumeLayout(False)
		Me.tpgFullDisclaimer.ResumeLayout(False)
		Me.tpgSummaryDisclaimer.ResumeLayout(False)
		Me.tpgOwnershipRights.ResumeLayout(False)
		Me.grpOptions.ResumeLayout(False)
		Me.grpOptions.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents pimgr As DorraNex.Common.Printing.Controls.PrintItemsManager
    Friend WithEvents tabPrintOptions As System.Windows.Forms.TabControl
    Friend WithEvents tabItems As System.Windows.Forms.TabPage
    Friend WithEvents tabOptions As System.Windows.Forms.TabPage
    Friend WithEvents grpItems As System.Windows.Forms.GroupBox
	Friend WithEvents grpOptions As System.Windows.Forms.GroupBox
	Friend WithEvents pbsMain As DorraNex.Common.Printing.PrintButtonStrip
    Friend WithEvents ebFullDisclaimer As DorraNex.Common.Controls.EditBox
    Friend WithEvents ebOwnershipRights As DorraNex.Common.Controls.EditBox
    Friend WithEvents ebSummaryDisclaimer As DorraNex.Common.Controls.EditBox
	Friend WithEvents chkSaveAsLibraryDefault As System.Windows.Forms.CheckBox
	Friend WithEvents pfpcMain As DorraNex.Common.Printing.Formatting.Controls.PrintFormatPresetChooser
	Friend WithEvents tcTextOptions As System.Windows.Forms.TabControl
	Friend WithEvents tpgFullDisclaimer As System.Windows.Forms.TabPage
    Friend WithEvents tpgSummaryDisclaimer As System.Windows.Forms.TabPage
    Friend WithEvents tpgOwnershipRights As System.Windows.Forms.TabPage
	Friend WithEvents chkSectionPageBreaks As System.Windows.Forms.CheckBox
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents chkSummaryDisclaimers As System.Windows.Forms.CheckBox
    Friend WithEvents chkCondenseSections As System.Windows.Forms.CheckBox
	Friend WithEvents chkSectionNumbering As System.Windows.Forms.CheckBox
	Friend WithEvents chkSummaryNotes As System.Windows.Forms.CheckBox
	Friend WithEvents chkPrintPhotoCaptions As System.Windows.Forms.CheckBox
	Friend WithEvents chkSummaryPhotos As System.Windows.Forms.CheckBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents chkContractSignature As System.Windows.Forms.CheckBox
	Friend WithEvents chkContractAddress As System.Windows.Forms.CheckBox
	Friend WithEvents chkContractClient As System.Windows.Forms.CheckBox

End Class
End Namespace
