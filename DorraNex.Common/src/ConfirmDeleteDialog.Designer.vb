<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConfirmDeleteDialog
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnDelete As BriroZo.Controls.HotButton
    Friend WithEvents AlsazoPanel1 As BriroZo.Controls.AlsazoPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbConfirm As System.Windows.Forms.TextBox
    Friend WithEvents lblItemType As System.Windows.Forms.Label
    Friend WithEvents lblItemToDelete As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnDelete = New BriroZo.Controls.HotButton
        Me.AlsazoPanel1 = New BriroZo.Controls.AlsazoPanel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblItemToDelete = New System.Windows.Forms.Label
        Me.lblItemType = New System.Windows.Forms.Label
        Me.tbConfirm = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.AlsazoPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(164, 250)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnDelete.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnDelete.Enabled = False
        Me.btnDelete.Location = New System.Drawing.Point(77, 250)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(80, 24)
        Me.btnDelete.TabIndex = 1
        Me.btnDelete.Text = "Delete"
        '
        'AlsazoPanel1
        '
        Me.AlsazoPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.AlsazoPanel1.Controls.Add(Me.Label6)
        Me.AlsazoPanel1.Controls.Add(Me.Label5)
        Me.AlsazoPanel1.Controls.Add(Me.Label4)
        Me.AlsazoPanel1.Controls.Add(Me.lblItemToDelete)
        Me.AlsazoPanel1.Controls.Add(Me.lblItemType)
        Me.AlsazoPanel1.Controls.Add(Me.tbConfirm)
        Me.AlsazoPanel1.Controls.Add(Me.Label1)
        Me.AlsazoPanel1.DockPadding.All = 16
        Me.AlsazoPanel1.InnerBorderInsetSize = 8
        Me.AlsazoPanel1.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.RaisedInset
        Me.AlsazoPanel1.Location = New System.Drawing.Point(4, 5)
        Me.AlsazoPanel1.Name = "AlsazoPanel1"
        Me.AlsazoPanel1.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Inset
        Me.AlsazoPanel1.Size = New System.Drawing.Size(309, 238)
        Me.AlsazoPanel1.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.Location = New System.Drawing.Point(18, 159)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(273, 28)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "If you still want to delete this item, type 'YES' in the box below, then click 'D" & _
            "elete'."
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Location = New System.Drawing.Point(18, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(273, 54)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "If you only want to remove this item from the list but would still like to keep a" & _
            " copy for your records, click the 'Cancel' button and use the backup utility ins" & _
            "tead."
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(16, 200)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(142, 14)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Are you sure?"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblItemToDelete
        '
        Me.lblItemToDelete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblItemToDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemToDelete.Location = New System.Drawing.Point(18, 45)
        Me.lblItemToDelete.Name = "lblItemToDelete"
        Me.lblItemToDelete.Size = New System.Drawing.Size(273, 15)
        Me.lblItemToDelete.TabIndex = 1
        Me.lblItemToDelete.Text = "[item]"
        Me.lblItemToDelete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblItemType
        '
        Me.lblItemType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblItemType.Location = New System.Drawing.Point(18, 20)
        Me.lblItemType.Name = "lblItemType"
        Me.lblItemType.Size = New System.Drawing.Size(273, 15)
        Me.lblItemType.TabIndex = 0
        Me.lblItemType.Text = "You are about to delete the following [type]:"
        '
        'tbConfirm
        '
        Me.tbConfirm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbConfirm.Location = New System.Drawing.Point(168, 197)
        Me.tbConfirm.Name = "tbConfirm"
        Me.tbConfirm.Size = New System.Drawing.Size(70, 20)
        Me.tbConfirm.TabIndex = 6
        Me.tbConfirm.Text = ""
        Me.tbConfirm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(18, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(273, 14)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "THIS CANNOT BE UNDONE!"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ConfirmDeleteDialog
        '
        Me.AcceptButton = Me.btnDelete
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(320, 280)
        Me.ControlBox = False
        Me.Controls.Add(Me.AlsazoPanel1)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "ConfirmDeleteDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Confirm Delete"
        Me.AlsazoPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
