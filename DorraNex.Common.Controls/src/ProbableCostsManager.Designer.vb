Option Explicit On 
Option Strict On

Partial Class ProbableCostsManager
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents grpExpenseDetails As System.Windows.Forms.GroupBox
    Friend WithEvents grpExpenseList As System.Windows.Forms.GroupBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents ProbableCostEditor As DorraNex.Common.Controls.ProbableCostEditor
    Friend WithEvents ProbableCostsList As DorraNex.Common.Controls.ProbableCostsList
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnAddNew As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpExpenseDetails = New System.Windows.Forms.GroupBox
        Me.btnAddNew = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.ProbableCostEditor = New DorraNex.Common.Controls.ProbableCostEditor
        Me.grpExpenseList = New System.Windows.Forms.GroupBox
        Me.ProbableCostsList = New DorraNex.Common.Controls.ProbableCostsList
        Me.btnDelete = New System.Windows.Forms.Button
        Me.grpExpenseDetails.SuspendLayout()
        Me.grpExpenseList.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpExpenseDetails
        '
        Me.grpExpenseDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpExpenseDetails.Controls.Add(Me.btnAddNew)
        Me.grpExpenseDetails.Controls.Add(Me.btnUpdate)
        Me.grpExpenseDetails.Controls.Add(Me.btnClear)
        Me.grpExpenseDetails.Controls.Add(Me.ProbableCostEditor)
        Me.grpExpenseDetails.Location = New System.Drawing.Point(7, 297)
        Me.grpExpenseDetails.Name = "grpExpenseDetails"
        Me.grpExpenseDetails.Size = New System.Drawing.Size(562, 152)
        Me.grpExpenseDetails.TabIndex = 1
        Me.grpExpenseDetails.TabStop = False
        Me.grpExpenseDetails.Text = "Estimate Details"
        '
        'btnAddNew
        '
        Me.btnAddNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddNew.Enabled = False
        Me.btnAddNew.Location = New System.Drawing.Point(314, 120)
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.TabIndex = 1
        Me.btnAddNew.Text = "Add New"
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.Enabled = False
        Me.btnUpdate.Location = New System.Drawing.Point(396, 120)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.TabIndex = 2
        Me.btnUpdate.Text = "Update"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnClear.Location = New System.Drawing.Point(478, 120)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.TabIndex = 3
        Me.btnClear.Text = "Clear"
        '
        'ProbableCostEditor
        '
        Me.ProbableCostEditor.Description = ""
        Me.ProbableCostEditor.Dock = System.Windows.Forms.DockStyle.Top
        Me.ProbableCostEditor.DockPadding.Bottom = 8
        Me.ProbableCostEditor.DockPadding.Left = 6
        Me.ProbableCostEditor.DockPadding.Right = 6
        Me.ProbableCostEditor.DockPadding.Top = 4
        Me.ProbableCostEditor.ProbableCostType = ""
        Me.ProbableCostEditor.Location = New System.Drawing.Point(3, 16)
        Me.ProbableCostEditor.Name = "ProbableCostEditor"
        Me.ProbableCostEditor.Size = New System.Drawing.Size(556, 104)
        Me.ProbableCostEditor.TabIndex = 0
        Me.ProbableCostEditor.UnitCost = 0
        Me.ProbableCostEditor.Units = 0
        '
        'grpExpenseList
        '
        Me.grpExpenseList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpExpenseList.Controls.Add(Me.ProbableCostsList)
        Me.grpExpenseList.Controls.Add(Me.btnDelete)
        Me.grpExpenseList.Location = New System.Drawing.Point(7, 7)
        Me.grpExpenseList.Name = "grpExpenseList"
        Me.grpExpenseList.Size = New System.Drawing.Size(562, 281)
        Me.grpExpenseList.TabIndex = 0
        Me.grpExpenseList.TabStop = False
        Me.grpExpenseList.Text = "Cost Estimates"
        '
        'ProbableCostsList
        '
        Me.ProbableCostsList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProbableCostsList.Location = New System.Drawing.Point(8, 16)
        Me.ProbableCostsList.Name = "ProbableCostsList"
        Me.ProbableCostsList.Size = New System.Drawing.Size(546, 225)
        Me.ProbableCostsList.TabIndex = 0
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Enabled = False
        Me.btnDelete.Location = New System.Drawing.Point(478, 249)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 1
        Me.btnDelete.Text = "&Delete"
        '
        'ProbableCostsManager
        '
        Me.Controls.Add(Me.grpExpenseList)
        Me.Controls.Add(Me.grpExpenseDetails)
        Me.DockPadding.All = 8
        Me.Name = "ProbableCostsManager"
        Me.Size = New System.Drawing.Size(576, 456)
        Me.grpExpenseDetails.ResumeLayout(False)
        Me.grpExpenseList.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
