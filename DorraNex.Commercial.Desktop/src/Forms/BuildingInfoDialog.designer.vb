#Region "Namespace Imports"

Imports DorraNex.Common
Imports DorraNex.Common.Controls
Imports DorraNex.Common.Objects

Imports DorraNex.Commercial
Imports DorraNex.Commercial.Controls
Imports DorraNex.Commercial.Objects

Imports BriroZo
Imports BriroZo.Controls
Imports BriroZo.Win32API

#End Region ' Namespace Imports

Namespace Forms

Partial Public Class BuildingInfoDialog
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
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
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ertbNotes As BriroZo.Controls.EnhancedRichTextBox
    Friend WithEvents picselBuildingPicture As BriroZo.Controls.PictureSelector
    Friend WithEvents grpBuildingPicture As System.Windows.Forms.GroupBox
    Friend WithEvents tabNotes As System.Windows.Forms.TabPage
    Friend WithEvents tabGeneralInformation As System.Windows.Forms.TabPage
    Friend WithEvents tabsetMain As System.Windows.Forms.TabControl
    Friend WithEvents lcTemp As DorraNex.Common.Controls.LookupCombo
    Friend WithEvents lcHumidity As DorraNex.Common.Controls.LookupCombo
    Friend WithEvents lcWeatherConditions As DorraNex.Common.Controls.LookupCombo
    Friend WithEvents lcBuildingStyle As DorraNex.Common.Controls.LookupCombo
    Friend WithEvents lcApproxYearBuilt As DorraNex.Common.Controls.LookupCombo
    Friend WithEvents lcApproxArea As DorraNex.Common.Controls.LookupCombo
    Friend WithEvents clbexInspectors As BriroZo.Controls.CheckedListBoxEx
    Friend WithEvents hbtnSave As BriroZo.Controls.HotButton
    Friend WithEvents AlsazoPanel7 As BriroZo.Controls.AlsazoPanel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents AlsazoPanel1 As BriroZo.Controls.AlsazoPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbBuildingName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents tabPicture As System.Windows.Forms.TabPage
    Friend WithEvents btnCopyAddressFromGI As System.Windows.Forms.Button
    Friend WithEvents AlsazoPanel2 As BriroZo.Controls.AlsazoPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents AlsazoPanel3 As BriroZo.Controls.AlsazoPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents AlsazoPanel4 As BriroZo.Controls.AlsazoPanel
    Friend WithEvents lcStructureOrientation As DorraNex.Common.Controls.LookupCombo
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents addrBuilding As DorraNex.Common.Controls.AddressEditor
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents lcFloors As DorraNex.Common.Controls.LookupCombo
    Friend WithEvents lcConstructionType As DorraNex.Common.Controls.LookupCombo
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.clbexInspectors = New BriroZo.Controls.CheckedListBoxEx
        Me.btnCopyAddressFromGI = New System.Windows.Forms.Button
        Me.tbBuildingName = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lcApproxArea = New DorraNex.Common.Controls.LookupCombo
        Me.lcApproxYearBuilt = New DorraNex.Common.Controls.LookupCombo
        Me.lcConstructionType = New DorraNex.Common.Controls.LookupCombo
        Me.lcStructureOrientation = New DorraNex.Common.Controls.LookupCombo
        Me.lcBuildingStyle = New DorraNex.Common.Controls.LookupCombo
        Me.lcFloors = New DorraNex.Common.Controls.LookupCombo
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ertbNotes = New BriroZo.Controls.EnhancedRichTextBox
        Me.AlsazoPanel1 = New BriroZo.Controls.AlsazoPanel
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.addrBuilding = New DorraNex.Common.Controls.AddressEditor
        Me.AlsazoPanel2 = New BriroZo.Controls.AlsazoPanel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.AlsazoPanel3 = New BriroZo.Controls.AlsazoPanel
        Me.AlsazoPanel4 = New BriroZo.Controls.AlsazoPanel
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.tabsetMain = New System.Windows.Forms.TabControl
        Me.tabGeneralInformation = New System.Windows.Forms.TabPage
        Me.AlsazoPanel7 = New BriroZo.Controls.AlsazoPanel
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.lcHumidity = New DorraNex.Common.Controls.LookupCombo
        Me.lcTemp = New DorraNex.Common.Controls.LookupCombo
        Me.lcWeatherConditions = New DorraNex.Common.Controls.LookupCombo
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.tabPicture = New System.Windows.Forms.TabPage
        Me.grpBuildingPicture = New System.Windows.Forms.GroupBox
        Me.picselBuildingPicture = New BriroZo.Controls.PictureSelector
        Me.tabNotes = New System.Windows.Forms.TabPage
        Me.hbtnSave = New BriroZo.Controls.HotButton
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.AlsazoPanel1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.AlsazoPanel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.AlsazoPanel3.SuspendLayout()
        Me.AlsazoPanel4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tabsetMain.SuspendLayout()
        Me.tabGeneralInformation.SuspendLayout()
        Me.AlsazoPanel7.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.tabPicture.SuspendLayout()
        Me.grpBuildingPicture.SuspendLayout()
        Me.tabNotes.SuspendLayout()
        Me.SuspendLayout()
        '
        'clbexInspectors
        '
        Me.clbexInspectors.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.clbexInspectors.BackColor = System.Drawing.SystemColors.Window
        Me.clbexInspectors.IntegralHeight = False
        Me.clbexInspectors.Items.AddRange(New Object() {"Inspector 'A'", "Inspector 'B'", "Inspector 'C'", "Inspector 'D'"})
        Me.clbexInspectors.Location = New System.Drawing.Point(9, 18)
        Me.clbexInspectors.Name = "clbexInspectors"
        Me.clbexInspectors.Size = New System.Drawing.Size(173, 222)
        Me.clbexInspectors.TabIndex = 0
        '
        'btnCopyAddressFromGI
        '
        Me.btnCopyAddressFromGI.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnCopyAddressFromGI.ForeColor = System.Drawing.Color.Black
        Me.btnCopyAddressFromGI.Location = New System.Drawing.Point(105, 146)
        Me.btnCopyAddressFromGI.Name = "btnCopyAddressFromGI"
        Me.btnCopyAddressFromGI.Size = New System.Drawing.Size(190, 24)
        Me.btnCopyAddressFromGI.TabIndex = 1
        Me.btnCopyAddressFromGI.Text = "Copy from General Information"
        '
        'tbBuildingName
        '
        Me.tbBuildingName.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.tbBuildingName.Location = New System.Drawing.Point(9, 20)
        Me.tbBuildingName.Name = "tbBuildingName"
        Me.tbBuildingName.Size = New System.Drawing.Size(285, 20)
        Me.tbBuildingName.TabIndex = 0
        Me.tbBuildingName.TabStop = False
        Me.tbBuildingName.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lcApproxArea)
        Me.GroupBox2.Controls.Add(Me.lcApproxYearBuilt)
        Me.GroupBox2.Controls.Add(Me.lcConstructionType)
        Me.GroupBox2.Controls.Add(Me.lcStructureOrientation)
        Me.GroupBox2.Controls.Add(Me.lcBuildingStyle)
        Me.GroupBox2.Controls.Add(Me.lcFloors)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(304, 142)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Structure Description"
        '
        'lcApproxArea
        '
        Me.lcApproxArea.Location = New System.Drawing.Point(155, 112)
        Me.lcApproxArea.LookupList = Nothing
        Me.lcApproxArea.Name = "lcApproxArea"
        Me.lcApproxArea.Size = New System.Drawing.Size(140, 21)
        Me.lcApproxArea.TabIndex = 11
        '
        'lcApproxYearBuilt
        '
        Me.lcApproxYearBuilt.Location = New System.Drawing.Point(9, 112)
        Me.lcApproxYearBuilt.LookupList = Nothing
        Me.lcApproxYearBuilt.Name = "lcApproxYearBuilt"
        Me.lcApproxYearBuilt.Size = New System.Drawing.Size(140, 21)
        Me.lcApproxYearBuilt.TabIndex = 9
        '
        'lcConstructionType
        '
        Me.lcConstructionType.Location = New System.Drawing.Point(155, 72)
        Me.lcConstructionType.LookupList = Nothing
        Me.lcConstructionType.Name = "lcConstructionType"
        Me.lcConstructionType.Size = New System.Drawing.Size(140, 21)
        Me.lcConstructionType.TabIndex = 7
        '
        'lcStructureOrientation
        '
        Me.lcStructureOrientation.Location = New System.Drawing.Point(9, 72)
        Me.lcStructureOrientation.LookupList = Nothing
        Me.lcStructureOrientation.Name = "lcStructureOrientation"
        Me.lcStructureOrientation.Size = New System.Drawing.Size(140, 21)
        Me.lcStructureOrientation.TabIndex = 5
        '
        'lcBuildingStyle
        '
        Me.lcBuildingStyle.Location = New System.Drawing.Point(155, 32)
        Me.lcBuildingStyle.LookupList = Nothing
        Me.lcBuildingStyle.Name = "lcBuildingStyle"
        Me.lcBuildingStyle.Size = New System.Drawing.Size(140, 21)
        Me.lcBuildingStyle.TabIndex = 3
        '
        'lcFloors
        '
        Me.lcFloors.Location = New System.Drawing.Point(9, 32)
        Me.lcFloors.LookupList = Nothing
        Me.lcFloors.Name = "lcFloors"
        Me.lcFloors.Size = New System.Drawing.Size(140, 21)
        Me.lcFloors.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(155, 96)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(128, 16)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Approximate Area:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(8, 96)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(128, 16)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Approximate Year Built"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(155, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 16)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Construction Type:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(8, 56)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(128, 16)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Structure Orientation:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(155, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 16)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Building Style:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(8, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Number of Floors:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ertbNotes)
        Me.GroupBox3.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox3.Location = New System.Drawing.Point(7, 2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(536, 437)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "General Notes for this Building:"
        '
        'ertbNotes
        '
        Me.ertbNotes.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.ertbNotes.Location = New System.Drawing.Point(8, 17)
        Me.ertbNotes.Name = "ertbNotes"
        Me.ertbNotes.Size = New System.Drawing.Size(520, 413)
        Me.ertbNotes.TabIndex = 0
        '
        'AlsazoPanel1
        '
        Me.AlsazoPanel1.Controls.Add(Me.GroupBox6)
        Me.AlsazoPanel1.DockPadding.All = 8
        Me.AlsazoPanel1.InnerBorderInsetSize = 8
        Me.AlsazoPanel1.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.None
        Me.AlsazoPanel1.Location = New System.Drawing.Point(8, 78)
        Me.AlsazoPanel1.Name = "AlsazoPanel1"
        Me.AlsazoPanel1.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Flat
        Me.AlsazoPanel1.Size = New System.Drawing.Size(320, 195)
        Me.AlsazoPanel1.TabIndex = 1
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnCopyAddressFromGI)
        Me.GroupBox6.Controls.Add(Me.addrBuilding)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox6.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(304, 179)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Building Address:"
        '
        'addrBuilding
        '
        Me.addrBuilding.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.addrBuilding.City = ""
        Me.addrBuilding.Location = New System.Drawing.Point(5, 18)
        Me.addrBuilding.Name = "addrBuilding"
        Me.addrBuilding.Size = New System.Drawing.Size(291, 121)
        Me.addrBuilding.State = ""
        Me.addrBuilding.StreetAddress = ""
        Me.addrBuilding.TabIndex = 0
        Me.addrBuilding.ZipCode = ""
        '
        'AlsazoPanel2
        '
        Me.AlsazoPanel2.Controls.Add(Me.GroupBox1)
        Me.AlsazoPanel2.DockPadding.All = 8
        Me.AlsazoPanel2.InnerBorderInsetSize = 8
        Me.AlsazoPanel2.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.None
        Me.AlsazoPanel2.Location = New System.Drawing.Point(8, 8)
        Me.AlsazoPanel2.Name = "AlsazoPanel2"
        Me.AlsazoPanel2.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Flat
        Me.AlsazoPanel2.Size = New System.Drawing.Size(320, 65)
        Me.AlsazoPanel2.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbBuildingName)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(304, 49)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Building Name:"
        '
        'AlsazoPanel3
        '
        Me.AlsazoPanel3.Controls.Add(Me.GroupBox2)
        Me.AlsazoPanel3.DockPadding.All = 8
        Me.AlsazoPanel3.InnerBorderInsetSize = 8
        Me.AlsazoPanel3.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.None
        Me.AlsazoPanel3.Location = New System.Drawing.Point(8, 278)
        Me.AlsazoPanel3.Name = "AlsazoPanel3"
        Me.AlsazoPanel3.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Flat
        Me.AlsazoPanel3.Size = New System.Drawing.Size(320, 158)
        Me.AlsazoPanel3.TabIndex = 3
        '
        'AlsazoPanel4
        '
        Me.AlsazoPanel4.Controls.Add(Me.GroupBox5)
        Me.AlsazoPanel4.DockPadding.All = 8
        Me.AlsazoPanel4.InnerBorderInsetSize = 8
        Me.AlsazoPanel4.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.None
        Me.AlsazoPanel4.Location = New System.Drawing.Point(334, 8)
        Me.AlsazoPanel4.Name = "AlsazoPanel4"
        Me.AlsazoPanel4.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Flat
        Me.AlsazoPanel4.Size = New System.Drawing.Size(207, 265)
        Me.AlsazoPanel4.TabIndex = 2
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.clbexInspectors)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox5.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(191, 249)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Building Inspector(s):"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnCancel.Location = New System.Drawing.Point(480, 481)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'tabsetMain
        '
        Me.tabsetMain.Controls.Add(Me.tabGeneralInformation)
        Me.tabsetMain.Controls.Add(Me.tabPicture)
        Me.tabsetMain.Controls.Add(Me.tabNotes)
        Me.tabsetMain.Location = New System.Drawing.Point(5, 5)
        Me.tabsetMain.Name = "tabsetMain"
        Me.tabsetMain.SelectedIndex = 0
        Me.tabsetMain.Size = New System.Drawing.Size(555, 470)
        Me.tabsetMain.TabIndex = 0
        '
        'tabGeneralInformation
        '
        Me.tabGeneralInformation.Controls.Add(Me.AlsazoPanel7)
        Me.tabGeneralInformation.Controls.Add(Me.AlsazoPanel1)
        Me.tabGeneralInformation.Controls.Add(Me.AlsazoPanel2)
        Me.tabGeneralInformation.Controls.Add(Me.AlsazoPanel4)
        Me.tabGeneralInformation.Controls.Add(Me.AlsazoPanel3)
        Me.tabGeneralInformation.Location = New System.Drawing.Point(4, 22)
        Me.tabGeneralInformation.Name = "tabGeneralInformation"
        Me.tabGeneralInformation.Size = New System.Drawing.Size(547, 444)
        Me.tabGeneralInformation.TabIndex = 0
        Me.tabGeneralInformation.Text = "General Information"
        '
        'AlsazoPanel7
        '
        Me.AlsazoPanel7.Controls.Add(Me.GroupBox7)
        Me.AlsazoPanel7.DockPadding.All = 8
        Me.AlsazoPanel7.InnerBorderInsetSize = 8
        Me.AlsazoPanel7.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.None
        Me.AlsazoPanel7.Location = New System.Drawing.Point(334, 278)
        Me.AlsazoPanel7.Name = "AlsazoPanel7"
        Me.AlsazoPanel7.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Flat
        Me.AlsazoPanel7.Size = New System.Drawing.Size(207, 158)
        Me.AlsazoPanel7.TabIndex = 4
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.lcHumidity)
        Me.GroupBox7.Controls.Add(Me.lcTemp)
        Me.GroupBox7.Controls.Add(Me.lcWeatherConditions)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.Label5)
        Me.GroupBox7.Controls.Add(Me.Label7)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox7.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox7.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(191, 142)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Weather:"
        '
        'lcHumidity
        '
        Me.lcHumidity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcHumidity.Location = New System.Drawing.Point(9, 112)
        Me.lcHumidity.LookupList = Nothing
        Me.lcHumidity.Name = "lcHumidity"
        Me.lcHumidity.Size = New System.Drawing.Size(173, 21)
        Me.lcHumidity.TabIndex = 5
        '
        'lcTemp
        '
        Me.lcTemp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcTemp.Location = New System.Drawing.Point(9, 72)
        Me.lcTemp.LookupList = Nothing
        Me.lcTemp.Name = "lcTemp"
        Me.lcTemp.Size = New System.Drawing.Size(173, 21)
        Me.lcTemp.TabIndex = 3
        '
        'lcWeatherConditions
        '
        Me.lcWeatherConditions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcWeatherConditions.Location = New System.Drawing.Point(9, 32)
        Me.lcWeatherConditions.LookupList = Nothing
        Me.lcWeatherConditions.Name = "lcWeatherConditions"
        Me.lcWeatherConditions.Size = New System.Drawing.Size(173, 21)
        Me.lcWeatherConditions.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(162, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Humidity:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(8, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(162, 16)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Temperature:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(8, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(162, 16)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Conditions:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabPicture
        '
        Me.tabPicture.Controls.Add(Me.grpBuildingPicture)
        Me.tabPicture.Location = New System.Drawing.Point(4, 22)
        Me.tabPicture.Name = "tabPicture"
        Me.tabPicture.Size = New System.Drawing.Size(547, 444)
        Me.tabPicture.TabIndex = 1
        Me.tabPicture.Text = "Picture"
        '
        'grpBuildingPicture
        '
        Me.grpBuildingPicture.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.grpBuildingPicture.Controls.Add(Me.picselBuildingPicture)
        Me.grpBuildingPicture.ForeColor = System.Drawing.Color.MediumBlue
        Me.grpBuildingPicture.Location = New System.Drawing.Point(7, 2)
        Me.grpBuildingPicture.Name = "grpBuildingPicture"
        Me.grpBuildingPicture.Size = New System.Drawing.Size(536, 437)
        Me.grpBuildingPicture.TabIndex = 0
        Me.grpBuildingPicture.TabStop = False
        Me.grpBuildingPicture.Text = "Building Picture:"
        '
        'picselBuildingPicture
        '
        Me.picselBuildingPicture.BackColor = System.Drawing.SystemColors.Control
        Me.picselBuildingPicture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picselBuildingPicture.DockPadding.Bottom = 5
        Me.picselBuildingPicture.DockPadding.Left = 5
        Me.picselBuildingPicture.DockPadding.Right = 5
        Me.picselBuildingPicture.DockPadding.Top = 3
        Me.picselBuildingPicture.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picselBuildingPicture.ImageBackColor = System.Drawing.SystemColors.ControlLight
        Me.picselBuildingPicture.Location = New System.Drawing.Point(3, 16)
        Me.picselBuildingPicture.Name = "picselBuildingPicture"
        Me.picselBuildingPicture.NoImageTextColor = System.Drawing.SystemColors.ControlDark
        Me.picselBuildingPicture.Size = New System.Drawing.Size(530, 418)
        Me.picselBuildingPicture.TabIndex = 0
        '
        'tabNotes
        '
        Me.tabNotes.Controls.Add(Me.GroupBox3)
        Me.tabNotes.Location = New System.Drawing.Point(4, 22)
        Me.tabNotes.Name = "tabNotes"
        Me.tabNotes.Size = New System.Drawing.Size(547, 444)
        Me.tabNotes.TabIndex = 2
        Me.tabNotes.Text = "Notes"
        '
        'hbtnSave
        '
        Me.hbtnSave.BackColor = System.Drawing.Color.Red
        Me.hbtnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hbtnSave.ForeColor = System.Drawing.Color.White
        Me.hbtnSave.Location = New System.Drawing.Point(394, 481)
        Me.hbtnSave.Name = "hbtnSave"
        Me.hbtnSave.Size = New System.Drawing.Size(80, 24)
        Me.hbtnSave.TabIndex = 1
        Me.hbtnSave.Text = "Save"
        '
        'BuildingInfoDialog
        '
        Me.AcceptButton = Me.hbtnSave
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(567, 511)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabsetMain)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.hbtnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "BuildingInfoDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Building Information"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.AlsazoPanel1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.AlsazoPanel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.AlsazoPanel3.ResumeLayout(False)
        Me.AlsazoPanel4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.tabsetMain.ResumeLayout(False)
        Me.tabGeneralInformation.ResumeLayout(False)
        Me.AlsazoPanel7.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.tabPicture.ResumeLayout(False)
        Me.grpBuildingPicture.ResumeLayout(False)
        Me.tabNotes.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class

End Namespace
