Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PaymentTrackingEditor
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
        Me.grpMain = New System.Windows.Forms.GroupBox()
        Me.chkMain = New System.Windows.Forms.CheckBox()
        Me.tblMain = New System.Windows.Forms.TableLayoutPanel()
        Me.lblPaidBy = New System.Windows.Forms.Label()
        Me.txtPaidBy = New System.Windows.Forms.TextBox()
        Me.dtpPaidOn = New System.Windows.Forms.DateTimePicker()
        Me.lblPaidOn = New System.Windows.Forms.Label()
        Me.DirtyStateManager = New BriroZo.Components.DirtyStateManager()
        Me.grpMain.SuspendLayout()
        Me.tblMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpMain
        '
        Me.grpMain.Controls.Add(Me.chkMain)
        Me.grpMain.Controls.Add(Me.tblMain)
        Me.grpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpMain.Location = New System.Drawing.Point(0, 0)
        Me.grpMain.Margin = New System.Windows.Forms.Padding(0)
        Me.grpMain.Name = "grpMain"
        Me.grpMain.Padding = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.grpMain.Size = New System.Drawing.Size(480, 60)
        Me.grpMain.TabIndex = 0
        Me.grpMain.TabStop = False
        Me.grpMain.Text = "                              "
        '
        'chkMain
        '
        Me.chkMain.AutoSize = True
        Me.chkMain.BackColor = System.Drawing.Color.Transparent
        Me.chkMain.Location = New System.Drawing.Point(7, 0)
        Me.chkMain.Name = "chkMain"
        Me.chkMain.Size = New System.Drawing.Size(85, 17)
        Me.chkMain.TabIndex = 0
        Me.chkMain.Text = "Invoice Paid"
        Me.chkMain.UseVisualStyleBackColor = False
        '
        'tblMain
        '
        Me.tblMain.ColumnCount = 4
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblMain.Controls.Add(Me.lblPaidBy, 0, 0)
        Me.tblMain.Controls.Add(Me.txtPaidBy, 1, 0)
        Me.tblMain.Controls.Add(Me.dtpPaidOn, 3, 0)
        Me.tblMain.Controls.Add(Me.lblPaidOn, 2, 0)
        Me.tblMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblMain.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tblMain.Location = New System.Drawing.Point(4, 19)
        Me.tblMain.Margin = New System.Windows.Forms.Padding(0)
        Me.tblMain.Name = "tblMain"
        Me.tblMain.RowCount = 2
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.Size = New System.Drawing.Size(472, 37)
        Me.tblMain.TabIndex = 0
        '
        'lblPaidBy
        '
        Me.lblPaidBy.AutoSize = True
        Me.lblPaidBy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPaidBy.Location = New System.Drawing.Point(0, 0)
        Me.lblPaidBy.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.lblPaidBy.Name = "lblPaidBy"
        Me.lblPaidBy.Size = New System.Drawing.Size(43, 20)
        Me.lblPaidBy.TabIndex = 0
        Me.lblPaidBy.Text = "Paid By"
        Me.lblPaidBy.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'txtPaidBy
        '
        Me.txtPaidBy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPaidBy.Location = New System.Drawing.Point(45, 0)
        Me.txtPaidBy.Margin = New System.Windows.Forms.Padding(0)
        Me.txtPaidBy.MaxLength = 128
        Me.txtPaidBy.Name = "txtPaidBy"
        Me.txtPaidBy.Size = New System.Drawing.Size(274, 20)
        Me.txtPaidBy.TabIndex = 1
        '
        'dtpPaidOn
        '
        Me.dtpPaidOn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpPaidOn.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpPaidOn.Location = New System.Drawing.Point(372, 0)
        Me.dtpPaidOn.Margin = New System.Windows.Forms.Padding(0)
        Me.dtpPaidOn.Name = "dtpPaidOn"
        Me.dtpPaidOn.Size = New System.Drawing.Size(100, 20)
        Me.dtpPaidOn.TabIndex = 2
        '
        'lblPaidOn
        '
        Me.lblPaidOn.AutoSize = True
        Me.lblPaidOn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPaidOn.Location = New System.Drawing.Point(325, 0)
        Me.lblPaidOn.Margin = New System.Windows.Forms.Padding(6, 0, 2, 0)
        Me.lblPaidOn.Name = "lblPaidOn"
        Me.lblPaidOn.Size = New System.Drawing.Size(45, 20)
        Me.lblPaidOn.TabIndex = 3
        Me.lblPaidOn.Text = "Paid On"
        Me.lblPaidOn.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PaymentTrackingEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpMain)
        Me.Name = "PaymentTrackingEditor"
        Me.Size = New System.Drawing.Size(480, 60)
        Me.grpMain.ResumeLayout(False)
        Me.grpMain.PerformLayout()
        Me.tblMain.ResumeLayout(False)
        Me.tblMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpMain As System.Windows.Forms.GroupBox
    Friend WithEvents tblMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblPaidOn As System.Windows.Forms.Label
    Friend WithEvents lblPaidBy As System.Windows.Forms.Label
    Friend WithEvents txtPaidBy As System.Windows.Forms.TextBox
    Friend WithEvents dtpPaidOn As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkMain As System.Windows.Forms.CheckBox
    Public WithEvents DirtyStateManager As BriroZo.Components.DirtyStateManager
End Class
End Namespace
