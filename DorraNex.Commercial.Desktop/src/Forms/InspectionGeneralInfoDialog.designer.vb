Namespace Forms
    Partial Class InspectionGeneralInfoDialog
        Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
        'Form overrides dispose to clean up the component list.
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.
        'Do not modify it using the code editor.
        Friend WithEvents Button4 As System.Windows.Forms.Button
        Friend WithEvents Label10 As System.Windows.Forms.Label
        Friend WithEvents tabsetMain As System.Windows.Forms.TabControl
        Friend WithEvents tabInspectionInformation As System.Windows.Forms.TabPage
        Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
        Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
        Friend WithEvents Label23 As System.Windows.Forms.Label
        Friend WithEvents Label24 As System.Windows.Forms.Label
        Friend WithEvents Label25 As System.Windows.Forms.Label
        Friend WithEvents btn_RI_ReferralMarketing As System.Windows.Forms.Button
        Friend WithEvents tbInspectionName As System.Windows.Forms.TextBox
        Friend WithEvents ipnlInspectionName As BriroZo.Controls.AlsazoPanel
        Friend WithEvents grpInspectionName As System.Windows.Forms.GroupBox
        Friend WithEvents ipnlInspectionAddress As BriroZo.Controls.AlsazoPanel
        Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
        Friend WithEvents AlsazoPanel2 As BriroZo.Controls.AlsazoPanel
        Friend WithEvents tabCoverPicture As System.Windows.Forms.TabPage
        Friend WithEvents DateRangeEditor1 As DorraNex.Common.Controls.DateRangeEditor
        Friend WithEvents btnCancel As System.Windows.Forms.Button
        Friend WithEvents lblLastAccessed As System.Windows.Forms.Label
        Friend WithEvents lblBasedOnLibrary As System.Windows.Forms.Label
        Friend WithEvents dreInspection As DorraNex.Common.Controls.DateRangeEditor
        Friend WithEvents tabClientInformation As System.Windows.Forms.TabPage
        Friend WithEvents AlsazoPanel5 As BriroZo.Controls.AlsazoPanel
        Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
        Friend WithEvents AlsazoPanel6 As BriroZo.Controls.AlsazoPanel
        Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
        Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
        Friend WithEvents Button2 As System.Windows.Forms.Button
        Friend WithEvents Label11 As System.Windows.Forms.Label
        Friend WithEvents AlsazoPanel8 As BriroZo.Controls.AlsazoPanel
        Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
        Friend WithEvents tbTotalFees As System.Windows.Forms.TextBox
        Friend WithEvents addrSite As DorraNex.Common.Controls.AddressEditor
        Friend WithEvents hbtnSave As BriroZo.Controls.HotButton
        Friend WithEvents tabInspectionNotes As System.Windows.Forms.TabPage
        Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
        Friend WithEvents Label8 As System.Windows.Forms.Label
        Friend WithEvents AlsazoPanel1 As BriroZo.Controls.AlsazoPanel
        Friend WithEvents tbOthersPresent As System.Windows.Forms.TextBox
        Friend WithEvents clbexPresentAtInspection As BriroZo.Controls.CheckedListBoxEx
        Friend WithEvents Button5 As System.Windows.Forms.Button
        Friend WithEvents grpCoverPicture As System.Windows.Forms.GroupBox
        Friend WithEvents ceditClient As DorraNex.Commercial.Controls.ContactEditor
        Friend WithEvents picselCoverPicture As BriroZo.Controls.PictureSelector
        Friend WithEvents lcFeeTax As DorraNex.Common.Controls.LookupCombo
        Friend WithEvents lcFeeAmount As DorraNex.Common.Controls.LookupCombo
        Friend WithEvents tabOtherContacts As System.Windows.Forms.TabPage
        Friend WithEvents ceditOther1 As DorraNex.Commercial.Controls.ContactEditor
        Friend WithEvents AlsazoPanel4 As BriroZo.Controls.AlsazoPanel
        Friend WithEvents ceditRepresentedBy As DorraNex.Commercial.Controls.ContactEditor
        Friend WithEvents ceditOther2 As DorraNex.Commercial.Controls.ContactEditor
        Friend WithEvents AlsazoPanel3 As BriroZo.Controls.AlsazoPanel
        Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
        Friend WithEvents AlsazoPanel7 As BriroZo.Controls.AlsazoPanel
        Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
        Friend WithEvents tbComment As System.Windows.Forms.TextBox
        Friend WithEvents ertbInspectionNotes As BriroZo.Controls.EnhancedRichTextBox

        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.tabsetMain = New System.Windows.Forms.TabControl
            Me.tabInspectionInformation = New System.Windows.Forms.TabPage
            Me.AlsazoPanel7 = New BriroZo.Controls.AlsazoPanel
            Me.GroupBox4 = New System.Windows.Forms.GroupBox
            Me.tbComment = New System.Windows.Forms.TextBox
            Me.AlsazoPanel1 = New BriroZo.Controls.AlsazoPanel
            Me.GroupBox8 = New System.Windows.Forms.GroupBox
            Me.dreInspection = New DorraNex.Common.Controls.DateRangeEditor
            Me.AlsazoPanel2 = New BriroZo.Controls.AlsazoPanel
            Me.GroupBox7 = New System.Windows.Forms.GroupBox
            Me.Button4 = New System.Windows.Forms.Button
            Me.Button2 = New System.Windows.Forms.Button
            Me.Label10 = New System.Windows.Forms.Label
            Me.tbTotalFees = New System.Windows.Forms.TextBox
            Me.lcFeeTax = New DorraNex.Common.Controls.LookupCombo
            Me.lcFeeAmount = New DorraNex.Common.Controls.LookupCombo
            Me.Label25 = New System.Windows.Forms.Label
            Me.Label24 = New System.Windows.Forms.Label
            Me.Label23 = New System.Windows.Forms.Label
            Me.Label11 = New System.Windows.Forms.Label
            Me.ipnlInspectionName = New BriroZo.Controls.AlsazoPanel
            Me.grpInspectionName = New System.Windows.Forms.GroupBox
            Me.lblLastAccessed = New System.Windows.Forms.Label
            Me.lblBasedOnLibrary = New System.Windows.Forms.Label
            Me.tbInspectionName = New System.Windows.Forms.TextBox
            Me.ipnlInspectionAddress = New BriroZo.Controls.AlsazoPanel
            Me.GroupBox2 = New System.Windows.Forms.GroupBox
            Me.addrSite = New DorraNex.Common.Controls.AddressEditor
            Me.AlsazoPanel8 = New BriroZo.Controls.AlsazoPanel
            Me.GroupBox11 = New System.Windows.Forms.GroupBox
            Me.tbOthersPresent = New System.Windows.Forms.TextBox
            Me.Label8 = New System.Windows.Forms.Label
            Me.clbexPresentAtInspection = New BriroZo.Controls.CheckedListBoxEx
            Me.tabClientInformation = New System.Windows.Forms.TabPage
            Me.AlsazoPanel6 = New BriroZo.Controls.AlsazoPanel
            Me.GroupBox9 = New System.Windows.Forms.GroupBox
            Me.ceditRepresentedBy = New DorraNex.Commercial.Controls.ContactEditor
            Me.AlsazoPanel5 = New BriroZo.Controls.AlsazoPanel
            Me.GroupBox3 = New System.Windows.Forms.GroupBox
            Me.ceditClient = New DorraNex.Commercial.Controls.ContactEditor
            Me.tabOtherContacts = New System.Windows.Forms.TabPage
            Me.AlsazoPanel4 = New BriroZo.Controls.AlsazoPanel
            Me.GroupBox10 = New System.Windows.Forms.GroupBox
            Me.ceditOther2 = New DorraNex.Commercial.Controls.ContactEditor
            Me.AlsazoPanel3 = New BriroZo.Controls.AlsazoPanel
            Me.GroupBox1 = New System.Windows.Forms.GroupBox
            Me.ceditOther1 = New DorraNex.Commercial.Controls.ContactEditor
            Me.btn_RI_ReferralMarketing = New System.Windows.Forms.Button
            Me.tabCoverPicture = New System.Windows.Forms.TabPage
            Me.grpCoverPicture = New System.Windows.Forms.GroupBox
            Me.picselCoverPicture = New BriroZo.Controls.PictureSelector
            Me.tabInspectionNotes = New System.Windows.Forms.TabPage
            Me.GroupBox12 = New System.Windows.Forms.GroupBox
            Me.ertbInspectionNotes = New BriroZo.Controls.EnhancedRichTextBox
            Me.btnCancel = New System.Windows.Forms.Button
            Me.Button5 = New System.Windows.Forms.Button
            Me.hbtnSave = New BriroZo.Controls.HotButton
            Me.tabsetMain.SuspendLayout()
            Me.tabInspectionInformation.SuspendLayout()
            Me.AlsazoPanel7.SuspendLayout()
            Me.GroupBox4.SuspendLayout()
            Me.AlsazoPanel1.SuspendLayout()
            Me.GroupBox8.SuspendLayout()
            Me.AlsazoPanel2.SuspendLayout()
            Me.GroupBox7.SuspendLayout()
            Me.ipnlInspectionName.SuspendLayout()
            Me.grpInspectionName.SuspendLayout()
            Me.ipnlInspectionAddress.SuspendLayout()
            Me.GroupBox2.SuspendLayout()
            Me.AlsazoPanel8.SuspendLayout()
            Me.GroupBox11.SuspendLayout()
            Me.tabClientInformation.SuspendLayout()
            Me.AlsazoPanel6.SuspendLayout()
            Me.GroupBox9.SuspendLayout()
            Me.AlsazoPanel5.SuspendLayout()
            Me.GroupBox3.SuspendLayout()
            Me.tabOtherContacts.SuspendLayout()
            Me.AlsazoPanel4.SuspendLayout()
            Me.GroupBox10.SuspendLayout()
            Me.AlsazoPanel3.SuspendLayout()
            Me.GroupBox1.SuspendLayout()
            Me.tabCoverPicture.SuspendLayout()
            Me.grpCoverPicture.SuspendLayout()
            Me.tabInspectionNotes.SuspendLayout()
            Me.GroupBox12.SuspendLayout()
            Me.SuspendLayout()
            '
            'tabsetMain
            '
            Me.tabsetMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.tabsetMain.Controls.Add(Me.tabInspectionInformation)
            Me.tabsetMain.Controls.Add(Me.tabClientInformation)
            Me.tabsetMain.Controls.Add(Me.tabOtherContacts)
            Me.tabsetMain.Controls.Add(Me.tabCoverPicture)
            Me.tabsetMain.Controls.Add(Me.tabInspectionNotes)
            Me.tabsetMain.Location = New System.Drawing.Point(8, 8)
            Me.tabsetMain.Name = "tabsetMain"
            Me.tabsetMain.SelectedIndex = 0
            Me.tabsetMain.Size = New System.Drawing.Size(564, 525)
            Me.tabsetMain.TabIndex = 0
            '
            'tabInspectionInformation
            '
            Me.tabInspectionInformation.BackColor = System.Drawing.SystemColors.Control
            Me.tabInspectionInformation.Controls.Add(Me.AlsazoPanel7)
            Me.tabInspectionInformation.Controls.Add(Me.AlsazoPanel1)
            Me.tabInspectionInformation.Controls.Add(Me.AlsazoPanel2)
            Me.tabInspectionInformation.Controls.Add(Me.ipnlInspectionName)
            Me.tabInspectionInformation.Controls.Add(Me.ipnlInspectionAddress)
            Me.tabInspectionInformation.Controls.Add(Me.AlsazoPanel8)
            Me.tabInspectionInformation.Location = New System.Drawing.Point(4, 22)
            Me.tabInspectionInformation.Name = "tabInspectionInformation"
            Me.tabInspectionInformation.Size = New System.Drawing.Size(556, 499)
            Me.tabInspectionInformation.TabIndex = 0
            Me.tabInspectionInformation.Text = "Inspection Information"
            '
            'AlsazoPanel7
            '
            Me.AlsazoPanel7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.AlsazoPanel7.Controls.Add(Me.GroupBox4)
            Me.AlsazoPanel7.DockPadding.All = 8
            Me.AlsazoPanel7.InnerBorderInsetSize = 8
            Me.AlsazoPanel7.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.None
            Me.AlsazoPanel7.Location = New System.Drawing.Point(5, 430)
            Me.AlsazoPanel7.Name = "AlsazoPanel7"
            Me.AlsazoPanel7.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Etched
            Me.AlsazoPanel7.Size = New System.Drawing.Size(545, 62)
            Me.AlsazoPanel7.TabIndex = 8
            '
            'GroupBox4
            '
            Me.GroupBox4.Controls.Add(Me.tbComment)
            Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
            Me.GroupBox4.ForeColor = System.Drawing.Color.MediumBlue
            Me.GroupBox4.Location = New System.Drawing.Point(8, 8)
            Me.GroupBox4.Name = "GroupBox4"
            Me.GroupBox4.Size = New System.Drawing.Size(529, 46)
            Me.GroupBox4.TabIndex = 0
            Me.GroupBox4.TabStop = False
            Me.GroupBox4.Text = "Comment (Appears in the inspection list)"
            '
            'tbComment
            '
            Me.tbComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.tbComment.Location = New System.Drawing.Point(8, 16)
            Me.tbComment.Name = "tbComment"
            Me.tbComment.Size = New System.Drawing.Size(512, 20)
            Me.tbComment.TabIndex = 0
            Me.tbComment.Text = ""
            '
            'AlsazoPanel1
            '
            Me.AlsazoPanel1.Controls.Add(Me.GroupBox8)
            Me.AlsazoPanel1.DockPadding.All = 8
            Me.AlsazoPanel1.InnerBorderInsetSize = 8
            Me.AlsazoPanel1.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.None
            Me.AlsazoPanel1.Location = New System.Drawing.Point(5, 265)
            Me.AlsazoPanel1.Name = "AlsazoPanel1"
            Me.AlsazoPanel1.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Etched
            Me.AlsazoPanel1.Size = New System.Drawing.Size(305, 160)
            Me.AlsazoPanel1.TabIndex = 7
            '
            'GroupBox8
            '
            Me.GroupBox8.Controls.Add(Me.dreInspection)
            Me.GroupBox8.Dock = System.Windows.Forms.DockStyle.Fill
            Me.GroupBox8.ForeColor = System.Drawing.Color.MediumBlue
            Me.GroupBox8.Location = New System.Drawing.Point(8, 8)
            Me.GroupBox8.Name = "GroupBox8"
            Me.GroupBox8.Size = New System.Drawing.Size(289, 144)
            Me.GroupBox8.TabIndex = 2
            Me.GroupBox8.TabStop = False
            Me.GroupBox8.Text = "Inspection Scheduling Information"
            '
            'dreInspection
            '
            Me.dreInspection.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.dreInspection.ForeColor = System.Drawing.SystemColors.ControlText
            Me.dreInspection.Location = New System.Drawing.Point(10, 14)
            Me.dreInspection.Name = "dreInspection"
            Me.dreInspection.Size = New System.Drawing.Size(271, 121)
            Me.dreInspection.TabIndex = 0
            '
            'AlsazoPanel2
            '
            Me.AlsazoPanel2.Controls.Add(Me.GroupBox7)
            Me.AlsazoPanel2.DockPadding.All = 16
            Me.AlsazoPanel2.InnerBorderInsetSize = 8
            Me.AlsazoPanel2.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.None
            Me.AlsazoPanel2.Location = New System.Drawing.Point(315, 265)
            Me.AlsazoPanel2.Name = "AlsazoPanel2"
            Me.AlsazoPanel2.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Etched
            Me.AlsazoPanel2.Size = New System.Drawing.Size(235, 160)
            Me.AlsazoPanel2.TabIndex = 4
            '
            'GroupBox7
            '
            Me.GroupBox7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.GroupBox7.Controls.Add(Me.Button4)
            Me.GroupBox7.Controls.Add(Me.Button2)
            Me.GroupBox7.Controls.Add(Me.Label10)
            Me.GroupBox7.Controls.Add(Me.tbTotalFees)
            Me.GroupBox7.Controls.Add(Me.lcFeeTax)
            Me.GroupBox7.Controls.Add(Me.lcFeeAmount)
            Me.GroupBox7.Controls.Add(Me.Label25)
            Me.GroupBox7.Controls.Add(Me.Label24)
            Me.GroupBox7.Controls.Add(Me.Label23)
            Me.GroupBox7.Controls.Add(Me.Label11)
            Me.GroupBox7.ForeColor = System.Drawing.Color.MediumBlue
            Me.GroupBox7.Location = New System.Drawing.Point(10, 7)
            Me.GroupBox7.Name = "GroupBox7"
            Me.GroupBox7.Size = New System.Drawing.Size(215, 145)
            Me.GroupBox7.TabIndex = 0
            Me.GroupBox7.TabStop = False
            Me.GroupBox7.Text = "Inspection Fees"
            '
            'Button4
            '
            Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.Button4.Enabled = False
            Me.Button4.ForeColor = System.Drawing.SystemColors.ControlText
            Me.Button4.Location = New System.Drawing.Point(26, 114)
            Me.Button4.Name = "Button4"
            Me.Button4.Size = New System.Drawing.Size(80, 22)
            Me.Button4.TabIndex = 11
            Me.Button4.Text = "Create/Edit"
            Me.Button4.Visible = False
            '
            'Button2
            '
            Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.Button2.Enabled = False
            Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
            Me.Button2.Location = New System.Drawing.Point(112, 114)
            Me.Button2.Name = "Button2"
            Me.Button2.Size = New System.Drawing.Size(80, 22)
            Me.Button2.TabIndex = 10
            Me.Button2.Text = "Remove"
            Me.Button2.Visible = False
            '
            'Label10
            '
            Me.Label10.AutoSize = True
            Me.Label10.BackColor = System.Drawing.Color.FromArgb(0, 0, 0, 0)
            Me.Label10.Location = New System.Drawing.Point(10, 94)
            Me.Label10.Name = "Label10"
            Me.Label10.Size = New System.Drawing.Size(43, 16)
            Me.Label10.TabIndex = 12
            Me.Label10.Text = "Invoice:"
            Me.Label10.Visible = False
            '
            'tbTotalFees
            '
            Me.tbTotalFees.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.tbTotalFees.Location = New System.Drawing.Point(77, 72)
            Me.tbTotalFees.Name = "tbTotalFees"
            Me.tbTotalFees.ReadOnly = True
            Me.tbTotalFees.Size = New System.Drawing.Size(127, 20)
            Me.tbTotalFees.TabIndex = 8
            Me.tbTotalFees.Text = ""
            '
            'lcFeeTax
            '
            Me.lcFeeTax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.lcFeeTax.Location = New System.Drawing.Point(77, 46)
            Me.lcFeeTax.LookupList = Nothing
            Me.lcFeeTax.Name = "lcFeeTax"
            Me.lcFeeTax.Size = New System.Drawing.Size(127, 21)
            Me.lcFeeTax.TabIndex = 3
            '
            'lcFeeAmount
            '
            Me.lcFeeAmount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.lcFeeAmount.Location = New System.Drawing.Point(77, 20)
            Me.lcFeeAmount.LookupList = Nothing
            Me.lcFeeAmount.Name = "lcFeeAmount"
            Me.lcFeeAmount.Size = New System.Drawing.Size(127, 21)
            Me.lcFeeAmount.TabIndex = 1
            '
            'Label25
            '
            Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label25.ForeColor = System.Drawing.Color.Black
            Me.Label25.Location = New System.Drawing.Point(29, 73)
            Me.Label25.Name = "Label25"
            Me.Label25.Size = New System.Drawing.Size(46, 20)
            Me.Label25.TabIndex = 4
            Me.Label25.Text = "Total:"
            Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'Label24
            '
            Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label24.ForeColor = System.Drawing.Color.Black
            Me.Label24.Location = New System.Drawing.Point(29, 46)
            Me.Label24.Name = "Label24"
            Me.Label24.Size = New System.Drawing.Size(46, 20)
            Me.Label24.TabIndex = 2
            Me.Label24.Text = "% Tax:"
            Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'Label23
            '
            Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label23.ForeColor = System.Drawing.Color.Black
            Me.Label23.Location = New System.Drawing.Point(29, 19)
            Me.Label23.Name = "Label23"
            Me.Label23.Size = New System.Drawing.Size(46, 21)
            Me.Label23.TabIndex = 0
            Me.Label23.Text = "Amount:"
            Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.Label23.UseMnemonic = False
            '
            'Label11
            '
            Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            Me.Label11.Location = New System.Drawing.Point(55, 101)
            Me.Label11.Name = "Label11"
            Me.Label11.Size = New System.Drawing.Size(149, 3)
            Me.Label11.TabIndex = 3
            Me.Label11.Visible = False
            '
            'ipnlInspectionName
            '
            Me.ipnlInspectionName.Controls.Add(Me.grpInspectionName)
            Me.ipnlInspectionName.DockPadding.All = 8
            Me.ipnlInspectionName.InnerBorderInsetSize = 8
            Me.ipnlInspectionName.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.None
            Me.ipnlInspectionName.Location = New System.Drawing.Point(5, 5)
            Me.ipnlInspectionName.Name = "ipnlInspectionName"
            Me.ipnlInspectionName.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Etched
            Me.ipnlInspectionName.Size = New System.Drawing.Size(305, 100)
            Me.ipnlInspectionName.TabIndex = 0
            '
            'grpInspectionName
            '
            Me.grpInspectionName.Controls.Add(Me.lblLastAccessed)
            Me.grpInspectionName.Controls.Add(Me.lblBasedOnLibrary)
            Me.grpInspectionName.Controls.Add(Me.tbInspectionName)
            Me.grpInspectionName.Dock = System.Windows.Forms.DockStyle.Fill
            Me.grpInspectionName.ForeColor = System.Drawing.Color.Blue
            Me.grpInspectionName.Location = New System.Drawing.Point(8, 8)
            Me.grpInspectionName.Name = "grpInspectionName"
            Me.grpInspectionName.Size = New System.Drawing.Size(289, 84)
            Me.grpInspectionName.TabIndex = 0
            Me.grpInspectionName.TabStop = False
            Me.grpInspectionName.Text = "Inspection Name:"
            '
            'lblLastAccessed
            '
            Me.lblLastAccessed.AutoSize = True
            Me.lblLastAccessed.ForeColor = System.Drawing.SystemColors.ControlText
            Me.lblLastAccessed.Location = New System.Drawing.Point(8, 62)
            Me.lblLastAccessed.Name = "lblLastAccessed"
            Me.lblLastAccessed.Size = New System.Drawing.Size(98, 16)
            Me.lblLastAccessed.TabIndex = 2
            Me.lblLastAccessed.Text = "Last Accessed: {0}"
            '
            'lblBasedOnLibrary
            '
            Me.lblBasedOnLibrary.AutoSize = True
            Me.lblBasedOnLibrary.ForeColor = System.Drawing.SystemColors.ControlText
            Me.lblBasedOnLibrary.Location = New System.Drawing.Point(8, 46)
            Me.lblBasedOnLibrary.Name = "lblBasedOnLibrary"
            Me.lblBasedOnLibrary.Size = New System.Drawing.Size(110, 16)
            Me.lblBasedOnLibrary.TabIndex = 1
            Me.lblBasedOnLibrary.Text = "Based on Library: {0}"
            '
            'tbInspectionName
            '
            Me.tbInspectionName.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.tbInspectionName.Location = New System.Drawing.Point(10, 20)
            Me.tbInspectionName.Name = "tbInspectionName"
            Me.tbInspectionName.Size = New System.Drawing.Size(270, 20)
            Me.tbInspectionName.TabIndex = 0
            Me.tbInspectionName.TabStop = False
            Me.tbInspectionName.Text = ""
            '
            'ipnlInspectionAddress
            '
            Me.ipnlInspectionAddress.Controls.Add(Me.GroupBox2)
            Me.ipnlInspectionAddress.DockPadding.All = 8
            Me.ipnlInspectionAddress.InnerBorderInsetSize = 8
            Me.ipnlInspectionAddress.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.None
            Me.ipnlInspectionAddress.Location = New System.Drawing.Point(5, 110)
            Me.ipnlInspectionAddress.Name = "ipnlInspectionAddress"
            Me.ipnlInspectionAddress.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Etched
            Me.ipnlInspectionAddress.Size = New System.Drawing.Size(305, 150)
            Me.ipnlInspectionAddress.TabIndex = 2
            '
            'GroupBox2
            '
            Me.GroupBox2.Controls.Add(Me.addrSite)
            Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
            Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
            Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
            Me.GroupBox2.Name = "GroupBox2"
            Me.GroupBox2.Size = New System.Drawing.Size(289, 134)
            Me.GroupBox2.TabIndex = 0
            Me.GroupBox2.TabStop = False
            Me.GroupBox2.Text = "Site Address:"
            '
            'addrSite
            '
            Me.addrSite.City = ""
            Me.addrSite.Dock = System.Windows.Forms.DockStyle.Fill
            Me.addrSite.DockPadding.All = 4
            Me.addrSite.Location = New System.Drawing.Point(3, 16)
            Me.addrSite.Name = "addrSite"
            Me.addrSite.Size = New System.Drawing.Size(283, 115)
            Me.addrSite.State = ""
            Me.addrSite.StreetAddress = ""
            Me.addrSite.TabIndex = 0
            Me.addrSite.ZipCode = ""
            '
            'AlsazoPanel8
            '
            Me.AlsazoPanel8.Controls.Add(Me.GroupBox11)
            Me.AlsazoPanel8.DockPadding.All = 8
            Me.AlsazoPanel8.InnerBorderInsetSize = 8
            Me.AlsazoPanel8.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.None
            Me.AlsazoPanel8.Location = New System.Drawing.Point(315, 5)
            Me.AlsazoPanel8.Name = "AlsazoPanel8"
            Me.AlsazoPanel8.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Etched
            Me.AlsazoPanel8.Size = New System.Drawing.Size(235, 255)
            Me.AlsazoPanel8.TabIndex = 6
            '
            'GroupBox11
            '
            Me.GroupBox11.Controls.Add(Me.tbOthersPresent)
            Me.GroupBox11.Controls.Add(Me.Label8)
            Me.GroupBox11.Controls.Add(Me.clbexPresentAtInspection)
            Me.GroupBox11.Dock = System.Windows.Forms.DockStyle.Fill
            Me.GroupBox11.ForeColor = System.Drawing.Color.MediumBlue
            Me.GroupBox11.Location = New System.Drawing.Point(8, 8)
            Me.GroupBox11.Name = "GroupBox11"
            Me.GroupBox11.Size = New System.Drawing.Size(219, 239)
            Me.GroupBox11.TabIndex = 0
            Me.GroupBox11.TabStop = False
            Me.GroupBox11.Text = "Present at Time of Inspection:"
            '
            'tbOthersPresent
            '
            Me.tbOthersPresent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.tbOthersPresent.Location = New System.Drawing.Point(8, 152)
            Me.tbOthersPresent.Multiline = True
            Me.tbOthersPresent.Name = "tbOthersPresent"
            Me.tbOthersPresent.Size = New System.Drawing.Size(200, 72)
            Me.tbOthersPresent.TabIndex = 2
            Me.tbOthersPresent.Text = ""
            '
            'Label8
            '
            Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label8.ForeColor = System.Drawing.Color.Black
            Me.Label8.Location = New System.Drawing.Point(8, 136)
            Me.Label8.Name = "Label8"
            Me.Label8.Size = New System.Drawing.Size(200, 16)
            Me.Label8.TabIndex = 3
            Me.Label8.Text = "Other (Enter one per line below):"
            Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.Label8.UseMnemonic = False
            '
            'clbexPresentAtInspection
            '
            Me.clbexPresentAtInspection.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.clbexPresentAtInspection.BackColor = System.Drawing.SystemColors.Window
            Me.clbexPresentAtInspection.IntegralHeight = False
            Me.clbexPresentAtInspection.Items.AddRange(New Object() {""})
            Me.clbexPresentAtInspection.Location = New System.Drawing.Point(8, 19)
            Me.clbexPresentAtInspection.Name = "clbexPresentAtInspection"
            Me.clbexPresentAtInspection.Size = New System.Drawing.Size(200, 109)
            Me.clbexPresentAtInspection.TabIndex = 0
            '
            'tabClientInformation
            '
            Me.tabClientInformation.Controls.Add(Me.AlsazoPanel6)
            Me.tabClientInformation.Controls.Add(Me.AlsazoPanel5)
            Me.tabClientInformation.Location = New System.Drawing.Point(4, 22)
            Me.tabClientInformation.Name = "tabClientInformation"
            Me.tabClientInformation.Size = New System.Drawing.Size(556, 499)
            Me.tabClientInformation.TabIndex = 4
            Me.tabClientInformation.Text = "Client Information"
            '
            'AlsazoPanel6
            '
            Me.AlsazoPanel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.AlsazoPanel6.Controls.Add(Me.GroupBox9)
            Me.AlsazoPanel6.DockPadding.All = 8
            Me.AlsazoPanel6.InnerBorderInsetSize = 8
            Me.AlsazoPanel6.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.None
            Me.AlsazoPanel6.Location = New System.Drawing.Point(281, 5)
            Me.AlsazoPanel6.Name = "AlsazoPanel6"
            Me.AlsazoPanel6.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Etched
            Me.AlsazoPanel6.Size = New System.Drawing.Size(270, 488)
            Me.AlsazoPanel6.TabIndex = 3
            '
            'GroupBox9
            '
            Me.GroupBox9.Controls.Add(Me.ceditRepresentedBy)
            Me.GroupBox9.Dock = System.Windows.Forms.DockStyle.Fill
            Me.GroupBox9.ForeColor = System.Drawing.Color.MediumBlue
            Me.GroupBox9.Location = New System.Drawing.Point(8, 8)
            Me.GroupBox9.Name = "GroupBox9"
            Me.GroupBox9.Size = New System.Drawing.Size(254, 472)
            Me.GroupBox9.TabIndex = 0
            Me.GroupBox9.TabStop = False
            Me.GroupBox9.Text = "Represented By:"
            '
            'ceditRepresentedBy
            '
            Me.ceditRepresentedBy.Contact = Nothing
            Me.ceditRepresentedBy.ContactList = Nothing
            Me.ceditRepresentedBy.ContactType = 2
            Me.ceditRepresentedBy.Dock = System.Windows.Forms.DockStyle.Fill
            Me.ceditRepresentedBy.ForeColor = System.Drawing.SystemColors.ControlText
            Me.ceditRepresentedBy.Location = New System.Drawing.Point(3, 16)
            Me.ceditRepresentedBy.Name = "ceditRepresentedBy"
            Me.ceditRepresentedBy.Size = New System.Drawing.Size(248, 453)
            Me.ceditRepresentedBy.TabIndex = 0
            '
            'AlsazoPanel5
            '
            Me.AlsazoPanel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.AlsazoPanel5.Controls.Add(Me.GroupBox3)
            Me.AlsazoPanel5.DockPadding.All = 8
            Me.AlsazoPanel5.InnerBorderInsetSize = 8
            Me.AlsazoPanel5.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.None
            Me.AlsazoPanel5.Location = New System.Drawing.Point(5, 5)
            Me.AlsazoPanel5.Name = "AlsazoPanel5"
            Me.AlsazoPanel5.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Etched
            Me.AlsazoPanel5.Size = New System.Drawing.Size(270, 488)
            Me.AlsazoPanel5.TabIndex = 2
            '
            'GroupBox3
            '
            Me.GroupBox3.Controls.Add(Me.ceditClient)
            Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
            Me.GroupBox3.ForeColor = System.Drawing.Color.MediumBlue
            Me.GroupBox3.Location = New System.Drawing.Point(8, 8)
            Me.GroupBox3.Name = "GroupBox3"
            Me.GroupBox3.Size = New System.Drawing.Size(254, 472)
            Me.GroupBox3.TabIndex = 0
            Me.GroupBox3.TabStop = False
            Me.GroupBox3.Text = "Client Information:"
            '
            'ceditClient
            '
            Me.ceditClient.Contact = Nothing
            Me.ceditClient.ContactList = Nothing
            Me.ceditClient.ContactType = 1
            Me.ceditClient.Dock = System.Windows.Forms.DockStyle.Fill
            Me.ceditClient.ForeColor = System.Drawing.Color.Black
            Me.ceditClient.Location = New System.Drawing.Point(3, 16)
            Me.ceditClient.Name = "ceditClient"
            Me.ceditClient.Size = New System.Drawing.Size(248, 453)
            Me.ceditClient.TabIndex = 0
            '
            'tabOtherContacts
            '
            Me.tabOtherContacts.Controls.Add(Me.AlsazoPanel4)
            Me.tabOtherContacts.Controls.Add(Me.AlsazoPanel3)
            Me.tabOtherContacts.Controls.Add(Me.btn_RI_ReferralMarketing)
            Me.tabOtherContacts.DockPadding.All = 6
            Me.tabOtherContacts.Location = New System.Drawing.Point(4, 22)
            Me.tabOtherContacts.Name = "tabOtherContacts"
            Me.tabOtherContacts.Size = New System.Drawing.Size(556, 499)
            Me.tabOtherContacts.TabIndex = 1
            Me.tabOtherContacts.Text = "Other Contacts"
            '
            'AlsazoPanel4
            '
            Me.AlsazoPanel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.AlsazoPanel4.Controls.Add(Me.GroupBox10)
            Me.AlsazoPanel4.DockPadding.All = 8
            Me.AlsazoPanel4.InnerBorderInsetSize = 8
            Me.AlsazoPanel4.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.None
            Me.AlsazoPanel4.Location = New System.Drawing.Point(281, 5)
            Me.AlsazoPanel4.Name = "AlsazoPanel4"
            Me.AlsazoPanel4.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Etched
            Me.AlsazoPanel4.Size = New System.Drawing.Size(270, 488)
            Me.AlsazoPanel4.TabIndex = 5
            '
            'GroupBox10
            '
            Me.GroupBox10.Controls.Add(Me.ceditOther2)
            Me.GroupBox10.Dock = System.Windows.Forms.DockStyle.Fill
            Me.GroupBox10.ForeColor = System.Drawing.Color.MediumBlue
            Me.GroupBox10.Location = New System.Drawing.Point(8, 8)
            Me.GroupBox10.Name = "GroupBox10"
            Me.GroupBox10.Size = New System.Drawing.Size(254, 472)
            Me.GroupBox10.TabIndex = 0
            Me.GroupBox10.TabStop = False
            Me.GroupBox10.Text = "Other Contact 2:"
            '
            'ceditOther2
            '
            Me.ceditOther2.Contact = Nothing
            Me.ceditOther2.ContactList = Nothing
            Me.ceditOther2.ContactType = 4
            Me.ceditOther2.Dock = System.Windows.Forms.DockStyle.Fill
            Me.ceditOther2.ForeColor = System.Drawing.SystemColors.ControlText
            Me.ceditOther2.Location = New System.Drawing.Point(3, 16)
            Me.ceditOther2.Name = "ceditOther2"
            Me.ceditOther2.Size = New System.Drawing.Size(248, 453)
            Me.ceditOther2.TabIndex = 1
            '
            'AlsazoPanel3
            '
            Me.AlsazoPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.AlsazoPanel3.Controls.Add(Me.GroupBox1)
            Me.AlsazoPanel3.DockPadding.All = 8
            Me.AlsazoPanel3.InnerBorderInsetSize = 8
            Me.AlsazoPanel3.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.None
            Me.AlsazoPanel3.Location = New System.Drawing.Point(5, 5)
            Me.AlsazoPanel3.Name = "AlsazoPanel3"
            Me.AlsazoPanel3.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Etched
            Me.AlsazoPanel3.Size = New System.Drawing.Size(270, 488)
            Me.AlsazoPanel3.TabIndex = 4
            '
            'GroupBox1
            '
            Me.GroupBox1.Controls.Add(Me.ceditOther1)
            Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.GroupBox1.ForeColor = System.Drawing.Color.MediumBlue
            Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
            Me.GroupBox1.Name = "GroupBox1"
            Me.GroupBox1.Size = New System.Drawing.Size(254, 472)
            Me.GroupBox1.TabIndex = 0
            Me.GroupBox1.TabStop = False
            Me.GroupBox1.Text = "Other Contact 1:"
            '
            'ceditOther1
            '
            Me.ceditOther1.Contact = Nothing
            Me.ceditOther1.ContactList = Nothing
            Me.ceditOther1.ContactType = 3
            Me.ceditOther1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.ceditOther1.ForeColor = System.Drawing.SystemColors.ControlText
            Me.ceditOther1.Location = New System.Drawing.Point(3, 16)
            Me.ceditOther1.Name = "ceditOther1"
            Me.ceditOther1.Size = New System.Drawing.Size(248, 453)
            Me.ceditOther1.TabIndex = 1
            '
            'btn_RI_ReferralMarketing
            '
            Me.btn_RI_ReferralMarketing.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.btn_RI_ReferralMarketing.Location = New System.Drawing.Point(8, 576)
            Me.btn_RI_ReferralMarketing.Name = "btn_RI_ReferralMarketing"
            Me.btn_RI_ReferralMarketing.Size = New System.Drawing.Size(128, 23)
            Me.btn_RI_ReferralMarketing.TabIndex = 3
            Me.btn_RI_ReferralMarketing.Text = "Referral Marketing"
            '
            'tabCoverPicture
            '
            Me.tabCoverPicture.Controls.Add(Me.grpCoverPicture)
            Me.tabCoverPicture.Location = New System.Drawing.Point(4, 22)
            Me.tabCoverPicture.Name = "tabCoverPicture"
            Me.tabCoverPicture.Size = New System.Drawing.Size(556, 499)
            Me.tabCoverPicture.TabIndex = 2
            Me.tabCoverPicture.Text = "Cover Picture"
            '
            'grpCoverPicture
            '
            Me.grpCoverPicture.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.grpCoverPicture.Controls.Add(Me.picselCoverPicture)
            Me.grpCoverPicture.ForeColor = System.Drawing.Color.Blue
            Me.grpCoverPicture.Location = New System.Drawing.Point(8, 4)
            Me.grpCoverPicture.Name = "grpCoverPicture"
            Me.grpCoverPicture.Size = New System.Drawing.Size(542, 489)
            Me.grpCoverPicture.TabIndex = 3
            Me.grpCoverPicture.TabStop = False
            Me.grpCoverPicture.Text = "Cover Picture:"
            '
            'picselCoverPicture
            '
            Me.picselCoverPicture.BackColor = System.Drawing.SystemColors.Control
            Me.picselCoverPicture.Dock = System.Windows.Forms.DockStyle.Fill
            Me.picselCoverPicture.DockPadding.Bottom = 5
            Me.picselCoverPicture.DockPadding.Left = 5
            Me.picselCoverPicture.DockPadding.Right = 5
            Me.picselCoverPicture.DockPadding.Top = 3
            Me.picselCoverPicture.ForeColor = System.Drawing.SystemColors.ControlText
            Me.picselCoverPicture.ImageBackColor = System.Drawing.SystemColors.ControlLight
            Me.picselCoverPicture.Location = New System.Drawing.Point(3, 16)
            Me.picselCoverPicture.Name = "picselCoverPicture"
            Me.picselCoverPicture.NoImageTextColor = System.Drawing.SystemColors.ControlDark
            Me.picselCoverPicture.Size = New System.Drawing.Size(536, 470)
            Me.picselCoverPicture.TabIndex = 1
            '
            'tabInspectionNotes
            '
            Me.tabInspectionNotes.Controls.Add(Me.GroupBox12)
            Me.tabInspectionNotes.Location = New System.Drawing.Point(4, 22)
            Me.tabInspectionNotes.Name = "tabInspectionNotes"
            Me.tabInspectionNotes.Size = New System.Drawing.Size(556, 499)
            Me.tabInspectionNotes.TabIndex = 5
            Me.tabInspectionNotes.Text = "Inspection Notes"
            '
            'GroupBox12
            '
            Me.GroupBox12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.GroupBox12.Controls.Add(Me.ertbInspectionNotes)
            Me.GroupBox12.ForeColor = System.Drawing.Color.MediumBlue
            Me.GroupBox12.Location = New System.Drawing.Point(8, 4)
            Me.GroupBox12.Name = "GroupBox12"
            Me.GroupBox12.Size = New System.Drawing.Size(542, 489)
            Me.GroupBox12.TabIndex = 2
            Me.GroupBox12.TabStop = False
            Me.GroupBox12.Text = "Inspection Notes:"
            '
            'ertbInspectionNotes
            '
            Me.ertbInspectionNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.ertbInspectionNotes.Location = New System.Drawing.Point(8, 17)
            Me.ertbInspectionNotes.Name = "ertbInspectionNotes"
            Me.ertbInspectionNotes.Size = New System.Drawing.Size(526, 463)
            Me.ertbInspectionNotes.TabIndex = 0
            '
            'btnCancel
            '
            Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.btnCancel.Location = New System.Drawing.Point(492, 538)
            Me.btnCancel.Name = "btnCancel"
            Me.btnCancel.Size = New System.Drawing.Size(80, 24)
            Me.btnCancel.TabIndex = 2
            Me.btnCancel.Text = "Cancel"
            '
            'Button5
            '
            Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.Button5.Enabled = False
            Me.Button5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Button5.ForeColor = System.Drawing.SystemColors.ControlText
            Me.Button5.Location = New System.Drawing.Point(8, 538)
            Me.Button5.Name = "Button5"
            Me.Button5.Size = New System.Drawing.Size(168, 24)
            Me.Button5.TabIndex = 1
            Me.Button5.Text = "Add Inspection to Calendar"
            Me.Button5.Visible = False
            '
            'hbtnSave
            '
            Me.hbtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.hbtnSave.BackColor = System.Drawing.Color.Red
            Me.hbtnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.hbtnSave.ForeColor = System.Drawing.Color.White
            Me.hbtnSave.Location = New System.Drawing.Point(405, 538)
            Me.hbtnSave.Name = "hbtnSave"
            Me.hbtnSave.Size = New System.Drawing.Size(80, 24)
            Me.hbtnSave.TabIndex = 3
            Me.hbtnSave.Text = "Save"
            '
            'InspectionGeneralInfoDialog
            '
            Me.AcceptButton = Me.hbtnSave
            Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
            Me.CancelButton = Me.btnCancel
            Me.ClientSize = New System.Drawing.Size(578, 568)
            Me.ControlBox = False
            Me.Controls.Add(Me.hbtnSave)
            Me.Controls.Add(Me.btnCancel)
            Me.Controls.Add(Me.tabsetMain)
            Me.Controls.Add(Me.Button5)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "InspectionGeneralInfoDialog"
            Me.ShowInTaskbar = False
            Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = " General Information"
            Me.tabsetMain.ResumeLayout(False)
            Me.tabInspectionInformation.ResumeLayout(False)
            Me.AlsazoPanel7.ResumeLayout(False)
            Me.GroupBox4.ResumeLayout(False)
            Me.AlsazoPanel1.ResumeLayout(False)
            Me.GroupBox8.ResumeLayout(False)
            Me.AlsazoPanel2.ResumeLayout(False)
            Me.GroupBox7.ResumeLayout(False)
            Me.ipnlInspectionName.ResumeLayout(False)
            Me.grpInspectionName.ResumeLayout(False)
            Me.ipnlInspectionAddress.ResumeLayout(False)
            Me.GroupBox2.ResumeLayout(False)
            Me.AlsazoPanel8.ResumeLayout(False)
            Me.GroupBox11.ResumeLayout(False)
            Me.tabClientInformation.ResumeLayout(False)
            Me.AlsazoPanel6.ResumeLayout(False)
            Me.GroupBox9.ResumeLayout(False)
            Me.AlsazoPanel5.ResumeLayout(False)
            Me.GroupBox3.ResumeLayout(False)
            Me.tabOtherContacts.ResumeLayout(False)
            Me.AlsazoPanel4.ResumeLayout(False)
            Me.GroupBox10.ResumeLayout(False)
            Me.AlsazoPanel3.ResumeLayout(False)
            Me.GroupBox1.ResumeLayout(False)
            Me.tabCoverPicture.ResumeLayout(False)
            Me.grpCoverPicture.ResumeLayout(False)
            Me.tabInspectionNotes.ResumeLayout(False)
            Me.GroupBox12.ResumeLayout(False)
            Me.ResumeLayout(False)

        End Sub
#End Region

    End Class
End Namespace
