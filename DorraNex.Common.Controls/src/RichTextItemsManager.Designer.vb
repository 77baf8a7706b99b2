Partial Class RichTextItemsManager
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

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents slItems As SmartList
  Friend WithEvents tbName As System.Windows.Forms.TextBox
  Friend WithEvents btnCancel As System.Windows.Forms.Button
  Friend WithEvents ertbContent As BriroZo.Controls.EnhancedRichTextBox
  Friend WithEvents grpItem As System.Windows.Forms.GroupBox
  Friend WithEvents btnSave As BriroZo.Controls.HotButton
  Friend WithEvents grpList As System.Windows.Forms.GroupBox
<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.slItems = New DorraNex.Common.Controls.SmartList
    Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer
    Me.grpItem = New System.Windows.Forms.GroupBox
    Me.ertbContent = New BriroZo.Controls.EnhancedRichTextBox
    Me.btnCancel = New System.Windows.Forms.Button
    Me.btnSave = New BriroZo.Controls.HotButton
    Me.tbName = New System.Windows.Forms.TextBox
    Me.Label2 = New System.Windows.Forms.Label
    Me.Label1 = New System.Windows.Forms.Label
    Me.grpList = New System.Windows.Forms.GroupBox
    CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.C1Sizer1.SuspendLayout()
    Me.grpItem.SuspendLayout()
    Me.grpList.SuspendLayout()
    Me.SuspendLayout()
    '
    'slItems
    '
    Me.slItems.BackColor = System.Drawing.SystemColors.Control
    Me.slItems.Dock = System.Windows.Forms.DockStyle.Fill
    Me.slItems.DockPadding.Bottom = 6
    Me.slItems.DockPadding.Left = 6
    Me.slItems.DockPadding.Right = 6
    Me.slItems.EmptyDataMessage = ""
    Me.slItems.Location = New System.Drawing.Point(3, 16)
    Me.slItems.Name = "slItems"
    Me.slItems.NotInitializedMessage = ""
    Me.slItems.RowOrderMode = BriroZo.Controls.SmartGrid.RowOrderModeEnum.Disabled
    Me.slItems.SelectedDataRowIndex = -1
    Me.slItems.SelectedItem = Nothing
    Me.slItems.ShowColHeaders = False
    Me.slItems.Size = New System.Drawing.Size(178, 439)
    Me.slItems.SpringColName = Nothing
    Me.slItems.TabIndex = 0
    Me.slItems.Text = "Current Items:"
    '
    'C1Sizer1
    '
    Me.C1Sizer1.BorderWidth = 0
    Me.C1Sizer1.Controls.Add(Me.grpItem)
    Me.C1Sizer1.Controls.Add(Me.grpList)
    Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.C1Sizer1.GridDefinition = "100:False:False;" & vbTab & "24.468085106383:True:False;24.3351063829787:False:False;24.335106" & _
        "3829787:False:False;24.468085106383:False:False;"
    Me.C1Sizer1.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.C1Sizer1.Location = New System.Drawing.Point(0, 0)
    Me.C1Sizer1.Name = "C1Sizer1"
    Me.C1Sizer1.Size = New System.Drawing.Size(752, 458)
    Me.C1Sizer1.SplitterWidth = 6
    Me.C1Sizer1.TabIndex = 1
    Me.C1Sizer1.TabStop = False
    '
    'grpItem
    '
    Me.grpItem.Controls.Add(Me.ertbContent)
    Me.grpItem.Controls.Add(Me.btnCancel)
    Me.grpItem.Controls.Add(Me.btnSave)
    Me.grpItem.Controls.Add(Me.tbName)
    Me.grpItem.Controls.Add(Me.Label2)
    Me.grpItem.Controls.Add(Me.Label1)
    Me.grpItem.Location = New System.Drawing.Point(190, 0)
    Me.grpItem.Name = "grpItem"
    Me.grpItem.Size = New System.Drawing.Size(562, 458)
    Me.grpItem.TabIndex = 1
    Me.grpItem.TabStop = False
    '
    'ertbContent
    '
    Me.ertbContent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
    Me.ertbContent.Location = New System.Drawing.Point(8, 60)
    Me.ertbContent.Name = "ertbContent"
    Me.ertbContent.Size = New System.Drawing.Size(544, 358)
    Me.ertbContent.TabIndex = 7
    '
    'btnCancel
    '
    Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
    Me.btnCancel.Enabled = False
    Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
    Me.btnCancel.Location = New System.Drawing.Point(472, 426)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(80, 24)
    Me.btnCancel.TabIndex = 6
    Me.btnCancel.Text = "Cancel"
    '
    'btnSave
    '
    Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnSave.BackColor = System.Drawing.SystemColors.Control
    Me.btnSave.Enabled = False
    Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlText
    Me.btnSave.Location = New System.Drawing.Point(386, 426)
    Me.btnSave.Name = "btnSave"
    Me.btnSave.Size = New System.Drawing.Size(80, 24)
    Me.btnSave.TabIndex = 5
    Me.btnSave.Text = "Save"
    '
    'tbName
    '
    Me.tbName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tbName.Location = New System.Drawing.Point(67, 33)
    Me.tbName.Name = "tbName"
    Me.tbName.Size = New System.Drawing.Size(486, 20)
    Me.tbName.TabIndex = 1
    Me.tbName.Text = ""
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.ForeColor = System.Drawing.Color.MediumBlue
    Me.Label2.Location = New System.Drawing.Point(12, 18)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(114, 16)
    Me.Label2.TabIndex = 2
    Me.Label2.Text = "Selected Item Details:"
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(8, 33)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(51, 20)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "Name:"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'grpList
    '
    Me.grpList.Controls.Add(Me.slItems)
    Me.grpList.Location = New System.Drawing.Point(0, 0)
    Me.grpList.Name = "grpList"
    Me.grpList.Size = New System.Drawing.Size(184, 458)
    Me.grpList.TabIndex = 0
    Me.grpList.TabStop = False
    '
    'RichTextItemsManager
    '
    Me.Controls.Add(Me.C1Sizer1)
    Me.Name = "RichTextItemsManager"
    Me.Size = New System.Drawing.Size(752, 458)
    CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.C1Sizer1.ResumeLayout(False)
    Me.grpItem.ResumeLayout(False)
    Me.grpList.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

End Class
