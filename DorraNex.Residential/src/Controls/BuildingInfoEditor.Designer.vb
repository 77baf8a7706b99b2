Imports DorraNex.Common.Controls

Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BuildingInfoEditor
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
        grpWeather = New System.Windows.Forms.GroupBox
        tlpWeather = New System.Windows.Forms.TableLayoutPanel
        lblClimate = New System.Windows.Forms.Label
        lcbClimate = New LookupCombo
        lblTemperature = New System.Windows.Forms.Label
        lcbTemperature = New LookupCombo
        lblHumidity = New System.Windows.Forms.Label
        lcbHumidity = New LookupCombo
        grpConstructionInfo = New System.Windows.Forms.GroupBox
        tlpConstruction = New System.Windows.Forms.TableLayoutPanel
        lblConstructionType = New System.Windows.Forms.Label
        lcbConstructionType = New LookupCombo
        lblApproxYearBuilt = New System.Windows.Forms.Label
        lcbApproxYearBuilt = New LookupCombo
        lblApproxArea = New System.Windows.Forms.Label
        lcbApproxArea = New LookupCombo
        grpStructureInfo = New System.Windows.Forms.GroupBox
        tlpStructure = New System.Windows.Forms.TableLayoutPanel
        lblBuildingStyle = New System.Windows.Forms.Label
        lcbBuildingStyle = New LookupCombo
        lblStories = New System.Windows.Forms.Label
        lcbStories = New LookupCombo
        lblOrientation = New System.Windows.Forms.Label
        lcbOrientation = New LookupCombo
        lblFurnished = New System.Windows.Forms.Label
        lcbFurnished = New LookupCombo
        lblFoundation = New System.Windows.Forms.Label
        lcbFoundation = New DorraNex.Common.Controls.LookupCombo
        DirtyStateManager = New BriroZo.Components.DirtyStateManager
        Me.grpWeather.SuspendLayout()
        Me.tlpWeather.SuspendLayout()
        Me.grpConstructionInfo.SuspendLayout()
        Me.tlpConstruction.SuspendLayout()
        Me.grpStructureInfo.SuspendLayout()
        Me.tlpStructure.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpWeather
        '
        Me.grpWeather.Controls.Add(Me.tlpWeather)
        Me.grpWeather.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpWeather.Location = New System.Drawing.Point(0, 273)
        Me.grpWeather.Margin = New System.Windows.Forms.Padding(0)
        Me.grpWeather.Name = "grpWeather"
        Me.grpWeather.Padding = New System.Windows.Forms.Padding(8)
        Me.grpWeather.Size = New System.Drawing.Size(297, 125)
        Me.grpWeather.TabIndex = 0
        Me.grpWeather.TabStop = False
        Me.grpWeather.Text = "Weather at time of inspection:"
        '
        'tlpWeather
        '
        Me.tlpWeather.ColumnCount = 3
        Me.tlpWeather.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpWeather.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.tlpWeather.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpWeather.Controls.Add(Me.lblClimate, 0, 0)
        Me.tlpWeather.Controls.Add(Me.lcbClimate, 0, 1)
        Me.tlpWeather.Controls.Add(Me.lblTemperature, 0, 2)
        Me.tlpWeather.Controls.Add(Me.lcbTemperature, 0, 3)
        Me.tlpWeather.Controls.Add(Me.lblHumidity, 2, 2)
        Me.tlpWeather.Controls.Add(Me.lcbHumidity, 2, 3)
        Me.tlpWeather.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpWeather.Location = New System.Drawing.Point(8, 21)
        Me.tlpWeather.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpWeather.Name = "tlpWeather"
        Me.tlpWeather.RowCount = 5
        Me.tlpWeather.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpWeather.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpWeather.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpWeather.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpWeather.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpWeather.Size = New System.Drawing.Size(281, 96)
        Me.tlpWeather.TabIndex = 0
        '
        'lblClimate
        '
        Me.lblClimate.AutoSize = True
        Me.tlpWeather.SetColumnSpan(Me.lblClimate, 3)
        Me.lblClimate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblClimate.Location = New System.Drawing.Point(0, 0)
        Me.lblClimate.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.lblClimate.Name = "lblClimate"
        Me.lblClimate.Size = New System.Drawing.Size(281, 13)
        Me.lblClimate.TabIndex = 0
        Me.lblClimate.Text = "Climate"
        Me.lblClimate.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lcbClimate
        '
        Me.tlpWeather.SetColumnSpan(Me.lcbClimate, 3)
        Me.lcbClimate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lcbClimate.Location = New System.Drawing.Point(0, 15)
        Me.lcbClimate.LookupCollectionKey = "Climate"
        Me.lcbClimate.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.lcbClimate.Name = "lcbClimate"
        Me.lcbClimate.Size = New System.Drawing.Size(281, 21)
        Me.lcbClimate.TabIndex = 6
        '
        'lblTemperature
        '
        Me.lblTemperature.AutoSize = True
        Me.lblTemperature.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTemperature.Location = New System.Drawing.Point(0, 42)
        Me.lblTemperature.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.lblTemperature.Name = "lblTemperature"
        Me.lblTemperature.Size = New System.Drawing.Size(136, 13)
        Me.lblTemperature.TabIndex = 2
        Me.lblTemperature.Text = "Temperature"
        Me.lblTemperature.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lcbTemperature
        '
        Me.lcbTemperature.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lcbTemperature.Location = New System.Drawing.Point(0, 57)
        Me.lcbTemperature.LookupCollectionKey = "Temp"
        Me.lcbTemperature.Margin = New System.Windows.Forms.Padding(0)
        Me.lcbTemperature.Name = "lcbTemperature"
        Me.lcbTemperature.Size = New System.Drawing.Size(136, 21)
        Me.lcbTemperature.TabIndex = 8
        '
        'lblHumidity
        '
        Me.lblHumidity.AutoSize = True
        Me.lblHumidity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHumidity.Location = New System.Drawing.Point(144, 42)
        Me.lblHumidity.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.lblHumidity.Name = "lblHumidity"
        Me.lblHumidity.Size = New System.Drawing.Size(137, 13)
        Me.lblHumidity.TabIndex = 1
        Me.lblHumidity.Text = "Humidity"
        Me.lblHumidity.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lcbHumidity
        '
        Me.lcbHumidity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lcbHumidity.Location = New System.Drawing.Point(144, 57)
        Me.lcbHumidity.LookupCollectionKey = "Humidity"
        Me.lcbHumidity.Margin = New System.Windows.Forms.Padding(0)
        Me.lcbHumidity.Name = "lcbHumidity"
        Me.lcbHumidity.Size = New System.Drawing.Size(137, 21)
        Me.lcbHumidity.TabIndex = 7
        '
        'grpConstructionInfo
        '
        Me.grpConstructionInfo.Controls.Add(Me.tlpConstruction)
        Me.grpConstructionInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpConstructionInfo.Location = New System.Drawing.Point(0, 0)
        Me.grpConstructionInfo.Margin = New System.Windows.Forms.Padding(6, 0, 0, 0)
        Me.grpConstructionInfo.Name = "grpConstructionInfo"
        Me.grpConstructionInfo.Padding = New System.Windows.Forms.Padding(8)
        Me.grpConstructionInfo.Size = New System.Drawing.Size(297, 111)
        Me.grpConstructionInfo.TabIndex = 1
        Me.grpConstructionInfo.TabStop = False
        Me.grpConstructionInfo.Text = "Construction Information:"
        '
        'tlpConstruction
        '
        Me.tlpConstruction.ColumnCount = 3
        Me.tlpConstruction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpConstruction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.tlpConstruction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpConstruction.Controls.Add(Me.lblConstructionType, 0, 0)
        Me.tlpConstruction.Controls.Add(Me.lcbConstructionType, 0, 1)
        Me.tlpConstruction.Controls.Add(Me.lblApproxYearBuilt, 0, 2)
        Me.tlpConstruction.Controls.Add(Me.lcbApproxYearBuilt, 0, 3)
        Me.tlpConstruction.Controls.Add(Me.lblApproxArea, 2, 2)
        Me.tlpConstruction.Controls.Add(Me.lcbApproxArea, 2, 3)
        Me.tlpConstruction.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpConstruction.Location = New System.Drawing.Point(8, 21)
        Me.tlpConstruction.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpConstruction.Name = "tlpConstruction"
        Me.tlpConstruction.RowCount = 5
        Me.tlpConstruction.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpConstruction.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpConstruction.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpConstruction.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpConstruction.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpConstruction.Size = New System.Drawing.Size(281, 82)
        Me.tlpConstruction.TabIndex = 0
        '
        'lblConstructionType
        '
        Me.lblConstructionType.AutoSize = True
        Me.tlpConstruction.SetColumnSpan(Me.lblConstructionType, 3)
        Me.lblConstructionType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblConstructionType.Location = New System.Drawing.Point(0, 0)
        Me.lblConstructionType.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.lblConstructionType.Name = "lblConstructionType"
        Me.lblConstructionType.Size = New System.Drawing.Size(281, 13)
        Me.lblConstructionType.TabIndex = 0
        Me.lblConstructionType.Text = "Construction type:"
        Me.lblConstructionType.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lcbConstructionType
        '
        Me.tlpConstruction.SetColumnSpan(Me.lcbConstructionType, 3)
        Me.lcbConstructionType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lcbConstructionType.Location = New System.Drawing.Point(0, 15)
        Me.lcbConstructionType.LookupCollectionKey = "ConstructionType"
        Me.lcbConstructionType.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.lcbConstructionType.Name = "lcbConstructionType"
        Me.lcbConstructionType.Size = New System.Drawing.Size(281, 21)
        Me.lcbConstructionType.TabIndex = 8
        '
        'lblApproxYearBuilt
        '
        Me.lblApproxYearBuilt.AutoSize = True
        Me.lblApproxYearBuilt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblApproxYearBuilt.Location = New System.Drawing.Point(0, 42)
        Me.lblApproxYearBuilt.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.lblApproxYearBuilt.Name = "lblApproxYearBuilt"
        Me.lblApproxYearBuilt.Size = New System.Drawing.Size(136, 13)
        Me.lblApproxYearBuilt.TabIndex = 2
        Me.lblApproxYearBuilt.Text = "Approx. year built:"
        Me.lblApproxYearBuilt.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lcbApproxYearBuilt
        '
        Me.lcbApproxYearBuilt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lcbApproxYearBuilt.Location = New System.Drawing.Point(0, 57)
        Me.lcbApproxYearBuilt.LookupCollectionKey = "ApproxYearBuilt"
        Me.lcbApproxYearBuilt.Margin = New System.Windows.Forms.Padding(0)
        Me.lcbApproxYearBuilt.Name = "lcbApproxYearBuilt"
        Me.lcbApproxYearBuilt.Size = New System.Drawing.Size(136, 21)
        Me.lcbApproxYearBuilt.TabIndex = 9
        '
        'lblApproxArea
        '
        Me.lblApproxArea.AutoSize = True
        Me.lblApproxArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblApproxArea.Location = New System.Drawing.Point(144, 42)
        Me.lblApproxArea.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.lblApproxArea.Name = "lblApproxArea"
        Me.lblApproxArea.Size = New System.Drawing.Size(137, 13)
        Me.lblApproxArea.TabIndex = 1
        Me.lblApproxArea.Text = "Approx area:"
        Me.lblApproxArea.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lcbApproxArea
        '
        Me.lcbApproxArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lcbApproxArea.Location = New System.Drawing.Point(150, 57)
        Me.lcbApproxArea.LookupCollectionKey = "ApproxArea"
        Me.lcbApproxArea.Margin = New System.Windows.Forms.Padding(6, 0, 0, 0)
        Me.lcbApproxArea.Name = "lcbApproxArea"
        Me.lcbApproxArea.Size = New System.Drawing.Size(131, 21)
        Me.lcbApproxArea.TabIndex = 10
        '
        'grpStructureInfo
        '
        Me.grpStructureInfo.Controls.Add(Me.tlpStructure)
        Me.grpStructureInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpStructureInfo.Location = New System.Drawing.Point(0, 111)
        Me.grpStructureInfo.Margin = New System.Windows.Forms.Padding(6, 0, 0, 0)
        Me.grpStructureInfo.Name = "grpStructureInfo"
        Me.grpStructureInfo.Padding = New System.Windows.Forms.Padding(8)
        Me.grpStructureInfo.Size = New System.Drawing.Size(297, 162)
        Me.grpStructureInfo.TabIndex = 2
        Me.grpStructureInfo.TabStop = False
        Me.grpStructureInfo.Text = "Structure Information:"
        '
        'tlpStructure
        '
        Me.tlpStructure.ColumnCount = 3
        Me.tlpStructure.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpStructure.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.tlpStructure.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpStructure.Controls.Add(Me.lblBuildingStyle, 0, 0)
        Me.tlpStructure.Controls.Add(Me.lcbBuildingStyle, 0, 1)
        Me.tlpStructure.Controls.Add(Me.lblStories, 0, 4)
        Me.tlpStructure.Controls.Add(Me.lcbStories, 0, 5)
        Me.tlpStructure.Controls.Add(Me.lblOrientation, 0, 2)
        Me.tlpStructure.Controls.Add(Me.lcbOrientation, 0, 3)
        Me.tlpStructure.Controls.Add(Me.lblFurnished, 2, 2)
        Me.tlpStructure.Controls.Add(Me.lcbFurnished, 2, 3)
        Me.tlpStructure.Controls.Add(Me.lblFoundation, 2, 4)
        Me.tlpStructure.Controls.Add(Me.lcbFoundation, 2, 5)
        Me.tlpStructure.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpStructure.Location = New System.Drawing.Point(8, 21)
        Me.tlpStructure.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpStructure.Name = "tlpStructure"
        Me.tlpStructure.RowCount = 7
        Me.tlpStructure.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpStructure.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpStructure.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpStructure.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpStructure.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpStructure.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpStructure.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpStructure.Size = New System.Drawing.Size(281, 133)
        Me.tlpStructure.TabIndex = 0
        '
        'lblBuildingStyle
        '
        Me.lblBuildingStyle.AutoSize = True
        Me.tlpStructure.SetColumnSpan(Me.lblBuildingStyle, 3)
        Me.lblBuildingStyle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBuildingStyle.Location = New System.Drawing.Point(0, 0)
        Me.lblBuildingStyle.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.lblBuildingStyle.Name = "lblBuildingStyle"
        Me.lblBuildingStyle.Size = New System.Drawing.Size(281, 13)
        Me.lblBuildingStyle.TabIndex = 3
        Me.lblBuildingStyle.Text = "Building Style:"
        Me.lblBuildingStyle.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lcbBuildingStyle
        '
        Me.tlpStructure.SetColumnSpan(Me.lcbBuildingStyle, 3)
        Me.lcbBuildingStyle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lcbBuildingStyle.Location = New System.Drawing.Point(0, 15)
        Me.lcbBuildingStyle.LookupCollectionKey = "BuildingStyle"
        Me.lcbBuildingStyle.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.lcbBuildingStyle.Name = "lcbBuildingStyle"
        Me.lcbBuildingStyle.Size = New System.Drawing.Size(281, 21)
        Me.lcbBuildingStyle.TabIndex = 11
        '
        'lblStories
        '
        Me.lblStories.AutoSize = True
        Me.lblStories.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStories.Location = New System.Drawing.Point(0, 84)
        Me.lblStories.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.lblStories.Name = "lblStories"
        Me.lblStories.Size = New System.Drawing.Size(136, 13)
        Me.lblStories.TabIndex = 4
        Me.lblStories.Text = "Stories:"
        Me.lblStories.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lcbStories
        '
        Me.lcbStories.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lcbStories.Location = New System.Drawing.Point(0, 99)
        Me.lcbStories.LookupCollectionKey = "Stories"
        Me.lcbStories.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.lcbStories.Name = "lcbStories"
        Me.lcbStories.Size = New System.Drawing.Size(136, 21)
        Me.lcbStories.TabIndex = 13
        '
        'lblOrientation
        '
        Me.lblOrientation.AutoSize = True
        Me.lblOrientation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOrientation.Location = New System.Drawing.Point(0, 42)
        Me.lblOrientation.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.lblOrientation.Name = "lblOrientation"
        Me.lblOrientation.Size = New System.Drawing.Size(136, 13)
        Me.lblOrientation.TabIndex = 5
        Me.lblOrientation.Text = "Orientation"
        Me.lblOrientation.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lcbOrientation
        '
        Me.lcbOrientation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lcbOrientation.Location = New System.Drawing.Point(0, 57)
        Me.lcbOrientation.LookupCollectionKey = "Orientation"
        Me.lcbOrientation.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.lcbOrientation.Name = "lcbOrientation"
        Me.lcbOrientation.Size = New System.Drawing.Size(136, 21)
        Me.lcbOrientation.TabIndex = 14
        '
        'lblFurnished
        '
        Me.lblFurnished.AutoSize = True
        Me.lblFurnished.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFurnished.Location = New System.Drawing.Point(144, 42)
        Me.lblFurnished.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.lblFurnished.Name = "lblFurnished"
        Me.lblFurnished.Size = New System.Drawing.Size(137, 13)
        Me.lblFurnished.TabIndex = 6
        Me.lblFurnished.Text = "Furnished"
        Me.lblFurnished.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lcbFurnished
        '
        Me.lcbFurnished.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lcbFurnished.Location = New System.Drawing.Point(144, 57)
        Me.lcbFurnished.LookupCollectionKey = "Furnished"
        Me.lcbFurnished.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.lcbFurnished.Name = "lcbFurnished"
        Me.lcbFurnished.Size = New System.Drawing.Size(137, 21)
        Me.lcbFurnished.TabIndex = 12
        '
        'lblFoundation
        '
        Me.lblFoundation.AutoSize = True
        Me.lblFoundation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFoundation.Location = New System.Drawing.Point(144, 84)
        Me.lblFoundation.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.lblFoundation.Name = "lblFoundation"
        Me.lblFoundation.Size = New System.Drawing.Size(137, 13)
        Me.lblFoundation.TabIndex = 15
        Me.lblFoundation.Text = "Foundation"
        Me.lblFoundation.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lcbFoundation
        '
        Me.lcbFoundation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lcbFoundation.Location = New System.Drawing.Point(144, 99)
        Me.lcbFoundation.LookupCollectionKey = "Foundation"
        Me.lcbFoundation.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.lcbFoundation.Name = "lcbFoundation"
        Me.lcbFoundation.Size = New System.Drawing.Size(137, 21)
        Me.lcbFoundation.TabIndex = 16
        '
        'BuildingInfoEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpWeather)
        Me.Controls.Add(Me.grpStructureInfo)
        Me.Controls.Add(Me.grpConstructionInfo)
        Me.Name = "BuildingInfoEditor"
        Me.Size = New System.Drawing.Size(297, 434)
        Me.grpWeather.ResumeLayout(False)
        Me.tlpWeather.ResumeLayout(False)
        Me.tlpWeather.PerformLayout()
        Me.grpConstructionInfo.ResumeLayout(False)
        Me.tlpConstruction.ResumeLayout(False)
        Me.tlpConstruction.PerformLayout()
        Me.grpStructureInfo.ResumeLayout(False)
        Me.tlpStructure.ResumeLayout(False)
        Me.tlpStructure.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpWeather As System.Windows.Forms.GroupBox
    Friend WithEvents tlpWeather As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblClimate As System.Windows.Forms.Label
    Friend WithEvents lblTemperature As System.Windows.Forms.Label
    Friend WithEvents lblHumidity As System.Windows.Forms.Label
    Friend WithEvents grpConstructionInfo As System.Windows.Forms.GroupBox
    Friend WithEvents tlpConstruction As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblConstructionType As System.Windows.Forms.Label
    Friend WithEvents lblApproxYearBuilt As System.Windows.Forms.Label
    Friend WithEvents lblApproxArea As System.Windows.Forms.Label
    Friend WithEvents grpStructureInfo As System.Windows.Forms.GroupBox
    Friend WithEvents tlpStructure As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblFurnished As System.Windows.Forms.Label
    Friend WithEvents lblOrientation As System.Windows.Forms.Label
    Friend WithEvents lblStories As System.Windows.Forms.Label
    Friend WithEvents lblBuildingStyle As System.Windows.Forms.Label
    Friend WithEvents lcbTemperature As LookupCombo
    Friend WithEvents lcbHumidity As LookupCombo
    Friend WithEvents lcbClimate As LookupCombo
    Friend WithEvents lcbApproxArea As LookupCombo
    Friend WithEvents lcbApproxYearBuilt As LookupCombo
    Friend WithEvents lcbConstructionType As LookupCombo
    Friend WithEvents lcbOrientation As LookupCombo
    Friend WithEvents lcbStories As LookupCombo
    Friend WithEvents lcbFurnished As LookupCombo
    Friend WithEvents lcbBuildingStyle As LookupCombo
    Public WithEvents DirtyStateManager As BriroZo.Components.DirtyStateManager
    Friend WithEvents lblFoundation As System.Windows.Forms.Label
    Friend WithEvents lcbFoundation As DorraNex.Common.Controls.LookupCombo
End Class
End Namespace
