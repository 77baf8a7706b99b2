Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CompanyInfoDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabGeneralInfo As System.Windows.Forms.TabPage
    Friend WithEvents tabInspectors As System.Windows.Forms.TabPage
    Friend WithEvents tabLogo As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbCustom1Value As System.Windows.Forms.TextBox
    Friend WithEvents tbRegisteredContact As System.Windows.Forms.TextBox
    Friend WithEvents tbCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents phoneCompany As DorraNex.Common.Controls.PhoneNumberEditor
    Friend WithEvents tbCustom2Value As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpContactInfo As System.Windows.Forms.GroupBox
    Friend WithEvents grpCompanyInfo As System.Windows.Forms.GroupBox
    Friend WithEvents addrCompany As DorraNex.Common.Controls.AddressEditor
    Friend WithEvents tbCustom1Caption As System.Windows.Forms.TextBox
    Friend WithEvents tbCustom2Caption As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbTagLine As System.Windows.Forms.TextBox
    Friend WithEvents tbWebSite As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lleInspectors As DorraNex.Common.Controls.LookupListEditor
    Friend WithEvents hbtnSave As BriroZo.Controls.HotButton
    Friend WithEvents picselCompanyLogo As BriroZo.Controls.PictureSelector
    Friend WithEvents grpCompanyLogo As System.Windows.Forms.GroupBox
    Friend WithEvents lblLicenseWarning As System.Windows.Forms.Label
    Friend WithEvents tbEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents lblLogoPrintHeight As System.Windows.Forms.Label
    Friend WithEvents tbCompanyLogoPrintHeight As System.Windows.Forms.TextBox


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabGeneralInfo = New System.Windows.Forms.TabPage()
        Me.grpContactInfo = New System.Windows.Forms.GroupBox()
        Me.tbEmail = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.tbCustom1Caption = New System.Windows.Forms.TextBox()
        Me.tbCustom2Caption = New System.Windows.Forms.TextBox()
        Me.tbCustom2Value = New System.Windows.Forms.TextBox()
        Me.phoneCompany = New DorraNex.Common.Controls.PhoneNumberEditor()
        Me.tbCustom1Value = New System.Windows.Forms.TextBox()
        Me.tbRegisteredContact = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grpCompanyInfo = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbTagLine = New System.Windows.Forms.TextBox()
        Me.tbWebSite = New System.Windows.Forms.TextBox()
        Me.tbCompanyName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.addrCompany = New DorraNex.Common.Controls.AddressEditor()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tabInspectors = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblLicenseWarning = New System.Windows.Forms.Label()
        Me.lleInspectors = New DorraNex.Common.Controls.LookupListEditor()
        Me.tabLogo = New System.Windows.Forms.TabPage()
        Me.grpCompanyLogo = New System.Windows.Forms.GroupBox()
        Me.lblLogoPrintHeight = New System.Windows.Forms.Label()
        Me.tbCompanyLogoPrintHeight = New System.Windows.Forms.TextBox()
        Me.picselCompanyLogo = New BriroZo.Controls.PictureSelector()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.hbtnSave = New BriroZo.Controls.HotButton()
        Me.TabControl1.SuspendLayout()
        Me.tabGeneralInfo.SuspendLayout()
        Me.grpContactInfo.SuspendLayout()
        Me.grpCompanyInfo.SuspendLayout()
        Me.tabInspectors.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tabLogo.SuspendLayout()
        Me.grpCompanyLogo.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.tabGeneralInfo)
        Me.TabControl1.Controls.Add(Me.tabInspectors)
        Me.TabControl1.Controls.Add(Me.tabLogo)
        Me.TabControl1.Location = New System.Drawing.Point(6, 7)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(519, 488)
        Me.TabControl1.TabIndex = 0
        '
        'tabGeneralInfo
        '
        Me.tabGeneralInfo.Controls.Add(Me.grpContactInfo)
        Me.tabGeneralInfo.Controls.Add(Me.grpCompanyInfo)
        Me.tabGeneralInfo.Location = New System.Drawing.Point(4, 22)
        Me.tabGeneralInfo.Name = "tabGeneralInfo"
        Me.tabGeneralInfo.Size = New System.Drawing.Size(511, 462)
        Me.tabGeneralInfo.TabIndex = 0
        Me.tabGeneralInfo.Text = "General Information"
        '
        'grpContactInfo
        '
        Me.grpContactInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpContactInfo.Controls.Add(Me.tbEmail)
        Me.grpContactInfo.Controls.Add(Me.lblEmail)
        Me.grpContactInfo.Controls.Add(Me.tbCustom1Caption)
        Me.grpContactInfo.Controls.Add(Me.tbCustom2Caption)
        Me.grpContactInfo.Controls.Add(Me.tbCustom2Value)
        Me.grpContactInfo.Controls.Add(Me.phoneCompany)
        Me.grpContactInfo.Controls.Add(Me.tbCustom1Value)
        Me.grpContactInfo.Controls.Add(Me.tbRegisteredContact)
        Me.grpContactInfo.Controls.Add(Me.Label4)
        Me.grpContactInfo.Controls.Add(Me.Label2)
        Me.grpContactInfo.Controls.Add(Me.Label3)
        Me.grpContactInfo.ForeColor = System.Drawing.Color.Blue
        Me.grpContactInfo.Location = New System.Drawing.Point(7, 232)
        Me.grpContactInfo.Name = "grpContactInfo"
        Me.grpContactInfo.Size = New System.Drawing.Size(498, 223)
        Me.grpContactInfo.TabIndex = 1
        Me.grpContactInfo.TabStop = False
        Me.grpContactInfo.Text = "Contact Information"
        '
        'tbEmail
        '
        Me.tbEmail.Location = New System.Drawing.Point(145, 145)
        Me.tbEmail.Name = "tbEmail"
        Me.tbEmail.Size = New System.Drawing.Size(240, 20)
        Me.tbEmail.TabIndex = 4
        Me.tbEmail.Text = ""
        '
        'lblEmail
        '
        Me.lblEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEmail.Location = New System.Drawing.Point(16, 145)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(128, 20)
        Me.lblEmail.TabIndex = 3
        Me.lblEmail.Text = "E-mail Address:"
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbCustom1Caption
        '
        Me.tbCustom1Caption.Location = New System.Drawing.Point(8, 170)
        Me.tbCustom1Caption.Name = "tbCustom1Caption"
        Me.tbCustom1Caption.Size = New System.Drawing.Size(129, 20)
        Me.tbCustom1Caption.TabIndex = 5
        Me.tbCustom1Caption.Text = ""
        Me.tbCustom1Caption.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbCustom2Caption
        '
        Me.tbCustom2Caption.Location = New System.Drawing.Point(8, 195)
        Me.tbCustom2Caption.Name = "tbCustom2Caption"
        Me.tbCustom2Caption.Size = New System.Drawing.Size(129, 20)
        Me.tbCustom2Caption.TabIndex = 8
        Me.tbCustom2Caption.Text = ""
        Me.tbCustom2Caption.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbCustom2Value
        '
        Me.tbCustom2Value.Location = New System.Drawing.Point(145, 195)
        Me.tbCustom2Value.Name = "tbCustom2Value"
        Me.tbCustom2Value.Size = New System.Drawing.Size(240, 20)
        Me.tbCustom2Value.TabIndex = 10
        Me.tbCustom2Value.Text = ""
        '
        'phoneCompany
        '
        Me.phoneCompany.Fax = ""
        Me.phoneCompany.Home = ""
        Me.phoneCompany.Location = New System.Drawing.Point(45, 45)
        Me.phoneCompany.Mobile = ""
        Me.phoneCompany.Name = "phoneCompany"
        Me.phoneCompany.Office = ""
        Me.phoneCompany.Size = New System.Drawing.Size(340, 96)
        Me.phoneCompany.TabIndex = 2
        '
        'tbCustom1Value
        '
        Me.tbCustom1Value.Location = New System.Drawing.Point(145, 170)
        Me.tbCustom1Value.Name = "tbCustom1Value"
        Me.tbCustom1Value.Size = New System.Drawing.Size(240, 20)
        Me.tbCustom1Value.TabIndex = 7
        Me.tbCustom1Value.Text = ""
        '
        'tbRegisteredContact
        '
        Me.tbRegisteredContact.Location = New System.Drawing.Point(145, 20)
        Me.tbRegisteredContact.Name = "tbRegisteredContact"
        Me.tbRegisteredContact.Size = New System.Drawing.Size(240, 20)
        Me.tbRegisteredContact.TabIndex = 1
        Me.tbRegisteredContact.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(30, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Registered Contact:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(137, 175)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(7, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = ":"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(137, 200)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(7, 16)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = ":"
        '
        'grpCompanyInfo
        '
        Me.grpCompanyInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCompanyInfo.Controls.Add(Me.Label6)
        Me.grpCompanyInfo.Controls.Add(Me.tbTagLine)
        Me.grpCompanyInfo.Controls.Add(Me.tbWebSite)
        Me.grpCompanyInfo.Controls.Add(Me.tbCompanyName)
        Me.grpCompanyInfo.Controls.Add(Me.Label1)
        Me.grpCompanyInfo.Controls.Add(Me.addrCompany)
        Me.grpCompanyInfo.Controls.Add(Me.Label5)
        Me.grpCompanyInfo.ForeColor = System.Drawing.Color.Blue
        Me.grpCompanyInfo.Location = New System.Drawing.Point(7, 3)
        Me.grpCompanyInfo.Name = "grpCompanyInfo"
        Me.grpCompanyInfo.Size = New System.Drawing.Size(498, 225)
        Me.grpCompanyInfo.TabIndex = 0
        Me.grpCompanyInfo.TabStop = False
        Me.grpCompanyInfo.Text = "Company Information"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(90, 174)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 16)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Web Site:"
        '
        'tbTagLine
        '
        Me.tbTagLine.AcceptsReturn = True
        Me.tbTagLine.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTagLine.Location = New System.Drawing.Point(145, 196)
        Me.tbTagLine.Multiline = True
        Me.tbTagLine.Name = "tbTagLine"
        Me.tbTagLine.Size = New System.Drawing.Size(345, 20)
        Me.tbTagLine.TabIndex = 6
        Me.tbTagLine.Text = ""
        '
        'tbWebSite
        '
        Me.tbWebSite.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbWebSite.Location = New System.Drawing.Point(145, 171)
        Me.tbWebSite.Name = "tbWebSite"
        Me.tbWebSite.Size = New System.Drawing.Size(345, 20)
        Me.tbWebSite.TabIndex = 4
        Me.tbWebSite.Text = ""
        '
        'tbCompanyName
        '
        Me.tbCompanyName.Location = New System.Drawing.Point(145, 20)
        Me.tbCompanyName.Name = "tbCompanyName"
        Me.tbCompanyName.Size = New System.Drawing.Size(240, 20)
        Me.tbCompanyName.TabIndex = 1
        Me.tbCompanyName.Text = ""
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(57, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company Name:"
        '
        'addrCompany
        '
        Me.addrCompany.City = ""
        Me.addrCompany.Location = New System.Drawing.Point(45, 45)
        Me.addrCompany.Name = "addrCompany"
        Me.addrCompany.Size = New System.Drawing.Size(340, 121)
        Me.addrCompany.State = ""
        Me.addrCompany.StreetAddress = ""
        Me.addrCompany.TabIndex = 2
        Me.addrCompany.ZipCode = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(60, 198)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Tagline/Slogan:"
        '
        'tabInspectors
        '
        Me.tabInspectors.Controls.Add(Me.GroupBox1)
        Me.tabInspectors.Location = New System.Drawing.Point(4, 22)
        Me.tabInspectors.Name = "tabInspectors"
        Me.tabInspectors.Size = New System.Drawing.Size(511, 462)
        Me.tabInspectors.TabIndex = 1
        Me.tabInspectors.Text = "Inspectors"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lblLicenseWarning)
        Me.GroupBox1.Controls.Add(Me.lleInspectors)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(7, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(498, 454)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Inspectors:"
        '
        'lblLicenseWarning
        '
        Me.lblLicenseWarning.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLicenseWarning.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblLicenseWarning.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLicenseWarning.Location = New System.Drawing.Point(262, 19)
        Me.lblLicenseWarning.Name = "lblLicenseWarning"
        Me.lblLicenseWarning.Size = New System.Drawing.Size(223, 90)
        Me.lblLicenseWarning.TabIndex = 1
        '
        'lleInspectors
        '
        Me.lleInspectors.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lleInspectors.Location = New System.Drawing.Point(9, 19)
        Me.lleInspectors.Name = "lleInspectors"
        Me.lleInspectors.SelectedItem = Nothing
        Me.lleInspectors.Size = New System.Drawing.Size(244, 427)
        Me.lleInspectors.TabIndex = 0
        '
        'tabLogo
        '
        Me.tabLogo.Controls.Add(Me.grpCompanyLogo)
        Me.tabLogo.Location = New System.Drawing.Point(4, 22)
        Me.tabLogo.Name = "tabLogo"
        Me.tabLogo.Size = New System.Drawing.Size(511, 462)
        Me.tabLogo.TabIndex = 2
        Me.tabLogo.Text = "Company Logo"
        '
        'grpCompanyLogo
        '
        Me.grpCompanyLogo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCompanyLogo.Controls.Add(Me.lblLogoPrintHeight)
        Me.grpCompanyLogo.Controls.Add(Me.tbCompanyLogoPrintHeight)
        Me.grpCompanyLogo.Controls.Add(Me.picselCompanyLogo)
        Me.grpCompanyLogo.ForeColor = System.Drawing.Color.Blue
        Me.grpCompanyLogo.Location = New System.Drawing.Point(7, 3)
        Me.grpCompanyLogo.Name = "grpCompanyLogo"
        Me.grpCompanyLogo.Size = New System.Drawing.Size(498, 454)
        Me.grpCompanyLogo.TabIndex = 0
        Me.grpCompanyLogo.TabStop = False
        Me.grpCompanyLogo.Text = "Company Logo:"
        '
        'lblLogoPrintHeight
        '
        Me.lblLogoPrintHeight.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblLogoPrintHeight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLogoPrintHeight.Location = New System.Drawing.Point(6, 426)
        Me.lblLogoPrintHeight.Name = "lblLogoPrintHeight"
        Me.lblLogoPrintHeight.Size = New System.Drawing.Size(237, 20)
        Me.lblLogoPrintHeight.TabIndex = 1
        Me.lblLogoPrintHeight.Text = "Printed height of company logo (in inches):"
        Me.lblLogoPrintHeight.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbCompanyLogoPrintHeight
        '
        Me.tbCompanyLogoPrintHeight.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbCompanyLogoPrintHeight.Location = New System.Drawing.Point(249, 426)
        Me.tbCompanyLogoPrintHeight.Name = "tbCompanyLogoPrintHeight"
        Me.tbCompanyLogoPrintHeight.Size = New System.Drawing.Size(66, 20)
        Me.tbCompanyLogoPrintHeight.TabIndex = 2
        Me.tbCompanyLogoPrintHeight.Text = "1.5"
        '
        'picselCompanyLogo
        '
        Me.picselCompanyLogo.ActionButtonSelectText = "Attach"
        Me.picselCompanyLogo.BackColor = System.Drawing.SystemColors.Control
        Me.picselCompanyLogo.DockPadding.Bottom = 5
        Me.picselCompanyLogo.DockPadding.Left = 5
        Me.picselCompanyLogo.DockPadding.Right = 5
        Me.picselCompanyLogo.DockPadding.Top = 3
        Me.picselCompanyLogo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picselCompanyLogo.ImageBackColor = System.Drawing.SystemColors.ControlLight
        Me.picselCompanyLogo.Location = New System.Drawing.Point(3, 16)
        Me.picselCompanyLogo.Name = "picselCompanyLogo"
        Me.picselCompanyLogo.NoImageTextColor = System.Drawing.SystemColors.ControlDark
        Me.picselCompanyLogo.Size = New System.Drawing.Size(492, 408)
        Me.picselCompanyLogo.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(445, 502)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'hbtnSave
        '
        Me.hbtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hbtnSave.BackColor = System.Drawing.Color.Red
        Me.hbtnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hbtnSave.ForeColor = System.Drawing.Color.White
        Me.hbtnSave.Location = New System.Drawing.Point(358, 502)
        Me.hbtnSave.Name = "hbtnSave"
        Me.hbtnSave.Size = New System.Drawing.Size(80, 24)
        Me.hbtnSave.TabIndex = 1
        Me.hbtnSave.Text = "Save"
        '
        'CompanyInfoDialog
        '
        Me.AcceptButton = Me.hbtnSave
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(532, 533)
        Me.ControlBox = False
        Me.Controls.Add(Me.hbtnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.TabControl1)
        Me.DockPadding.All = 6
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "CompanyInfoDialog"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Your Company Information"
        Me.TabControl1.ResumeLayout(False)
        Me.tabGeneralInfo.ResumeLayout(False)
        Me.grpContactInfo.ResumeLayout(False)
        Me.grpCompanyInfo.ResumeLayout(False)
        Me.tabInspectors.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.tabLogo.ResumeLayout(False)
        Me.grpCompanyLogo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
