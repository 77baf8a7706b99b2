Namespace Forms.BaseForms
Partial Class ItemEditDialogBase
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ItemEditDialogBase))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.chkChangeInLibrary = New System.Windows.Forms.CheckBox()
        Me.DirtyStateManager = New BriroZo.Components.DirtyStateManager()
        Me.BaseTable = New System.Windows.Forms.TableLayoutPanel()
        Me.BaseTable.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(276, 6)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(6, 6, 0, 0)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(67, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(349, 6)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(6, 6, 0, 0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(67, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Close"
        '
        'chkChangeInLibrary
        '
        Me.chkChangeInLibrary.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkChangeInLibrary.AutoSize = True
        Me.chkChangeInLibrary.Location = New System.Drawing.Point(12, 12)
        Me.chkChangeInLibrary.Margin = New System.Windows.Forms.Padding(2, 4, 4, 0)
        Me.chkChangeInLibrary.Name = "chkChangeInLibrary"
        Me.chkChangeInLibrary.Size = New System.Drawing.Size(155, 17)
        Me.chkChangeInLibrary.TabIndex = 3
        Me.chkChangeInLibrary.Text = "Also apply change to &library"
        Me.chkChangeInLibrary.UseVisualStyleBackColor = True
        '
        'DirtyStateManager
        '
        Me.DirtyStateManager.CancelButton = Me.btnCancel
        Me.DirtyStateManager.Enabled = False
        Me.DirtyStateManager.OKButton = Me.btnOK
        '
        'BaseTable
        '
        Me.BaseTable.ColumnCount = 3
        Me.BaseTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.BaseTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.BaseTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.BaseTable.Controls.Add(Me.chkChangeInLibrary, 0, 0)
        Me.BaseTable.Controls.Add(Me.btnCancel, 2, 0)
        Me.BaseTable.Controls.Add(Me.btnOK, 1, 0)
        Me.BaseTable.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BaseTable.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.BaseTable.Location = New System.Drawing.Point(0, 139)
        Me.BaseTable.Margin = New System.Windows.Forms.Padding(0)
        Me.BaseTable.Name = "BaseTable"
        Me.BaseTable.Padding = New System.Windows.Forms.Padding(10, 0, 10, 10)
        Me.BaseTable.RowCount = 1
        Me.BaseTable.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.BaseTable.Size = New System.Drawing.Size(426, 38)
        Me.BaseTable.TabIndex = 4
        '
        'ItemEditDialogBase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(426, 177)
        Me.Controls.Add(Me.BaseTable)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(340, 131)
        Me.Name = "ItemEditDialogBase"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.BaseTable.ResumeLayout(False)
        Me.BaseTable.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Protected Friend WithEvents btnOK As System.Windows.Forms.Button
    Protected Friend WithEvents btnCancel As System.Windows.Forms.Button
    Protected Friend WithEvents chkChangeInLibrary As System.Windows.Forms.CheckBox
    Public WithEvents DirtyStateManager As BriroZo.Components.DirtyStateManager
    Protected Friend WithEvents BaseTable As System.Windows.Forms.TableLayoutPanel
End Class
End Namespace
