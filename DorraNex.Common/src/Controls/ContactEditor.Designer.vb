Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContactEditor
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
        Me.tctlMain = New System.Windows.Forms.TabControl()
        Me.tpgDetails = New System.Windows.Forms.TabPage()
        Me.tblDetails = New System.Windows.Forms.TableLayoutPanel()
        Me.grpTypes = New System.Windows.Forms.GroupBox()
        Me.plMain = New BriroZo.Controls.PresetList()
        Me.grpAddress = New System.Windows.Forms.GroupBox()
        Me.aeMain = New DorraNex.Common.Controls.AddressEditor()
        Me.grpPhone = New System.Windows.Forms.GroupBox()
        Me.peMain = New DorraNex.Common.Controls.PhoneEditor()
        Me.mfeEmail = New WindowsApplication1.MultiFieldEditor()
        Me.mfeGeneral = New WindowsApplication1.MultiFieldEditor()
        Me.tpgPhoto = New System.Windows.Forms.TabPage()
        Me.MainImageSelector = New BriroZo.Controls.ImageSelector()
        Me.tpgNotes = New System.Windows.Forms.TabPage()
        Me.ebNotes = New DorraNex.Common.Controls.EditBox()
        Me.grpMain = New System.Windows.Forms.GroupBox()
        Me.tblMain = New System.Windows.Forms.TableLayoutPanel()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnChoose = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.DirtyStateManager = New BriroZo.Components.DirtyStateManager()
        Me.tctlMain.SuspendLayout()
        Me.tpgDetails.SuspendLayout()
        Me.tblDetails.SuspendLayout()
        Me.grpTypes.SuspendLayout()
        Me.grpAddress.SuspendLayout()
        Me.grpPhone.SuspendLayout()
        Me.tpgPhoto.SuspendLayout()
        Me.tpgNotes.SuspendLayout()
        Me.grpMain.SuspendLayout()
        Me.tblMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tctlMain
        '
        Me.tblMain.SetColumnSpan(Me.tctlMain, 4)
        Me.tctlMain.Controls.Add(Me.tpgDetails)
        Me.tctlMain.Controls.Add(Me.tpgPhoto)
        Me.tctlMain.Controls.Add(Me.tpgNotes)
        Me.tctlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tctlMain.Location = New System.Drawing.Point(0, 0)
        Me.tctlMain.Margin = New System.Windows.Forms.Padding(0)
        Me.tctlMain.Name = "tctlMain"
        Me.tctlMain.SelectedIndex = 0
        Me.tctlMain.Size = New System.Drawing.Size(504, 316)
        Me.tctlMain.TabIndex = 15
        '
        'tpgDetails
        '
        Me.tpgDetails.Controls.Add(Me.tblDetails)
        Me.tpgDetails.Location = New System.Drawing.Point(4, 22)
        Me.tpgDetails.Margin = New System.Windows.Forms.Padding(0)
        Me.tpgDetails.Name = "tpgDetails"
        Me.tpgDetails.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.tpgDetails.Size = New System.Drawing.Size(496, 290)
        Me.tpgDetails.TabIndex = 0
        Me.tpgDetails.Text = "Information"
        Me.tpgDetails.UseVisualStyleBackColor = True
        '
        'tblDetails
        '
        Me.tblDetails.ColumnCount = 4
        Me.tblDetails.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblDetails.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 4.0!))
        Me.tblDetails.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblDetails.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblDetails.Controls.Add(Me.grpTypes, 3, 0)
        Me.tblDetails.Controls.Add(Me.grpAddress, 2, 2)
        Me.tblDetails.Controls.Add(Me.grpPhone, 0, 2)
        Me.tblDetails.Controls.Add(Me.mfeEmail, 2, 0)
        Me.tblDetails.Controls.Add(Me.mfeGeneral, 0, 0)
        Me.tblDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblDetails.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tblDetails.Location = New System.Drawing.Point(6, 3)
        Me.tblDetails.Margin = New System.Windows.Forms.Padding(0)
        Me.tblDetails.Name = "tblDetails"
        Me.tblDetails.RowCount = 3
        Me.tblDetails.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.tblDetails.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 4.0!))
        Me.tblDetails.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblDetails.Size = New System.Drawing.Size(484, 281)
        Me.tblDetails.TabIndex = 0
        '
        'grpTypes
        '
        Me.grpTypes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpTypes.Controls.Add(Me.plMain)
        Me.grpTypes.Location = New System.Drawing.Point(321, 3)
        Me.grpTypes.Name = "grpTypes"
        Me.tblDetails.SetRowSpan(Me.grpTypes, 3)
        Me.grpTypes.Size = New System.Drawing.Size(160, 275)
        Me.grpTypes.TabIndex = 7
        Me.grpTypes.TabStop = False
        Me.grpTypes.Text = "Contact Types"
        '
        'plMain
        '
        Me.plMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.plMain.Location = New System.Drawing.Point(3, 16)
        Me.plMain.Margin = New System.Windows.Forms.Padding(0)
        Me.plMain.Name = "plMain"
        Me.plMain.NonPresetAction = BriroZo.Controls.PresetList.NonPresetActionEnum.AllowStandard
        Me.plMain.Size = New System.Drawing.Size(154, 256)
        Me.plMain.TabIndex = 8
        Me.plMain.TextboxCaption = "Other [enter one per line]:"
        Me.plMain.TextboxHeight = 64
        '
        'grpAddress
        '
        Me.grpAddress.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAddress.Controls.Add(Me.aeMain)
        Me.grpAddress.Location = New System.Drawing.Point(164, 127)
        Me.grpAddress.Name = "grpAddress"
        Me.grpAddress.Size = New System.Drawing.Size(151, 151)
        Me.grpAddress.TabIndex = 5
        Me.grpAddress.TabStop = False
        Me.grpAddress.Text = "Address"
        '
        'aeMain
        '
        Me.aeMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.aeMain.CityLabel = "City:"
        Me.aeMain.Location = New System.Drawing.Point(6, 19)
        Me.aeMain.Name = "aeMain"
        Me.aeMain.Size = New System.Drawing.Size(139, 126)
        Me.aeMain.TabIndex = 6
        '
        'grpPhone
        '
        Me.grpPhone.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPhone.Controls.Add(Me.peMain)
        Me.grpPhone.Location = New System.Drawing.Point(3, 127)
        Me.grpPhone.Name = "grpPhone"
        Me.grpPhone.Size = New System.Drawing.Size(151, 151)
        Me.grpPhone.TabIndex = 3
        Me.grpPhone.TabStop = False
        Me.grpPhone.Text = "Phone Numbers"
        '
        'peMain
        '
        Me.peMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.peMain.DividerPos = 58.0!
        Me.peMain.HomeLabel = "Home:"
        Me.peMain.Location = New System.Drawing.Point(6, 19)
        Me.peMain.Name = "peMain"
        Me.peMain.Size = New System.Drawing.Size(139, 126)
        Me.peMain.TabIndex = 4
        '
        'mfeEmail
        '
        Me.mfeEmail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mfeEmail.DividerPos = 60
        Me.mfeEmail.FieldMappings = New String() {"Email 1:Email1", "Email 2:Email2"}
        Me.mfeEmail.Location = New System.Drawing.Point(164, 3)
        Me.mfeEmail.Name = "mfeEmail"
        Me.mfeEmail.Size = New System.Drawing.Size(151, 114)
        Me.mfeEmail.TabIndex = 2
        Me.mfeEmail.Text = "Email Information"
        '
        'mfeGeneral
        '
        Me.mfeGeneral.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mfeGeneral.DividerPos = 60
        Me.mfeGeneral.FieldMappings = New String() {"Name:Name", "Job Title:JobTitle", "Company:Company"}
        Me.mfeGeneral.Location = New System.Drawing.Point(3, 3)
        Me.mfeGeneral.Name = "mfeGeneral"
        Me.mfeGeneral.Size = New System.Drawing.Size(151, 114)
        Me.mfeGeneral.TabIndex = 1
        Me.mfeGeneral.Text = "General Information"
        '
        'tpgPhoto
        '
        Me.tpgPhoto.Controls.Add(Me.MainImageSelector)
        Me.tpgPhoto.Location = New System.Drawing.Point(4, 22)
        Me.tpgPhoto.Margin = New System.Windows.Forms.Padding(0)
        Me.tpgPhoto.Name = "tpgPhoto"
        Me.tpgPhoto.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.tpgPhoto.Size = New System.Drawing.Size(496, 290)
        Me.tpgPhoto.TabIndex = 2
        Me.tpgPhoto.Text = "Photo"
        Me.tpgPhoto.UseVisualStyleBackColor = True
        '
        'MainImageSelector
        '
        Me.MainImageSelector.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainImageSelector.BackColor = System.Drawing.Color.Transparent
        Me.MainImageSelector.ImageFileName = Nothing
        Me.MainImageSelector.Location = New System.Drawing.Point(9, 6)
        Me.MainImageSelector.MaximumImageHeight = 320
        Me.MainImageSelector.MaximumImageWidth = 320
        Me.MainImageSelector.Name = "MainImageSelector"
        Me.MainImageSelector.Size = New System.Drawing.Size(478, 275)
        Me.MainImageSelector.TabIndex = 0
        '
        'tpgNotes
        '
        Me.tpgNotes.Controls.Add(Me.ebNotes)
        Me.tpgNotes.Location = New System.Drawing.Point(4, 22)
        Me.tpgNotes.Margin = New System.Windows.Forms.Padding(0)
        Me.tpgNotes.Name = "tpgNotes"
        Me.tpgNotes.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.tpgNotes.Size = New System.Drawing.Size(496, 290)
        Me.tpgNotes.TabIndex = 1
        Me.tpgNotes.Text = "Notes"
        Me.tpgNotes.UseVisualStyleBackColor = True
        '
        'ebNotes
        '
        Me.ebNotes.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ebNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ebNotes.DynamicMenuGroup = Nothing
        Me.ebNotes.Location = New System.Drawing.Point(6, 3)
        Me.ebNotes.Name = "ebNotes"
        Me.ebNotes.Padding = New System.Windows.Forms.Padding(1)
        Me.ebNotes.ShowHeader = False
        Me.ebNotes.Size = New System.Drawing.Size(484, 281)
        Me.ebNotes.TabIndex = 1
        Me.ebNotes.Text = "Narrative Details:"
        '
        'grpMain
        '
        Me.grpMain.Controls.Add(Me.tblMain)
        Me.grpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpMain.Location = New System.Drawing.Point(0, 0)
        Me.grpMain.Name = "grpMain"
        Me.grpMain.Padding = New System.Windows.Forms.Padding(8)
        Me.grpMain.Size = New System.Drawing.Size(520, 375)
        Me.grpMain.TabIndex = 16
        Me.grpMain.TabStop = False
        Me.grpMain.Text = "Contact Details"
        '
        'tblMain
        '
        Me.tblMain.ColumnCount = 4
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblMain.Controls.Add(Me.tctlMain, 0, 0)
        Me.tblMain.Controls.Add(Me.btnCancel, 3, 1)
        Me.tblMain.Controls.Add(Me.btnSave, 2, 1)
        Me.tblMain.Controls.Add(Me.btnClear, 0, 1)
        Me.tblMain.Controls.Add(Me.btnChoose, 1, 1)
        Me.tblMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblMain.Location = New System.Drawing.Point(8, 21)
        Me.tblMain.Name = "tblMain"
        Me.tblMain.RowCount = 2
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.Size = New System.Drawing.Size(504, 346)
        Me.tblMain.TabIndex = 16
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Location = New System.Drawing.Point(0, 322)
        Me.btnClear.Margin = New System.Windows.Forms.Padding(0, 6, 6, 0)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(120, 24)
        Me.btnClear.TabIndex = 16
        Me.btnClear.Text = "Clear Fields"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnChoose
        '
        Me.btnChoose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnChoose.Location = New System.Drawing.Point(126, 322)
        Me.btnChoose.Margin = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.btnChoose.Name = "btnChoose"
        Me.btnChoose.Size = New System.Drawing.Size(120, 24)
        Me.btnChoose.TabIndex = 0
        Me.btnChoose.Text = "Choose Contact..."
        Me.btnChoose.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(424, 322)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(6, 6, 0, 0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Close"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(338, 322)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(6, 6, 0, 0)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 24)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'DirtyStateManager
        '
        Me.DirtyStateManager.CancelButton = Me.btnCancel
        Me.DirtyStateManager.OKButton = Me.btnSave
        '
        'ContactEditor
        '
        Me.Controls.Add(Me.grpMain)
        Me.Name = "ContactEditor"
        Me.Size = New System.Drawing.Size(520, 375)
        Me.tctlMain.ResumeLayout(False)
        Me.tpgDetails.ResumeLayout(False)
        Me.tblDetails.ResumeLayout(False)
        Me.grpTypes.ResumeLayout(False)
        Me.grpAddress.ResumeLayout(False)
        Me.grpPhone.ResumeLayout(False)
        Me.tpgPhoto.ResumeLayout(False)
        Me.tpgNotes.ResumeLayout(False)
        Me.grpMain.ResumeLayout(False)
        Me.tblMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tctlMain As System.Windows.Forms.TabControl
    Friend WithEvents tpgDetails As System.Windows.Forms.TabPage
    Friend WithEvents tpgNotes As System.Windows.Forms.TabPage
    Friend WithEvents tblDetails As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ebNotes As DorraNex.Common.Controls.EditBox
    Friend WithEvents grpPhone As System.Windows.Forms.GroupBox
    Friend WithEvents grpAddress As System.Windows.Forms.GroupBox
    Friend WithEvents aeMain As DorraNex.Common.Controls.AddressEditor
    Friend WithEvents grpTypes As System.Windows.Forms.GroupBox
    Friend WithEvents plMain As BriroZo.Controls.PresetList
    Public WithEvents DirtyStateManager As BriroZo.Components.DirtyStateManager
    Friend WithEvents tblMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents grpMain As System.Windows.Forms.GroupBox
    Friend WithEvents btnChoose As System.Windows.Forms.Button
    Friend WithEvents peMain As DorraNex.Common.Controls.PhoneEditor
    Friend WithEvents mfeEmail As WindowsApplication1.MultiFieldEditor
    Friend WithEvents mfeGeneral As WindowsApplication1.MultiFieldEditor
    Friend WithEvents tpgPhoto As System.Windows.Forms.TabPage
    Friend WithEvents MainImageSelector As BriroZo.Controls.ImageSelector
    Friend WithEvents btnClear As System.Windows.Forms.Button

End Class
End Namespace
