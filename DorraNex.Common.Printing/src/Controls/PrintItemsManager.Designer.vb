Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintItemsManager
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
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel
        Me.AvailablePrintItemsTree = New AvailablePrintItemsTree
        Me.btnRemoveAll = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnAddAll = New System.Windows.Forms.Button
        Me.btnRemove = New System.Windows.Forms.Button
        Me.SelectedPrintItemsList = New PrintItemsList
        Me.tlpMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 5
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMain.Controls.Add(Me.AvailablePrintItemsTree, 0, 0)
        Me.tlpMain.Controls.Add(Me.btnRemoveAll, 2, 7)
        Me.tlpMain.Controls.Add(Me.btnAdd, 2, 1)
        Me.tlpMain.Controls.Add(Me.btnAddAll, 2, 3)
        Me.tlpMain.Controls.Add(Me.btnRemove, 2, 5)
        Me.tlpMain.Controls.Add(Me.SelectedPrintItemsList, 4, 0)
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Location = New System.Drawing.Point(0, 0)
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.RowCount = 9
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 4.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 4.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.tlpMain.Size = New System.Drawing.Size(469, 363)
        Me.tlpMain.TabIndex = 0
        '
        'AvailablePrintItemsTree
        '
        Me.AvailablePrintItemsTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AvailablePrintItemsTree.Location = New System.Drawing.Point(0, 0)
        Me.AvailablePrintItemsTree.Margin = New System.Windows.Forms.Padding(0)
        Me.AvailablePrintItemsTree.Name = "AvailablePrintItemsTree"
        Me.tlpMain.SetRowSpan(Me.AvailablePrintItemsTree, 9)
        Me.AvailablePrintItemsTree.Size = New System.Drawing.Size(181, 363)
        Me.AvailablePrintItemsTree.TabIndex = 0
        Me.AvailablePrintItemsTree.Text = "Items available for printing:"
        '
        'btnRemoveAll
        '
        Me.btnRemoveAll.Enabled = False
        Me.btnRemoveAll.Location = New System.Drawing.Point(189, 188)
        Me.btnRemoveAll.Margin = New System.Windows.Forms.Padding(0)
        Me.btnRemoveAll.Name = "btnRemoveAll"
        Me.btnRemoveAll.Size = New System.Drawing.Size(90, 22)
        Me.btnRemoveAll.TabIndex = 5
        Me.btnRemoveAll.Text = "<< Remove All"
        Me.btnRemoveAll.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Enabled = False
        Me.btnAdd.Location = New System.Drawing.Point(189, 102)
        Me.btnAdd.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(90, 22)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "Select >"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnAddAll
        '
        Me.btnAddAll.Enabled = False
        Me.btnAddAll.Location = New System.Drawing.Point(189, 128)
        Me.btnAddAll.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAddAll.Name = "btnAddAll"
        Me.btnAddAll.Size = New System.Drawing.Size(90, 22)
        Me.btnAddAll.TabIndex = 3
        Me.btnAddAll.Text = "Select All >>"
        Me.btnAddAll.UseVisualStyleBackColor = True
        '
        'btnRemove
        '
        Me.btnRemove.Enabled = False
        Me.btnRemove.Location = New System.Drawing.Point(189, 162)
        Me.btnRemove.Margin = New System.Windows.Forms.Padding(0)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(90, 22)
        Me.btnRemove.TabIndex = 4
        Me.btnRemove.Text = "< Remove"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'SelectedPrintItemsList
        '
        Me.SelectedPrintItemsList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SelectedPrintItemsList.Location = New System.Drawing.Point(287, 0)
        Me.SelectedPrintItemsList.Margin = New System.Windows.Forms.Padding(0)
        Me.SelectedPrintItemsList.Name = "SelectedPrintItemsList"
        Me.tlpMain.SetRowSpan(Me.SelectedPrintItemsList, 9)
        Me.SelectedPrintItemsList.Size = New System.Drawing.Size(182, 363)
        Me.SelectedPrintItemsList.TabIndex = 8
        '
        'PrintItemsManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tlpMain)
        Me.Name = "PrintItemsManager"
        Me.Size = New System.Drawing.Size(469, 363)
        Me.tlpMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents AvailablePrintItemsTree As AvailablePrintItemsTree
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnAddAll As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnRemoveAll As System.Windows.Forms.Button
    Friend WithEvents SelectedPrintItemsList As PrintItemsList

End Class
End Namespace
