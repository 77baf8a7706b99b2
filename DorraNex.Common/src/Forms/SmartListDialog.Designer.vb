Option Compare Text

Namespace Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SmartListDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SmartListDialog))
        Me.btnOK = New System.Windows.Forms.Button
        Me.ShadowPanel1 = New BriroZo.Controls.ShadowPanel
        Me.slItems = New DorraNex.Common.Controls.SmartList
        Me.ShadowPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Location = New System.Drawing.Point(254, 345)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(0)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(64, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'ShadowPanel1
        '
        Me.ShadowPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ShadowPanel1.Controls.Add(Me.slItems)
        Me.ShadowPanel1.Location = New System.Drawing.Point(6, 6)
        Me.ShadowPanel1.Name = "ShadowPanel1"
        Me.ShadowPanel1.Padding = New System.Windows.Forms.Padding(0)
        Me.ShadowPanel1.Size = New System.Drawing.Size(313, 334)
        Me.ShadowPanel1.TabIndex = 0
        Me.ShadowPanel1.Text = "ShadowPanel1"
        '
        'slItems
        '
        Me.slItems.BackColor = System.Drawing.SystemColors.ControlDark
        Me.slItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.slItems.Location = New System.Drawing.Point(2, 2)
        Me.slItems.Margin = New System.Windows.Forms.Padding(0)
        Me.slItems.Name = "slItems"
        Me.slItems.Padding = New System.Windows.Forms.Padding(1)
        Me.slItems.AllowEdit = False
        Me.slItems.ShowExpand = False
        Me.slItems.AllowMoveCopy = False
        Me.slItems.Size = New System.Drawing.Size(309, 330)
        Me.slItems.TabIndex = 0
        Me.slItems.Text = "[Items]"
        '
        'SmartListDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(325, 375)
        Me.Controls.Add(Me.ShadowPanel1)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SmartListDialog"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select {0}"
        Me.ShadowPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents slItems As DorraNex.Common.Controls.SmartList
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents ShadowPanel1 As BriroZo.Controls.ShadowPanel
End Class

End Namespace
