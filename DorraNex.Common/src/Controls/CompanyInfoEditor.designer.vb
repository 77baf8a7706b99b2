Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CompanyInfoEditor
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
        Me.tlpNameAndTagline = New System.Windows.Forms.TableLayoutPanel()
        Me.tbName = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblTagLine = New System.Windows.Forms.Label()
        Me.tbTagLine = New Global.DorraNex.Common.Controls.SpellCheckTextBox()
        Me.tbCompany = New System.Windows.Forms.TextBox()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.grpAddress = New System.Windows.Forms.GroupBox()
        Me.MainAddressEditor = New DorraNex.Common.Controls.AddressEditor()
        Me.grpNameAndTagline = New System.Windows.Forms.GroupBox()
        Me.grpContactInfo = New System.Windows.Forms.GroupBox()
        Me.tfeContactInfo = New DorraNex.Common.Controls.TextFieldEditor()
        Me.grpCustomFields = New System.Windows.Forms.GroupBox()
        Me.tlpCustomFields = New System.Windows.Forms.TableLayoutPanel()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.lblValue = New System.Windows.Forms.Label()
        Me.tbCustom1Label = New Global.DorraNex.Common.Controls.SpellCheckTextBox()
        Me.tbColon1 = New System.Windows.Forms.Label()
        Me.tbCustom1Value = New Global.DorraNex.Common.Controls.SpellCheckTextBox()
        Me.tbCustom2Label = New Global.DorraNex.Common.Controls.SpellCheckTextBox()
        Me.tbColon2 = New System.Windows.Forms.Label()
        Me.tbCustom2Value = New Global.DorraNex.Common.Controls.SpellCheckTextBox()
        Me.MainTabControl = New System.Windows.Forms.TabControl()
        Me.tabGeneralInfo = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbPhone1Label = New Global.DorraNex.Common.Controls.SpellCheckTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbPhone1Value = New Global.DorraNex.Common.Controls.SpellCheckTextBox()
        Me.tbPhone2Label = New Global.DorraNex.Common.Controls.SpellCheckTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbPhone2Value = New Global.DorraNex.Common.Controls.SpellCheckTextBox()
        Me.tbPhone3Label = New Global.DorraNex.Common.Controls.SpellCheckTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbPhone3Value = New Global.DorraNex.Common.Controls.SpellCheckTextBox()
        Me.tabCompanyLogo = New System.Windows.Forms.TabPage()
        Me.grpLogo = New System.Windows.Forms.GroupBox()
        Me.LogoSelector = New BriroZo.Controls.ImageSelector()
        Me.tabInspectors = New System.Windows.Forms.TabPage()
        Me.grpInspectors = New System.Windows.Forms.GroupBox()
        Me.slInspectors = New DorraNex.Common.Controls.SmartList()
        Me.slvInspectors = New DorraNex.Common.Controls.InspectorsSmartListView()
        Me.tabAffiliations = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.slAffiliations = New DorraNex.Common.Controls.SmartList()
        Me.slvAffiliations = New DorraNex.Common.Controls.AffiliationsSmartListView()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tabCertifications = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ebCertifications = New DorraNex.Common.Controls.EditBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DirtyStateManager = New BriroZo.Components.DirtyStateManager()
        Me.tlpNameAndTagline.SuspendLayout()
        Me.grpAddress.SuspendLayout()
        Me.grpNameAndTagline.SuspendLayout()
        Me.grpContactInfo.SuspendLayout()
        Me.grpCustomFields.SuspendLayout()
        Me.tlpCustomFields.SuspendLayout()
        Me.MainTabControl.SuspendLayout()
        Me.tabGeneralInfo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tabCompanyLogo.SuspendLayout()
        Me.grpLogo.SuspendLayout()
        Me.tabInspectors.SuspendLayout()
        Me.grpInspectors.SuspendLayout()
        Me.tabAffiliations.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tabCertifications.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpNameAndTagline
        '
        Me.tlpNameAndTagline.ColumnCount = 2
        Me.tlpNameAndTagline.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.tlpNameAndTagline.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpNameAndTagline.Controls.Add(Me.tbName, 1, 0)
        Me.tlpNameAndTagline.Controls.Add(Me.lblName, 0, 0)
        Me.tlpNameAndTagline.Controls.Add(Me.lblTagLine, 0, 2)
        Me.tlpNameAndTagline.Controls.Add(Me.tbTagLine, 1, 2)
        Me.tlpNameAndTagline.Controls.Add(Me.tbCompany, 1, 1)
        Me.tlpNameAndTagline.Controls.Add(Me.lblCompany, 0, 1)
        Me.tlpNameAndTagline.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpNameAndTagline.Location = New System.Drawing.Point(8, 17)
        Me.tlpNameAndTagline.Name = "tlpNameAndTagline"
        Me.tlpNameAndTagline.RowCount = 5
        Me.tlpNameAndTagline.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpNameAndTagline.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpNameAndTagline.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpNameAndTagline.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpNameAndTagline.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpNameAndTagline.Size = New System.Drawing.Size(538, 71)
        Me.tlpNameAndTagline.TabIndex = 0
        '
        'tbName
        '
        Me.tbName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbName.Location = New System.Drawing.Point(70, 0)
        Me.tbName.Margin = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.tbName.Name = "tbName"
        Me.tbName.Size = New System.Drawing.Size(468, 20)
        Me.tbName.TabIndex = 1
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.Red
        Me.lblName.Location = New System.Drawing.Point(0, 0)
        Me.lblName.Margin = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(70, 20)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Contact:"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTagLine
        '
        Me.lblTagLine.AutoSize = True
        Me.lblTagLine.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTagLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTagLine.Location = New System.Drawing.Point(0, 48)
        Me.lblTagLine.Margin = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.lblTagLine.Name = "lblTagLine"
        Me.lblTagLine.Size = New System.Drawing.Size(70, 20)
        Me.lblTagLine.TabIndex = 2
        Me.lblTagLine.Text = "Tag-line:"
        Me.lblTagLine.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbTagLine
        '
        Me.tbTagLine.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbTagLine.Location = New System.Drawing.Point(70, 48)
        Me.tbTagLine.Margin = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.tbTagLine.Name = "tbTagLine"
        Me.tbTagLine.Size = New System.Drawing.Size(468, 20)
        Me.tbTagLine.TabIndex = 3
        Me.tbTagLine.UseSpellChecker = False
        Me.tbTagLine.UseThesaurus = False
        '
        'tbCompany
        '
        Me.tbCompany.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbCompany.Location = New System.Drawing.Point(70, 24)
        Me.tbCompany.Margin = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.tbCompany.Name = "tbCompany"
        Me.tbCompany.Size = New System.Drawing.Size(468, 20)
        Me.tbCompany.TabIndex = 2
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Red
        Me.lblCompany.Location = New System.Drawing.Point(0, 24)
        Me.lblCompany.Margin = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(70, 20)
        Me.lblCompany.TabIndex = 5
        Me.lblCompany.Text = "Company:"
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpAddress
        '
        Me.grpAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAddress.Controls.Add(Me.MainAddressEditor)
        Me.grpAddress.ForeColor = System.Drawing.Color.MidnightBlue
        Me.grpAddress.Location = New System.Drawing.Point(4, 103)
        Me.grpAddress.Name = "grpAddress"
        Me.grpAddress.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.grpAddress.Size = New System.Drawing.Size(554, 137)
        Me.grpAddress.TabIndex = 1
        Me.grpAddress.TabStop = False
        Me.grpAddress.Text = "Company Address:"
        '
        'MainAddressEditor
        '
        Me.MainAddressEditor.CityLabel = "City:"
        Me.MainAddressEditor.DividerPos = 70.0!
        Me.MainAddressEditor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainAddressEditor.Location = New System.Drawing.Point(8, 17)
        Me.MainAddressEditor.Margin = New System.Windows.Forms.Padding(0)
        Me.MainAddressEditor.Name = "MainAddressEditor"
        Me.MainAddressEditor.Size = New System.Drawing.Size(538, 112)
        Me.MainAddressEditor.TabIndex = 4
        '
        'grpNameAndTagline
        '
        Me.grpNameAndTagline.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpNameAndTagline.Controls.Add(Me.tlpNameAndTagline)
        Me.grpNameAndTagline.ForeColor = System.Drawing.Color.MidnightBlue
        Me.grpNameAndTagline.Location = New System.Drawing.Point(4, 4)
        Me.grpNameAndTagline.Margin = New System.Windows.Forms.Padding(0)
        Me.grpNameAndTagline.Name = "grpNameAndTagline"
        Me.grpNameAndTagline.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.grpNameAndTagline.Size = New System.Drawing.Size(554, 96)
        Me.grpNameAndTagline.TabIndex = 0
        Me.grpNameAndTagline.TabStop = False
        Me.grpNameAndTagline.Text = "Contact, Company Name && Tag-line:"
        '
        'grpContactInfo
        '
        Me.grpContactInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpContactInfo.Controls.Add(Me.tfeContactInfo)
        Me.grpContactInfo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.grpContactInfo.Location = New System.Drawing.Point(4, 246)
        Me.grpContactInfo.Name = "grpContactInfo"
        Me.grpContactInfo.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.grpContactInfo.Size = New System.Drawing.Size(554, 75)
        Me.grpContactInfo.TabIndex = 2
        Me.grpContactInfo.TabStop = False
        Me.grpContactInfo.Text = "Online Information:"
        '
        'tfeContactInfo
        '
        Me.tfeContactInfo.DividerPos = 70.0!
        Me.tfeContactInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tfeContactInfo.Field1DataField = "Email"
        Me.tfeContactInfo.Field1Label = "E-Mail:"
        Me.tfeContactInfo.Field2DataField = "WebSite"
        Me.tfeContactInfo.Field2Label = "Web Site:"
        Me.tfeContactInfo.Field3DataField = "Email"
        Me.tfeContactInfo.Field3Label = "E-mail:"
        Me.tfeContactInfo.Field3Visible = False
        Me.tfeContactInfo.Field4DataField = "WebSite"
        Me.tfeContactInfo.Field4Label = "Web Site:"
        Me.tfeContactInfo.Field4Visible = False
        Me.tfeContactInfo.Field5DataField = ""
        Me.tfeContactInfo.Field5Visible = False
        Me.tfeContactInfo.Field6DataField = ""
        Me.tfeContactInfo.Field6Label = "Field6:"
        Me.tfeContactInfo.Field6Visible = False
        Me.tfeContactInfo.Field7DataField = ""
        Me.tfeContactInfo.Field7Label = "Field7:"
        Me.tfeContactInfo.Field7Visible = False
        Me.tfeContactInfo.Field8DataField = ""
        Me.tfeContactInfo.Field8Label = "Field8:"
        Me.tfeContactInfo.Field8Visible = False
        Me.tfeContactInfo.Location = New System.Drawing.Point(8, 17)
        Me.tfeContactInfo.Name = "tfeContactInfo"
        Me.tfeContactInfo.Size = New System.Drawing.Size(538, 50)
        Me.tfeContactInfo.TabIndex = 5
        '
        'grpCustomFields
        '
        Me.grpCustomFields.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCustomFields.Controls.Add(Me.tlpCustomFields)
        Me.grpCustomFields.ForeColor = System.Drawing.Color.MidnightBlue
        Me.grpCustomFields.Location = New System.Drawing.Point(4, 471)
        Me.grpCustomFields.Name = "grpCustomFields"
        Me.grpCustomFields.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.grpCustomFields.Size = New System.Drawing.Size(554, 215)
        Me.grpCustomFields.TabIndex = 4
        Me.grpCustomFields.TabStop = False
        Me.grpCustomFields.Text = "Custom Fields:"
        '
        'tlpCustomFields
        '
        Me.tlpCustomFields.ColumnCount = 3
        Me.tlpCustomFields.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 98.0!))
        Me.tlpCustomFields.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpCustomFields.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCustomFields.Controls.Add(Me.lblDescription, 0, 0)
        Me.tlpCustomFields.Controls.Add(Me.lblHeading, 0, 1)
        Me.tlpCustomFields.Controls.Add(Me.lblValue, 2, 1)
        Me.tlpCustomFields.Controls.Add(Me.tbCustom1Label, 0, 2)
        Me.tlpCustomFields.Controls.Add(Me.tbColon1, 1, 2)
        Me.tlpCustomFields.Controls.Add(Me.tbCustom1Value, 2, 2)
        Me.tlpCustomFields.Controls.Add(Me.tbCustom2Label, 0, 3)
        Me.tlpCustomFields.Controls.Add(Me.tbColon2, 1, 3)
        Me.tlpCustomFields.Controls.Add(Me.tbCustom2Value, 2, 3)
        Me.tlpCustomFields.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpCustomFields.Location = New System.Drawing.Point(8, 17)
        Me.tlpCustomFields.Name = "tlpCustomFields"
        Me.tlpCustomFields.RowCount = 5
        Me.tlpCustomFields.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpCustomFields.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpCustomFields.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpCustomFields.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpCustomFields.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpCustomFields.Size = New System.Drawing.Size(538, 190)
        Me.tlpCustomFields.TabIndex = 0
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.tlpCustomFields.SetColumnSpan(Me.lblDescription, 3)
        Me.lblDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDescription.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDescription.Location = New System.Drawing.Point(0, 0)
        Me.lblDescription.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(538, 26)
        Me.lblDescription.TabIndex = 0
        Me.lblDescription.Text = "Use this area to set custom heading/value pairs.  These will appear below your co" & _
            "mpany information in the printed report. (e.g. AOL IM: YourCo@aol.com)"
        '
        'lblHeading
        '
        Me.lblHeading.AutoSize = True
        Me.lblHeading.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHeading.Location = New System.Drawing.Point(0, 32)
        Me.lblHeading.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(50, 13)
        Me.lblHeading.TabIndex = 1
        Me.lblHeading.Text = "Heading:"
        '
        'lblValue
        '
        Me.lblValue.AutoSize = True
        Me.lblValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblValue.Location = New System.Drawing.Point(110, 32)
        Me.lblValue.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.lblValue.Name = "lblValue"
        Me.lblValue.Size = New System.Drawing.Size(37, 13)
        Me.lblValue.TabIndex = 2
        Me.lblValue.Text = "Value:"
        '
        'tbCustom1Label
        '
        Me.tbCustom1Label.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbCustom1Label.Location = New System.Drawing.Point(0, 48)
        Me.tbCustom1Label.Margin = New System.Windows.Forms.Padding(0)
        Me.tbCustom1Label.Name = "tbCustom1Label"
        Me.tbCustom1Label.Size = New System.Drawing.Size(98, 20)
        Me.tbCustom1Label.TabIndex = 6
        Me.tbCustom1Label.UseSpellChecker = False
        Me.tbCustom1Label.UseThesaurus = False
        '
        'tbColon1
        '
        Me.tbColon1.AutoSize = True
        Me.tbColon1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbColon1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbColon1.Location = New System.Drawing.Point(98, 48)
        Me.tbColon1.Margin = New System.Windows.Forms.Padding(0)
        Me.tbColon1.Name = "tbColon1"
        Me.tbColon1.Size = New System.Drawing.Size(12, 20)
        Me.tbColon1.TabIndex = 4
        Me.tbColon1.Text = ":"
        Me.tbColon1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbCustom1Value
        '
        Me.tbCustom1Value.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbCustom1Value.Location = New System.Drawing.Point(110, 48)
        Me.tbCustom1Value.Margin = New System.Windows.Forms.Padding(0)
        Me.tbCustom1Value.Name = "tbCustom1Value"
        Me.tbCustom1Value.Size = New System.Drawing.Size(428, 20)
        Me.tbCustom1Value.TabIndex = 7
        Me.tbCustom1Value.UseSpellChecker = False
        Me.tbCustom1Value.UseThesaurus = False
        '
        'tbCustom2Label
        '
        Me.tbCustom2Label.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbCustom2Label.Location = New System.Drawing.Point(0, 74)
        Me.tbCustom2Label.Margin = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.tbCustom2Label.Name = "tbCustom2Label"
        Me.tbCustom2Label.Size = New System.Drawing.Size(98, 20)
        Me.tbCustom2Label.TabIndex = 8
        Me.tbCustom2Label.UseSpellChecker = False
        Me.tbCustom2Label.UseThesaurus = False
        '
        'tbColon2
        '
        Me.tbColon2.AutoSize = True
        Me.tbColon2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbColon2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbColon2.Location = New System.Drawing.Point(98, 74)
        Me.tbColon2.Margin = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.tbColon2.Name = "tbColon2"
        Me.tbColon2.Size = New System.Drawing.Size(12, 20)
        Me.tbColon2.TabIndex = 7
        Me.tbColon2.Text = ":"
        Me.tbColon2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbCustom2Value
        '
        Me.tbCustom2Value.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbCustom2Value.Location = New System.Drawing.Point(110, 74)
        Me.tbCustom2Value.Margin = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.tbCustom2Value.Name = "tbCustom2Value"
        Me.tbCustom2Value.Size = New System.Drawing.Size(428, 20)
        Me.tbCustom2Value.TabIndex = 9
        Me.tbCustom2Value.UseSpellChecker = False
        Me.tbCustom2Value.UseThesaurus = False
        '
        'MainTabControl
        '
        Me.MainTabControl.Controls.Add(Me.tabGeneralInfo)
        Me.MainTabControl.Controls.Add(Me.tabCompanyLogo)
        Me.MainTabControl.Controls.Add(Me.tabInspectors)
        Me.MainTabControl.Controls.Add(Me.tabAffiliations)
        Me.MainTabControl.Controls.Add(Me.tabCertifications)
        Me.MainTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTabControl.Location = New System.Drawing.Point(0, 0)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(572, 719)
        Me.MainTabControl.TabIndex = 0
        '
        'tabGeneralInfo
        '
        Me.tabGeneralInfo.Controls.Add(Me.GroupBox1)
        Me.tabGeneralInfo.Controls.Add(Me.grpNameAndTagline)
        Me.tabGeneralInfo.Controls.Add(Me.grpCustomFields)
        Me.tabGeneralInfo.Controls.Add(Me.grpAddress)
        Me.tabGeneralInfo.Controls.Add(Me.grpContactInfo)
        Me.tabGeneralInfo.Location = New System.Drawing.Point(4, 22)
        Me.tabGeneralInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.tabGeneralInfo.Name = "tabGeneralInfo"
        Me.tabGeneralInfo.Padding = New System.Windows.Forms.Padding(4, 4, 6, 4)
        Me.tabGeneralInfo.Size = New System.Drawing.Size(564, 693)
        Me.tabGeneralInfo.TabIndex = 0
        Me.tabGeneralInfo.Text = "General Info"
        Me.tabGeneralInfo.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.GroupBox1.Location = New System.Drawing.Point(4, 327)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.GroupBox1.Size = New System.Drawing.Size(554, 138)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Phone Numbers:"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 98.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tbPhone1Label, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.tbPhone1Value, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.tbPhone2Label, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.tbPhone2Value, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.tbPhone3Label, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.tbPhone3Value, 2, 4)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 17)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(538, 113)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label1, 3)
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(538, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Enter your phone numbers here.  You can change the headings to suit your needs."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(0, 19)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Heading:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(110, 19)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Phone Number:"
        '
        'tbPhone1Label
        '
        Me.tbPhone1Label.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbPhone1Label.Location = New System.Drawing.Point(0, 35)
        Me.tbPhone1Label.Margin = New System.Windows.Forms.Padding(0)
        Me.tbPhone1Label.Name = "tbPhone1Label"
        Me.tbPhone1Label.Size = New System.Drawing.Size(98, 20)
        Me.tbPhone1Label.TabIndex = 6
        Me.tbPhone1Label.UseSpellChecker = False
        Me.tbPhone1Label.UseThesaurus = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(98, 35)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(12, 20)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = ":"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbPhone1Value
        '
        Me.tbPhone1Value.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbPhone1Value.Location = New System.Drawing.Point(110, 35)
        Me.tbPhone1Value.Margin = New System.Windows.Forms.Padding(0)
        Me.tbPhone1Value.Name = "tbPhone1Value"
        Me.tbPhone1Value.Size = New System.Drawing.Size(428, 20)
        Me.tbPhone1Value.TabIndex = 7
        Me.tbPhone1Value.UseSpellChecker = False
        Me.tbPhone1Value.UseThesaurus = False
        '
        'tbPhone2Label
        '
        Me.tbPhone2Label.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbPhone2Label.Location = New System.Drawing.Point(0, 61)
        Me.tbPhone2Label.Margin = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.tbPhone2Label.Name = "tbPhone2Label"
        Me.tbPhone2Label.Size = New System.Drawing.Size(98, 20)
        Me.tbPhone2Label.TabIndex = 8
        Me.tbPhone2Label.UseSpellChecker = False
        Me.tbPhone2Label.UseThesaurus = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(98, 61)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(12, 20)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = ":"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbPhone2Value
        '
        Me.tbPhone2Value.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbPhone2Value.Location = New System.Drawing.Point(110, 61)
        Me.tbPhone2Value.Margin = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.tbPhone2Value.Name = "tbPhone2Value"
        Me.tbPhone2Value.Size = New System.Drawing.Size(428, 20)
        Me.tbPhone2Value.TabIndex = 9
        Me.tbPhone2Value.UseSpellChecker = False
        Me.tbPhone2Value.UseThesaurus = False
        '
        'tbPhone3Label
        '
        Me.tbPhone3Label.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbPhone3Label.Location = New System.Drawing.Point(0, 87)
        Me.tbPhone3Label.Margin = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.tbPhone3Label.Name = "tbPhone3Label"
        Me.tbPhone3Label.Size = New System.Drawing.Size(98, 20)
        Me.tbPhone3Label.TabIndex = 10
        Me.tbPhone3Label.UseSpellChecker = False
        Me.tbPhone3Label.UseThesaurus = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(98, 87)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 20)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = ":"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbPhone3Value
        '
        Me.tbPhone3Value.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbPhone3Value.Location = New System.Drawing.Point(110, 87)
        Me.tbPhone3Value.Margin = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.tbPhone3Value.Name = "tbPhone3Value"
        Me.tbPhone3Value.Size = New System.Drawing.Size(428, 20)
        Me.tbPhone3Value.TabIndex = 12
        Me.tbPhone3Value.UseSpellChecker = False
        Me.tbPhone3Value.UseThesaurus = False
        '
        'tabCompanyLogo
        '
        Me.tabCompanyLogo.Controls.Add(Me.grpLogo)
        Me.tabCompanyLogo.Location = New System.Drawing.Point(4, 22)
        Me.tabCompanyLogo.Margin = New System.Windows.Forms.Padding(0)
        Me.tabCompanyLogo.Name = "tabCompanyLogo"
        Me.tabCompanyLogo.Padding = New System.Windows.Forms.Padding(4, 4, 6, 4)
        Me.tabCompanyLogo.Size = New System.Drawing.Size(564, 693)
        Me.tabCompanyLogo.TabIndex = 1
        Me.tabCompanyLogo.Text = "Company Logo"
        Me.tabCompanyLogo.UseVisualStyleBackColor = True
        '
        'grpLogo
        '
        Me.grpLogo.Controls.Add(Me.LogoSelector)
        Me.grpLogo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpLogo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.grpLogo.Location = New System.Drawing.Point(4, 4)
        Me.grpLogo.Margin = New System.Windows.Forms.Padding(0)
        Me.grpLogo.Name = "grpLogo"
        Me.grpLogo.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.grpLogo.Size = New System.Drawing.Size(554, 685)
        Me.grpLogo.TabIndex = 1
        Me.grpLogo.TabStop = False
        Me.grpLogo.Text = "Company Logo:"
        '
        'LogoSelector
        '
        Me.LogoSelector.BackColor = System.Drawing.Color.Transparent
        Me.LogoSelector.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LogoSelector.ImageFileName = Nothing
        Me.LogoSelector.Location = New System.Drawing.Point(8, 17)
        Me.LogoSelector.Margin = New System.Windows.Forms.Padding(0)
        Me.LogoSelector.Name = "LogoSelector"
        Me.LogoSelector.Size = New System.Drawing.Size(538, 660)
        Me.LogoSelector.TabIndex = 0
        '
        'tabInspectors
        '
        Me.tabInspectors.Controls.Add(Me.grpInspectors)
        Me.tabInspectors.Location = New System.Drawing.Point(4, 22)
        Me.tabInspectors.Margin = New System.Windows.Forms.Padding(0)
        Me.tabInspectors.Name = "tabInspectors"
        Me.tabInspectors.Padding = New System.Windows.Forms.Padding(4, 4, 6, 4)
        Me.tabInspectors.Size = New System.Drawing.Size(564, 693)
        Me.tabInspectors.TabIndex = 2
        Me.tabInspectors.Text = "Inspectors"
        Me.tabInspectors.UseVisualStyleBackColor = True
        '
        'grpInspectors
        '
        Me.grpInspectors.Controls.Add(Me.slInspectors)
        Me.grpInspectors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpInspectors.ForeColor = System.Drawing.Color.MidnightBlue
        Me.grpInspectors.Location = New System.Drawing.Point(4, 4)
        Me.grpInspectors.Margin = New System.Windows.Forms.Padding(0)
        Me.grpInspectors.Name = "grpInspectors"
        Me.grpInspectors.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.grpInspectors.Size = New System.Drawing.Size(554, 685)
        Me.grpInspectors.TabIndex = 0
        Me.grpInspectors.TabStop = False
        Me.grpInspectors.Text = "Inspectors"
        '
        'slInspectors
        '
        Me.slInspectors.AllowMoveCopy = False
        Me.slInspectors.BackColor = System.Drawing.SystemColors.ControlDark
        Me.slInspectors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.slInspectors.ForeColor = System.Drawing.SystemColors.ControlText
        Me.slInspectors.HeaderVisible = False
        Me.slInspectors.Location = New System.Drawing.Point(8, 17)
        Me.slInspectors.Margin = New System.Windows.Forms.Padding(0)
        Me.slInspectors.Name = "slInspectors"
        Me.slInspectors.Padding = New System.Windows.Forms.Padding(1)
        Me.slInspectors.ShowExpand = False
        Me.slInspectors.Size = New System.Drawing.Size(538, 660)
        Me.slInspectors.SmartListView = Me.slvInspectors
        Me.slInspectors.TabIndex = 0
        Me.slInspectors.Text = "Inspectors"
        Me.slInspectors.UseSimpleAdd = True
        Me.slInspectors.UseSimpleDelete = DorraNex.Common.Controls.SmartList.UseSimpleDeleteEnum.Normal
        Me.slInspectors.UseSimpleEdit = True
        '
        'tabAffiliations
        '
        Me.tabAffiliations.Controls.Add(Me.GroupBox2)
        Me.tabAffiliations.Location = New System.Drawing.Point(4, 22)
        Me.tabAffiliations.Margin = New System.Windows.Forms.Padding(0)
        Me.tabAffiliations.Name = "tabAffiliations"
        Me.tabAffiliations.Padding = New System.Windows.Forms.Padding(4, 4, 6, 4)
        Me.tabAffiliations.Size = New System.Drawing.Size(564, 693)
        Me.tabAffiliations.TabIndex = 3
        Me.tabAffiliations.Text = "Affiliations"
        Me.tabAffiliations.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.slAffiliations)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.GroupBox2.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.GroupBox2.Size = New System.Drawing.Size(554, 685)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Affiliations:"
        '
        'slAffiliations
        '
        Me.slAffiliations.AllowMoveCopy = False
        Me.slAffiliations.BackColor = System.Drawing.SystemColors.ControlDark
        Me.slAffiliations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.slAffiliations.ForeColor = System.Drawing.SystemColors.ControlText
        Me.slAffiliations.HeaderVisible = False
        Me.slAffiliations.Location = New System.Drawing.Point(8, 32)
        Me.slAffiliations.Margin = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.slAffiliations.Name = "slAffiliations"
        Me.slAffiliations.Padding = New System.Windows.Forms.Padding(1)
        Me.slAffiliations.Size = New System.Drawing.Size(538, 645)
        Me.slAffiliations.SmartListView = Me.slvAffiliations
        Me.slAffiliations.TabIndex = 2
        Me.slAffiliations.Text = "Affiliations"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 17)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3, 0, 3, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Label7.Size = New System.Drawing.Size(252, 15)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Select your company's affiliations from the list below."
        '
        'tabCertifications
        '
        Me.tabCertifications.Controls.Add(Me.GroupBox3)
        Me.tabCertifications.Location = New System.Drawing.Point(4, 22)
        Me.tabCertifications.Margin = New System.Windows.Forms.Padding(0)
        Me.tabCertifications.Name = "tabCertifications"
        Me.tabCertifications.Padding = New System.Windows.Forms.Padding(4, 4, 6, 4)
        Me.tabCertifications.Size = New System.Drawing.Size(564, 693)
        Me.tabCertifications.TabIndex = 4
        Me.tabCertifications.Text = "Certifications"
        Me.tabCertifications.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ebCertifications)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.GroupBox3.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.GroupBox3.Size = New System.Drawing.Size(554, 685)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Certifications:"
        '
        'ebCertifications
        '
        Me.ebCertifications.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ebCertifications.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ebCertifications.DynamicMenuGroup = Nothing
        Me.ebCertifications.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ebCertifications.Location = New System.Drawing.Point(8, 32)
        Me.ebCertifications.Margin = New System.Windows.Forms.Padding(0)
        Me.ebCertifications.Name = "ebCertifications"
        Me.ebCertifications.Padding = New System.Windows.Forms.Padding(1)
        Me.ebCertifications.ShowHeader = False
        Me.ebCertifications.Size = New System.Drawing.Size(538, 645)
        Me.ebCertifications.TabIndex = 3
        Me.ebCertifications.Text = "Certifications"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Label8.Size = New System.Drawing.Size(197, 15)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Enter your company's certifications here."
        '
        'CompanyInfoEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MainTabControl)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "CompanyInfoEditor"
        Me.Size = New System.Drawing.Size(572, 719)
        Me.tlpNameAndTagline.ResumeLayout(False)
        Me.tlpNameAndTagline.PerformLayout()
        Me.grpAddress.ResumeLayout(False)
        Me.grpNameAndTagline.ResumeLayout(False)
        Me.grpContactInfo.ResumeLayout(False)
        Me.grpCustomFields.ResumeLayout(False)
        Me.tlpCustomFields.ResumeLayout(False)
        Me.tlpCustomFields.PerformLayout()
        Me.MainTabControl.ResumeLayout(False)
        Me.tabGeneralInfo.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.tabCompanyLogo.ResumeLayout(False)
        Me.grpLogo.ResumeLayout(False)
        Me.tabInspectors.ResumeLayout(False)
        Me.grpInspectors.ResumeLayout(False)
        Me.tabAffiliations.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.tabCertifications.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpNameAndTagline As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MainAddressEditor As DorraNex.Common.Controls.AddressEditor
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblTagLine As System.Windows.Forms.Label
    Friend WithEvents tbTagLine As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents tfeContactInfo As DorraNex.Common.Controls.TextFieldEditor
    Friend WithEvents grpAddress As System.Windows.Forms.GroupBox
    Friend WithEvents grpNameAndTagline As System.Windows.Forms.GroupBox
    Friend WithEvents grpContactInfo As System.Windows.Forms.GroupBox
    Friend WithEvents grpCustomFields As System.Windows.Forms.GroupBox
    Friend WithEvents tlpCustomFields As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tbColon1 As System.Windows.Forms.Label
    Friend WithEvents tbColon2 As System.Windows.Forms.Label
    Friend WithEvents tbCustom1Label As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents tbCustom2Value As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents tbCustom2Label As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents tbCustom1Value As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents lblValue As System.Windows.Forms.Label
    Friend WithEvents MainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents tabGeneralInfo As System.Windows.Forms.TabPage
    Friend WithEvents tabCompanyLogo As System.Windows.Forms.TabPage
    Friend WithEvents LogoSelector As BriroZo.Controls.ImageSelector
    Friend WithEvents grpLogo As System.Windows.Forms.GroupBox
    Friend WithEvents tbCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents tabInspectors As System.Windows.Forms.TabPage
    Friend WithEvents grpInspectors As System.Windows.Forms.GroupBox
    Friend WithEvents slInspectors As DorraNex.Common.Controls.SmartList
    Friend WithEvents slvInspectors As DorraNex.Common.Controls.InspectorsSmartListView
    Public WithEvents DirtyStateManager As BriroZo.Components.DirtyStateManager
    Friend WithEvents tbName As System.Windows.Forms.TextBox
    Friend WithEvents tabAffiliations As System.Windows.Forms.TabPage
    Friend WithEvents tabCertifications As System.Windows.Forms.TabPage
    Friend WithEvents slAffiliations As DorraNex.Common.Controls.SmartList
    Friend WithEvents ebCertifications As DorraNex.Common.Controls.EditBox
    Friend WithEvents slvAffiliations As DorraNex.Common.Controls.AffiliationsSmartListView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbPhone1Label As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbPhone1Value As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents tbPhone2Label As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbPhone2Value As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents tbPhone3Label As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbPhone3Value As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label

End Class
End Namespace
