Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InspectionInfoEditor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.tlpGenInfoA = New System.Windows.Forms.TableLayoutPanel
        Me.grpDistance = New System.Windows.Forms.GroupBox
        Me.dbDistance = New DorraNex.Common.Controls.DistanceBox
        Me.grpSchedule = New System.Windows.Forms.GroupBox
        Me.dtpScheduledFor = New System.Windows.Forms.DateTimePicker
        Me.grpInspectionName = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.lblDateCreated = New System.Windows.Forms.Label
        Me.tbInspectionName = New DorraNex.Common.Controls.SpellCheckTextBox
        Me.lblLibraryName = New System.Windows.Forms.Label
        Me.lblDateCreatedHeading = New System.Windows.Forms.Label
        Me.lblLibraryNameHeading = New System.Windows.Forms.Label
        Me.ipLibrary = New BriroZo.Controls.InfoProvider
        Me.lblLastAccessedHeading = New System.Windows.Forms.Label
        Me.lblLastAccessed = New System.Windows.Forms.Label
        Me.DoNotDelete_NeededForSpacing = New System.Windows.Forms.Label
        Me.grpInspectors = New System.Windows.Forms.GroupBox
        Me.plInspectors = New BriroZo.Controls.PresetList
        Me.grpAddress = New System.Windows.Forms.GroupBox
        Me.plPersonsPresent = New BriroZo.Controls.PresetList
        Me.grpInspectionAddress = New System.Windows.Forms.GroupBox
        Me.InspectionAddressEditor = New DorraNex.Common.Controls.AddressEditor
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.iceMain = New DorraNex.Common.Invoicing.Controls.InvoiceCostEditor
        Me.MainTabControl = New System.Windows.Forms.TabControl
        Me.tabGeneralInfo = New System.Windows.Forms.TabPage
        Me.tabBuildingInfo = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.gclMain = New DorraNex.Common.Controls.GeneralCommentsList
        Me.bieMain = New DorraNex.Residential.Controls.BuildingInfoEditor
        Me.tabContacts = New System.Windows.Forms.TabPage
        Me.cmgrMain = New DorraNex.Common.InspectionContactManager
        Me.tabCoverPicture = New System.Windows.Forms.TabPage
        Me.grpCoverPicture = New System.Windows.Forms.GroupBox
        Me.CoverPictureSelector = New BriroZo.Controls.ImageSelector
        Me.tabInspectionNotes = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ebNotes = New DorraNex.Common.Controls.EditBox
        Me.DirtyStateManager = New BriroZo.Components.DirtyStateManager
        Me.tlpGenInfoA.SuspendLayout()
        Me.grpDistance.SuspendLayout()
        Me.grpSchedule.SuspendLayout()
        Me.grpInspectionName.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.grpInspectors.SuspendLayout()
        Me.grpAddress.SuspendLayout()
        Me.grpInspectionAddress.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.MainTabControl.SuspendLayout()
        Me.tabGeneralInfo.SuspendLayout()
        Me.tabBuildingInfo.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tabContacts.SuspendLayout()
        Me.tabCoverPicture.SuspendLayout()
        Me.grpCoverPicture.SuspendLayout()
        Me.tabInspectionNotes.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpGenInfoA
        '
        Me.tlpGenInfoA.ColumnCount = 2
        Me.tlpGenInfoA.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpGenInfoA.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpGenInfoA.Controls.Add(Me.grpDistance, 0, 2)
        Me.tlpGenInfoA.Controls.Add(Me.grpSchedule, 0, 1)
        Me.tlpGenInfoA.Controls.Add(Me.grpInspectionName, 0, 0)
        Me.tlpGenInfoA.Controls.Add(Me.grpInspectors, 1, 1)
        Me.tlpGenInfoA.Controls.Add(Me.grpAddress, 1, 3)
        Me.tlpGenInfoA.Controls.Add(Me.grpInspectionAddress, 1, 0)
        Me.tlpGenInfoA.Controls.Add(Me.GroupBox3, 0, 3)
        Me.tlpGenInfoA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpGenInfoA.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tlpGenInfoA.Location = New System.Drawing.Point(8, 4)
        Me.tlpGenInfoA.Name = "tlpGenInfoA"
        Me.tlpGenInfoA.RowCount = 4
        Me.tlpGenInfoA.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpGenInfoA.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpGenInfoA.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpGenInfoA.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpGenInfoA.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpGenInfoA.Size = New System.Drawing.Size(695, 500)
        Me.tlpGenInfoA.TabIndex = 1
        '
        'grpDistance
        '
        Me.grpDistance.Controls.Add(Me.dbDistance)
        Me.grpDistance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpDistance.ForeColor = System.Drawing.Color.Blue
        Me.grpDistance.Location = New System.Drawing.Point(0, 225)
        Me.grpDistance.Margin = New System.Windows.Forms.Padding(0, 3, 5, 3)
        Me.grpDistance.Name = "grpDistance"
        Me.grpDistance.Padding = New System.Windows.Forms.Padding(12, 6, 12, 0)
        Me.grpDistance.Size = New System.Drawing.Size(342, 68)
        Me.grpDistance.TabIndex = 6
        Me.grpDistance.TabStop = False
        Me.grpDistance.Text = "Distance Traveled in Miles/Kilometers"
        '
        'dbDistance
        '
        Me.dbDistance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dbDistance.Distance = Nothing
        Me.dbDistance.Location = New System.Drawing.Point(12, 24)
        Me.dbDistance.Name = "dbDistance"
        Me.dbDistance.Size = New System.Drawing.Size(318, 20)
        Me.dbDistance.TabIndex = 0
        '
        'grpSchedule
        '
        Me.grpSchedule.Controls.Add(Me.dtpScheduledFor)
        Me.grpSchedule.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpSchedule.ForeColor = System.Drawing.Color.Blue
        Me.grpSchedule.Location = New System.Drawing.Point(0, 151)
        Me.grpSchedule.Margin = New System.Windows.Forms.Padding(0, 3, 5, 3)
        Me.grpSchedule.Name = "grpSchedule"
        Me.grpSchedule.Padding = New System.Windows.Forms.Padding(12, 6, 12, 0)
        Me.grpSchedule.Size = New System.Drawing.Size(342, 68)
        Me.grpSchedule.TabIndex = 5
        Me.grpSchedule.TabStop = False
        Me.grpSchedule.Text = "Inspection Scheduled for"
        '
        'dtpScheduledFor
        '
        Me.dtpScheduledFor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpScheduledFor.CustomFormat = "dddd, MMMM d, yyyy, h:mm ttt"
        Me.dtpScheduledFor.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpScheduledFor.Location = New System.Drawing.Point(15, 22)
        Me.dtpScheduledFor.Name = "dtpScheduledFor"
        Me.dtpScheduledFor.Size = New System.Drawing.Size(312, 20)
        Me.dtpScheduledFor.TabIndex = 0
        '
        'grpInspectionName
        '
        Me.grpInspectionName.Controls.Add(Me.TableLayoutPanel1)
        Me.grpInspectionName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpInspectionName.ForeColor = System.Drawing.Color.Blue
        Me.grpInspectionName.Location = New System.Drawing.Point(0, 0)
        Me.grpInspectionName.Margin = New System.Windows.Forms.Padding(0, 0, 5, 3)
        Me.grpInspectionName.Name = "grpInspectionName"
        Me.grpInspectionName.Padding = New System.Windows.Forms.Padding(12, 6, 12, 4)
        Me.grpInspectionName.Size = New System.Drawing.Size(342, 145)
        Me.grpInspectionName.TabIndex = 0
        Me.grpInspectionName.TabStop = False
        Me.grpInspectionName.Text = "Inspection Name"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.Controls.Add(Me.lblDateCreated, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.tbInspectionName, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblLibraryName, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblDateCreatedHeading, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblLibraryNameHeading, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ipLibrary, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblLastAccessedHeading, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblLastAccessed, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.DoNotDelete_NeededForSpacing, 2, 2)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 19)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(318, 114)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'lblDateCreated
        '
        Me.lblDateCreated.AutoSize = True
        Me.lblDateCreated.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDateCreated.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateCreated.Location = New System.Drawing.Point(92, 45)
        Me.lblDateCreated.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.lblDateCreated.Name = "lblDateCreated"
        Me.lblDateCreated.Size = New System.Drawing.Size(207, 13)
        Me.lblDateCreated.TabIndex = 5
        Me.lblDateCreated.Text = "[Date Created]"
        '
        'tbInspectionName
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.tbInspectionName, 3)
        Me.tbInspectionName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbInspectionName.Location = New System.Drawing.Point(0, 0)
        Me.tbInspectionName.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.tbInspectionName.Name = "tbInspectionName"
        Me.tbInspectionName.Size = New System.Drawing.Size(318, 20)
        Me.tbInspectionName.TabIndex = 0
        Me.tbInspectionName.UseSpellChecker = False
        '
        'lblLibraryName
        '
        Me.lblLibraryName.AutoSize = True
        Me.lblLibraryName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLibraryName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLibraryName.Location = New System.Drawing.Point(92, 26)
        Me.lblLibraryName.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.lblLibraryName.Name = "lblLibraryName"
        Me.lblLibraryName.Size = New System.Drawing.Size(207, 13)
        Me.lblLibraryName.TabIndex = 2
        Me.lblLibraryName.Text = "[Library]"
        '
        'lblDateCreatedHeading
        '
        Me.lblDateCreatedHeading.AutoSize = True
        Me.lblDateCreatedHeading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDateCreatedHeading.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateCreatedHeading.Location = New System.Drawing.Point(0, 45)
        Me.lblDateCreatedHeading.Margin = New System.Windows.Forms.Padding(0, 0, 3, 6)
        Me.lblDateCreatedHeading.Name = "lblDateCreatedHeading"
        Me.lblDateCreatedHeading.Size = New System.Drawing.Size(89, 13)
        Me.lblDateCreatedHeading.TabIndex = 4
        Me.lblDateCreatedHeading.Text = "Date Created:"
        Me.lblDateCreatedHeading.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLibraryNameHeading
        '
        Me.lblLibraryNameHeading.AutoSize = True
        Me.lblLibraryNameHeading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLibraryNameHeading.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLibraryNameHeading.Location = New System.Drawing.Point(0, 26)
        Me.lblLibraryNameHeading.Margin = New System.Windows.Forms.Padding(0, 0, 3, 6)
        Me.lblLibraryNameHeading.Name = "lblLibraryNameHeading"
        Me.lblLibraryNameHeading.Size = New System.Drawing.Size(89, 13)
        Me.lblLibraryNameHeading.TabIndex = 1
        Me.lblLibraryNameHeading.Text = "Based on Library:"
        Me.lblLibraryNameHeading.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ipLibrary
        '
        Me.ipLibrary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ipLibrary.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ipLibrary.Location = New System.Drawing.Point(302, 29)
        Me.ipLibrary.Message = "The library may have been archived or removed"
        Me.ipLibrary.Name = "ipLibrary"
        Me.ipLibrary.Size = New System.Drawing.Size(13, 13)
        Me.ipLibrary.TabIndex = 3
        Me.ipLibrary.TabStop = False
        Me.ipLibrary.Text = "Missing Library"
        Me.ipLibrary.Visible = False
        '
        'lblLastAccessedHeading
        '
        Me.lblLastAccessedHeading.AutoSize = True
        Me.lblLastAccessedHeading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLastAccessedHeading.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLastAccessedHeading.Location = New System.Drawing.Point(0, 64)
        Me.lblLastAccessedHeading.Margin = New System.Windows.Forms.Padding(0, 0, 3, 6)
        Me.lblLastAccessedHeading.Name = "lblLastAccessedHeading"
        Me.lblLastAccessedHeading.Size = New System.Drawing.Size(89, 13)
        Me.lblLastAccessedHeading.TabIndex = 6
        Me.lblLastAccessedHeading.Text = "Last Accessed:"
        Me.lblLastAccessedHeading.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLastAccessed
        '
        Me.lblLastAccessed.AutoSize = True
        Me.lblLastAccessed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLastAccessed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLastAccessed.Location = New System.Drawing.Point(92, 64)
        Me.lblLastAccessed.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.lblLastAccessed.Name = "lblLastAccessed"
        Me.lblLastAccessed.Size = New System.Drawing.Size(207, 13)
        Me.lblLastAccessed.TabIndex = 7
        Me.lblLastAccessed.Text = "[Last Accessed]"
        '
        'DoNotDelete_NeededForSpacing
        '
        Me.DoNotDelete_NeededForSpacing.BackColor = System.Drawing.Color.Transparent
        Me.DoNotDelete_NeededForSpacing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DoNotDelete_NeededForSpacing.Location = New System.Drawing.Point(299, 45)
        Me.DoNotDelete_NeededForSpacing.Margin = New System.Windows.Forms.Padding(0)
        Me.DoNotDelete_NeededForSpacing.Name = "DoNotDelete_NeededForSpacing"
        Me.DoNotDelete_NeededForSpacing.Size = New System.Drawing.Size(19, 19)
        Me.DoNotDelete_NeededForSpacing.TabIndex = 8
        Me.DoNotDelete_NeededForSpacing.Text = " "
        '
        'grpInspectors
        '
        Me.grpInspectors.Controls.Add(Me.plInspectors)
        Me.grpInspectors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpInspectors.ForeColor = System.Drawing.Color.Blue
        Me.grpInspectors.Location = New System.Drawing.Point(352, 151)
        Me.grpInspectors.Margin = New System.Windows.Forms.Padding(5, 3, 0, 3)
        Me.grpInspectors.Name = "grpInspectors"
        Me.grpInspectors.Padding = New System.Windows.Forms.Padding(12, 6, 12, 12)
        Me.tlpGenInfoA.SetRowSpan(Me.grpInspectors, 2)
        Me.grpInspectors.Size = New System.Drawing.Size(343, 142)
        Me.grpInspectors.TabIndex = 3
        Me.grpInspectors.TabStop = False
        Me.grpInspectors.Text = "Inspectors"
        '
        'plInspectors
        '
        Me.plInspectors.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.plInspectors.Location = New System.Drawing.Point(12, 19)
        Me.plInspectors.Margin = New System.Windows.Forms.Padding(0)
        Me.plInspectors.Name = "plInspectors"
        Me.plInspectors.NonPresetAction = BriroZo.Controls.PresetList.NonPresetActionEnum.AddToList
        Me.plInspectors.Size = New System.Drawing.Size(319, 111)
        Me.plInspectors.TabIndex = 0
        Me.plInspectors.TextboxCaption = "Other (one per line):"
        Me.plInspectors.TextboxHeight = 64
        '
        'grpAddress
        '
        Me.grpAddress.Controls.Add(Me.plPersonsPresent)
        Me.grpAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpAddress.ForeColor = System.Drawing.Color.Blue
        Me.grpAddress.Location = New System.Drawing.Point(352, 299)
        Me.grpAddress.Margin = New System.Windows.Forms.Padding(5, 3, 0, 0)
        Me.grpAddress.Name = "grpAddress"
        Me.grpAddress.Padding = New System.Windows.Forms.Padding(12, 6, 12, 12)
        Me.grpAddress.Size = New System.Drawing.Size(343, 201)
        Me.grpAddress.TabIndex = 4
        Me.grpAddress.TabStop = False
        Me.grpAddress.Text = "Present at Inspection"
        '
        'plPersonsPresent
        '
        Me.plPersonsPresent.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.plPersonsPresent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.plPersonsPresent.Location = New System.Drawing.Point(12, 19)
        Me.plPersonsPresent.Margin = New System.Windows.Forms.Padding(0)
        Me.plPersonsPresent.Name = "plPersonsPresent"
        Me.plPersonsPresent.Size = New System.Drawing.Size(319, 170)
        Me.plPersonsPresent.TabIndex = 0
        Me.plPersonsPresent.TextboxCaption = "Others Present (Enter one per line):"
        Me.plPersonsPresent.TextboxHeight = 64
        '
        'grpInspectionAddress
        '
        Me.grpInspectionAddress.Controls.Add(Me.InspectionAddressEditor)
        Me.grpInspectionAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpInspectionAddress.ForeColor = System.Drawing.Color.Blue
        Me.grpInspectionAddress.Location = New System.Drawing.Point(352, 0)
        Me.grpInspectionAddress.Margin = New System.Windows.Forms.Padding(5, 0, 0, 3)
        Me.grpInspectionAddress.Name = "grpInspectionAddress"
        Me.grpInspectionAddress.Size = New System.Drawing.Size(343, 145)
        Me.grpInspectionAddress.TabIndex = 1
        Me.grpInspectionAddress.TabStop = False
        Me.grpInspectionAddress.Text = "Inspection Address"
        '
        'InspectionAddressEditor
        '
        Me.InspectionAddressEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InspectionAddressEditor.CityLabel = "City:"
        Me.InspectionAddressEditor.DividerPos = 93.0!
        Me.InspectionAddressEditor.Location = New System.Drawing.Point(12, 19)
        Me.InspectionAddressEditor.Margin = New System.Windows.Forms.Padding(0)
        Me.InspectionAddressEditor.Name = "InspectionAddressEditor"
        Me.InspectionAddressEditor.Size = New System.Drawing.Size(319, 111)
        Me.InspectionAddressEditor.TabIndex = 0
        Me.InspectionAddressEditor.ZipLabel = "Zip / Postal Code:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.iceMain)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox3.Location = New System.Drawing.Point(0, 299)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(0, 3, 5, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(12, 6, 12, 6)
        Me.GroupBox3.Size = New System.Drawing.Size(342, 201)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Billing Information"
        '
        'iceMain
        '
        Me.iceMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.iceMain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.iceMain.Location = New System.Drawing.Point(12, 19)
        Me.iceMain.Margin = New System.Windows.Forms.Padding(0)
        Me.iceMain.Name = "iceMain"
        Me.iceMain.Size = New System.Drawing.Size(318, 176)
        Me.iceMain.TabIndex = 7
        '
        'MainTabControl
        '
        Me.MainTabControl.Controls.Add(Me.tabGeneralInfo)
        Me.MainTabControl.Controls.Add(Me.tabBuildingInfo)
        Me.MainTabControl.Controls.Add(Me.tabContacts)
        Me.MainTabControl.Controls.Add(Me.tabCoverPicture)
        Me.MainTabControl.Controls.Add(Me.tabInspectionNotes)
        Me.MainTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTabControl.Location = New System.Drawing.Point(0, 0)
        Me.MainTabControl.Margin = New System.Windows.Forms.Padding(0)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(719, 538)
        Me.MainTabControl.TabIndex = 2
        '
        'tabGeneralInfo
        '
        Me.tabGeneralInfo.Controls.Add(Me.tlpGenInfoA)
        Me.tabGeneralInfo.Location = New System.Drawing.Point(4, 22)
        Me.tabGeneralInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.tabGeneralInfo.Name = "tabGeneralInfo"
        Me.tabGeneralInfo.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.tabGeneralInfo.Size = New System.Drawing.Size(711, 512)
        Me.tabGeneralInfo.TabIndex = 0
        Me.tabGeneralInfo.Text = "General Information"
        Me.tabGeneralInfo.UseVisualStyleBackColor = True
        '
        'tabBuildingInfo
        '
        Me.tabBuildingInfo.Controls.Add(Me.TableLayoutPanel2)
        Me.tabBuildingInfo.Location = New System.Drawing.Point(4, 22)
        Me.tabBuildingInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.tabBuildingInfo.Name = "tabBuildingInfo"
        Me.tabBuildingInfo.Padding = New System.Windows.Forms.Padding(8)
        Me.tabBuildingInfo.Size = New System.Drawing.Size(711, 512)
        Me.tabBuildingInfo.TabIndex = 4
        Me.tabBuildingInfo.Text = "Building Information"
        Me.tabBuildingInfo.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox2, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.bieMain, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(8, 8)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(695, 496)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.gclMain)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(318, 0)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.GroupBox2.Size = New System.Drawing.Size(377, 496)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "General Property Conditions"
        '
        'gclMain
        '
        Me.gclMain.BackColor = System.Drawing.SystemColors.ControlDark
        Me.gclMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gclMain.Location = New System.Drawing.Point(8, 17)
        Me.gclMain.Name = "gclMain"
        Me.gclMain.Padding = New System.Windows.Forms.Padding(1)
        Me.gclMain.Size = New System.Drawing.Size(361, 471)
        Me.gclMain.TabIndex = 0
        '
        'bieMain
        '
        Me.bieMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bieMain.Location = New System.Drawing.Point(0, 0)
        Me.bieMain.Margin = New System.Windows.Forms.Padding(0)
        Me.bieMain.Name = "bieMain"
        Me.bieMain.Size = New System.Drawing.Size(315, 496)
        Me.bieMain.TabIndex = 0
        '
        'tabContacts
        '
        Me.tabContacts.Controls.Add(Me.cmgrMain)
        Me.tabContacts.Location = New System.Drawing.Point(4, 22)
        Me.tabContacts.Margin = New System.Windows.Forms.Padding(0)
        Me.tabContacts.Name = "tabContacts"
        Me.tabContacts.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.tabContacts.Size = New System.Drawing.Size(711, 512)
        Me.tabContacts.TabIndex = 2
        Me.tabContacts.Text = "Client/Other Contacts"
        Me.tabContacts.UseVisualStyleBackColor = True
        '
        'cmgrMain
        '
        Me.cmgrMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmgrMain.Location = New System.Drawing.Point(8, 4)
        Me.cmgrMain.Name = "cmgrMain"
        Me.cmgrMain.Size = New System.Drawing.Size(695, 500)
        Me.cmgrMain.TabIndex = 0
        '
        'tabCoverPicture
        '
        Me.tabCoverPicture.Controls.Add(Me.grpCoverPicture)
        Me.tabCoverPicture.Location = New System.Drawing.Point(4, 22)
        Me.tabCoverPicture.Name = "tabCoverPicture"
        Me.tabCoverPicture.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.tabCoverPicture.Size = New System.Drawing.Size(711, 512)
        Me.tabCoverPicture.TabIndex = 3
        Me.tabCoverPicture.Text = "Cover Picture"
        Me.tabCoverPicture.UseVisualStyleBackColor = True
        '
        'grpCoverPicture
        '
        Me.grpCoverPicture.Controls.Add(Me.CoverPictureSelector)
        Me.grpCoverPicture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpCoverPicture.Location = New System.Drawing.Point(8, 4)
        Me.grpCoverPicture.Name = "grpCoverPicture"
        Me.grpCoverPicture.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.grpCoverPicture.Size = New System.Drawing.Size(695, 500)
        Me.grpCoverPicture.TabIndex = 0
        Me.grpCoverPicture.TabStop = False
        Me.grpCoverPicture.Text = "Cover Picture"
        '
        'CoverPictureSelector
        '
        Me.CoverPictureSelector.BackColor = System.Drawing.Color.Transparent
        Me.CoverPictureSelector.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CoverPictureSelector.ImageFileName = Nothing
        Me.CoverPictureSelector.Location = New System.Drawing.Point(8, 17)
        Me.CoverPictureSelector.Name = "CoverPictureSelector"
        Me.CoverPictureSelector.Size = New System.Drawing.Size(679, 475)
        Me.CoverPictureSelector.TabIndex = 0
        '
        'tabInspectionNotes
        '
        Me.tabInspectionNotes.Controls.Add(Me.GroupBox1)
        Me.tabInspectionNotes.Location = New System.Drawing.Point(4, 22)
        Me.tabInspectionNotes.Name = "tabInspectionNotes"
        Me.tabInspectionNotes.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.tabInspectionNotes.Size = New System.Drawing.Size(711, 512)
        Me.tabInspectionNotes.TabIndex = 1
        Me.tabInspectionNotes.Text = "Notes"
        Me.tabInspectionNotes.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ebNotes)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(12, 6, 12, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(12, 6, 12, 12)
        Me.GroupBox1.Size = New System.Drawing.Size(695, 500)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Inspection Notes"
        '
        'ebNotes
        '
        Me.ebNotes.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ebNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ebNotes.DynamicMenuGroup = Nothing
        Me.ebNotes.Location = New System.Drawing.Point(12, 19)
        Me.ebNotes.Margin = New System.Windows.Forms.Padding(0)
        Me.ebNotes.Name = "ebNotes"
        Me.ebNotes.Padding = New System.Windows.Forms.Padding(1)
        Me.ebNotes.ShowHeader = False
        Me.ebNotes.Size = New System.Drawing.Size(671, 469)
        Me.ebNotes.TabIndex = 0
        Me.ebNotes.Text = "EditBox1"
        '
        'InspectionInfoEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MainTabControl)
        Me.Name = "InspectionInfoEditor"
        Me.Size = New System.Drawing.Size(719, 538)
        Me.tlpGenInfoA.ResumeLayout(False)
        Me.grpDistance.ResumeLayout(False)
        Me.grpSchedule.ResumeLayout(False)
        Me.grpInspectionName.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.grpInspectors.ResumeLayout(False)
        Me.grpAddress.ResumeLayout(False)
        Me.grpInspectionAddress.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.MainTabControl.ResumeLayout(False)
        Me.tabGeneralInfo.ResumeLayout(False)
        Me.tabBuildingInfo.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.tabContacts.ResumeLayout(False)
        Me.tabCoverPicture.ResumeLayout(False)
        Me.grpCoverPicture.ResumeLayout(False)
        Me.tabInspectionNotes.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpGenInfoA As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents grpInspectionName As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblDateCreated As System.Windows.Forms.Label
    Friend WithEvents tbInspectionName As DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents lblLibraryName As System.Windows.Forms.Label
    Friend WithEvents lblDateCreatedHeading As System.Windows.Forms.Label
    Friend WithEvents lblLibraryNameHeading As System.Windows.Forms.Label
    Friend WithEvents ipLibrary As BriroZo.Controls.InfoProvider
    Friend WithEvents lblLastAccessedHeading As System.Windows.Forms.Label
    Friend WithEvents lblLastAccessed As System.Windows.Forms.Label
    Friend WithEvents grpInspectors As System.Windows.Forms.GroupBox
    Friend WithEvents grpAddress As System.Windows.Forms.GroupBox
    Friend WithEvents grpInspectionAddress As System.Windows.Forms.GroupBox
    Friend WithEvents InspectionAddressEditor As DorraNex.Common.Controls.AddressEditor
    Friend WithEvents plPersonsPresent As BriroZo.Controls.PresetList
    Friend WithEvents plInspectors As BriroZo.Controls.PresetList
    Friend WithEvents MainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents tabGeneralInfo As System.Windows.Forms.TabPage
    Friend WithEvents DoNotDelete_NeededForSpacing As System.Windows.Forms.Label
    Friend WithEvents grpSchedule As System.Windows.Forms.GroupBox
    Friend WithEvents tabInspectionNotes As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ebNotes As DorraNex.Common.Controls.EditBox
    Friend WithEvents tabContacts As System.Windows.Forms.TabPage
    Public WithEvents DirtyStateManager As BriroZo.Components.DirtyStateManager
    Friend WithEvents tabCoverPicture As System.Windows.Forms.TabPage
    Friend WithEvents grpCoverPicture As System.Windows.Forms.GroupBox
    Friend WithEvents CoverPictureSelector As BriroZo.Controls.ImageSelector
    Friend WithEvents tabBuildingInfo As System.Windows.Forms.TabPage
    Friend WithEvents cmgrMain As DorraNex.Common.InspectionContactManager
    Friend WithEvents bieMain As DorraNex.Residential.Controls.BuildingInfoEditor
    Friend WithEvents grpDistance As System.Windows.Forms.GroupBox
    Friend WithEvents dbDistance As DorraNex.Common.Controls.DistanceBox
    Friend WithEvents dtpScheduledFor As System.Windows.Forms.DateTimePicker
    Friend WithEvents iceMain As DorraNex.Common.Invoicing.Controls.InvoiceCostEditor
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents gclMain As DorraNex.Common.Controls.GeneralCommentsList

End Class
End Namespace
