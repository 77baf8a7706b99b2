Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InvoiceLineItemEditor
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDescription = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblQuantity = New System.Windows.Forms.Label
        Me.nudQuantity = New System.Windows.Forms.NumericUpDown
        Me.lblCost = New System.Windows.Forms.Label
        Me.txtCost = New System.Windows.Forms.TextBox
        Me.chkTaxable = New System.Windows.Forms.CheckBox
        CType(Me.nudQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(0, 3)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Text = "Description:"
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Location = New System.Drawing.Point(70, 0)
        Me.txtDescription.MaxLength = 128
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(194, 20)
        Me.txtDescription.TabIndex = 0
        '
        'lblQuantity
        '
        Me.lblQuantity.AutoSize = True
        Me.lblQuantity.Location = New System.Drawing.Point(0, 31)
        Me.lblQuantity.Name = "lblQuantity"
        Me.lblQuantity.Text = "Quantity:"
        Me.lblQuantity.Visible = False
        '
        'nudQuantity
        '
        Me.nudQuantity.Location = New System.Drawing.Point(70, 28)
        Me.nudQuantity.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudQuantity.Name = "nudQuantity"
        Me.nudQuantity.Size = New System.Drawing.Size(60, 20)
        Me.nudQuantity.TabIndex = 1
        Me.nudQuantity.Visible = False
        '
        'lblCost
        '
        Me.lblCost.AutoSize = True
        Me.lblCost.Location = New System.Drawing.Point(0, 59)
        Me.lblCost.Name = "lblCost"
        Me.lblCost.Text = "Cost:"
        '
        'txtCost
        '
        Me.txtCost.Location = New System.Drawing.Point(70, 56)
        Me.txtCost.Name = "txtCost"
        Me.txtCost.Size = New System.Drawing.Size(80, 20)
        Me.txtCost.TabIndex = 2
        Me.txtCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkTaxable
        '
        Me.chkTaxable.AutoSize = True
        Me.chkTaxable.Location = New System.Drawing.Point(160, 58)
        Me.chkTaxable.Name = "chkTaxable"
        Me.chkTaxable.TabIndex = 3
        Me.chkTaxable.Text = "Taxable"
        '
        'InvoiceLineItemEditor
        '
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblQuantity)
        Me.Controls.Add(Me.nudQuantity)
        Me.Controls.Add(Me.lblCost)
        Me.Controls.Add(Me.txtCost)
        Me.Controls.Add(Me.chkTaxable)
        Me.Name = "InvoiceLineItemEditor"
        Me.Size = New System.Drawing.Size(264, 84)
        CType(Me.nudQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblQuantity As System.Windows.Forms.Label
    Friend WithEvents nudQuantity As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCost As System.Windows.Forms.Label
    Friend WithEvents txtCost As System.Windows.Forms.TextBox
    Friend WithEvents chkTaxable As System.Windows.Forms.CheckBox

End Class
End Namespace
