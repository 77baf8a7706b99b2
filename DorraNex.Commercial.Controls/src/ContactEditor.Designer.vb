Partial Class ContactEditor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pneMain As DorraNex.Common.Controls.PhoneNumberEditor
    Friend WithEvents aeMain As DorraNex.Common.Controls.AddressEditor
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents cbtnContacts As BriroZo.Controls.ComboButton
    Friend WithEvents cbtnCompanies As BriroZo.Controls.ComboButton
    Friend WithEvents txtContact As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ContactEditor))
        Me.lblName = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.pneMain = New DorraNex.Common.Controls.PhoneNumberEditor
        Me.aeMain = New DorraNex.Common.Controls.AddressEditor
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.lblCompany = New System.Windows.Forms.Label
        Me.btnClear = New System.Windows.Forms.Button
        Me.cbtnContacts = New BriroZo.Controls.ComboButton
        Me.cbtnCompanies = New BriroZo.Controls.ComboButton
        Me.txtContact = New System.Windows.Forms.TextBox
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(54, 5)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(56, 16)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Name:"
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(62, 30)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(45, 19)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "Title:"
        '
        'pneMain
        '
        Me.pneMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pneMain.Fax = ""
        Me.pneMain.Home = ""
        Me.pneMain.Location = New System.Drawing.Point(-9, 216)
        Me.pneMain.Mobile = ""
        Me.pneMain.Name = "pneMain"
        Me.pneMain.Office = ""
        Me.pneMain.Size = New System.Drawing.Size(337, 98)
        Me.pneMain.TabIndex = 7
        '
        'aeMain
        '
        Me.aeMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.aeMain.City = ""
        Me.aeMain.Location = New System.Drawing.Point(-9, 79)
        Me.aeMain.Name = "aeMain"
        Me.aeMain.Size = New System.Drawing.Size(338, 132)
        Me.aeMain.State = ""
        Me.aeMain.StreetAddress = ""
        Me.aeMain.TabIndex = 6
        Me.aeMain.ZipCode = ""
        '
        'txtTitle
        '
        Me.txtTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTitle.Location = New System.Drawing.Point(91, 30)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(238, 20)
        Me.txtTitle.TabIndex = 3
        Me.txtTitle.Text = ""
        '
        'lblCompany
        '
        Me.lblCompany.Location = New System.Drawing.Point(38, 55)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(72, 19)
        Me.lblCompany.TabIndex = 6
        Me.lblCompany.Text = "Company:"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Location = New System.Drawing.Point(90, 318)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(238, 24)
        Me.btnClear.TabIndex = 8
        Me.btnClear.Text = "Clear Fields"
        '
        'cbtnContacts
        '
        Me.cbtnContacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtnContacts.BackColor = System.Drawing.SystemColors.Control
        Me.cbtnContacts.Icon = CType(resources.GetObject("cbtnContacts.Icon"), System.Drawing.Icon)
        Me.cbtnContacts.Location = New System.Drawing.Point(311, 5)
        Me.cbtnContacts.Name = "cbtnContacts"
        Me.cbtnContacts.PictureOffset = New System.Drawing.Point(0, 0)
        Me.cbtnContacts.Size = New System.Drawing.Size(18, 21)
        Me.cbtnContacts.TabIndex = 2
        '
        'cbtnCompanies
        '
        Me.cbtnCompanies.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtnCompanies.BackColor = System.Drawing.SystemColors.Control
        Me.cbtnCompanies.Icon = CType(resources.GetObject("cbtnCompanies.Icon"), System.Drawing.Icon)
        Me.cbtnCompanies.Location = New System.Drawing.Point(311, 54)
        Me.cbtnCompanies.Name = "cbtnCompanies"
        Me.cbtnCompanies.PictureOffset = New System.Drawing.Point(0, 0)
        Me.cbtnCompanies.Size = New System.Drawing.Size(18, 21)
        Me.cbtnCompanies.TabIndex = 5
        '
        'txtContact
        '
        Me.txtContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContact.Location = New System.Drawing.Point(91, 5)
        Me.txtContact.Name = "txtContact"
        Me.txtContact.Size = New System.Drawing.Size(221, 20)
        Me.txtContact.TabIndex = 1
        Me.txtContact.Text = ""
        '
        'txtCompany
        '
        Me.txtCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCompany.Location = New System.Drawing.Point(91, 54)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(221, 20)
        Me.txtCompany.TabIndex = 4
        Me.txtCompany.Text = ""
        '
        'ContactEditor
        '
        Me.Controls.Add(Me.cbtnCompanies)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.cbtnContacts)
        Me.Controls.Add(Me.txtContact)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.aeMain)
        Me.Controls.Add(Me.pneMain)
        Me.Controls.Add(Me.lblName)
        Me.Name = "ContactEditor"
        Me.Size = New System.Drawing.Size(333, 348)
        Me.ResumeLayout(False)

    End Sub

End Class
