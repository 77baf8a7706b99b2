Namespace Forms

Partial Class UnitInfoDialog

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents AlsazoPanel1 As BriroZo.Controls.AlsazoPanel
    Friend WithEvents hbtnSave As BriroZo.Controls.HotButton
    Friend WithEvents grpName As System.Windows.Forms.GroupBox
    Friend WithEvents grpNotes As System.Windows.Forms.GroupBox
    Friend WithEvents tbUnitName As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ertbNotes As BriroZo.Controls.EnhancedRichTextBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.AlsazoPanel1 = New BriroZo.Controls.AlsazoPanel
        Me.grpNotes = New System.Windows.Forms.GroupBox
        Me.ertbNotes = New BriroZo.Controls.EnhancedRichTextBox
        Me.grpName = New System.Windows.Forms.GroupBox
        Me.tbUnitName = New System.Windows.Forms.TextBox
        Me.hbtnSave = New BriroZo.Controls.HotButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.AlsazoPanel1.SuspendLayout()
        Me.grpNotes.SuspendLayout()
        Me.grpName.SuspendLayout()
        Me.SuspendLayout()
        '
        'AlsazoPanel1
        '
        Me.AlsazoPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AlsazoPanel1.Controls.Add(Me.grpNotes)
        Me.AlsazoPanel1.Controls.Add(Me.grpName)
        Me.AlsazoPanel1.DockPadding.All = 16
        Me.AlsazoPanel1.InnerBorderInsetSize = 8
        Me.AlsazoPanel1.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.None
        Me.AlsazoPanel1.Location = New System.Drawing.Point(5, 6)
        Me.AlsazoPanel1.Name = "AlsazoPanel1"
        Me.AlsazoPanel1.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Raised
        Me.AlsazoPanel1.Size = New System.Drawing.Size(372, 267)
        Me.AlsazoPanel1.TabIndex = 0
        '
        'grpNotes
        '
        Me.grpNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpNotes.Controls.Add(Me.ertbNotes)
        Me.grpNotes.ForeColor = System.Drawing.Color.MediumBlue
        Me.grpNotes.Location = New System.Drawing.Point(10, 62)
        Me.grpNotes.Name = "grpNotes"
        Me.grpNotes.Size = New System.Drawing.Size(353, 196)
        Me.grpNotes.TabIndex = 1
        Me.grpNotes.TabStop = False
        Me.grpNotes.Text = "Notes:"
        '
        'ertbNotes
        '
        Me.ertbNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ertbNotes.Location = New System.Drawing.Point(9, 18)
        Me.ertbNotes.Name = "ertbNotes"
        Me.ertbNotes.Size = New System.Drawing.Size(334, 168)
        Me.ertbNotes.TabIndex = 1
        '
        'grpName
        '
        Me.grpName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpName.Controls.Add(Me.tbUnitName)
        Me.grpName.ForeColor = System.Drawing.Color.MediumBlue
        Me.grpName.Location = New System.Drawing.Point(10, 8)
        Me.grpName.Name = "grpName"
        Me.grpName.Size = New System.Drawing.Size(353, 49)
        Me.grpName.TabIndex = 0
        Me.grpName.TabStop = False
        Me.grpName.Text = "Unit/Area Name:"
        '
        'tbUnitName
        '
        Me.tbUnitName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbUnitName.Location = New System.Drawing.Point(9, 18)
        Me.tbUnitName.Name = "tbUnitName"
        Me.tbUnitName.Size = New System.Drawing.Size(334, 20)
        Me.tbUnitName.TabIndex = 0
        Me.tbUnitName.Text = ""
        '
        'hbtnSave
        '
        Me.hbtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hbtnSave.BackColor = System.Drawing.Color.Red
        Me.hbtnSave.Enabled = False
        Me.hbtnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.hbtnSave.ForeColor = System.Drawing.Color.White
        Me.hbtnSave.Location = New System.Drawing.Point(211, 279)
        Me.hbtnSave.Name = "hbtnSave"
        Me.hbtnSave.Size = New System.Drawing.Size(80, 24)
        Me.hbtnSave.TabIndex = 1
        Me.hbtnSave.Text = "Save"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(297, 279)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'UnitInfoDialog
        '
        Me.AcceptButton = Me.hbtnSave
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(383, 309)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.hbtnSave)
        Me.Controls.Add(Me.AlsazoPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "UnitInfoDialog"
        Me.Text = "{0} Unit/Area"
        Me.AlsazoPanel1.ResumeLayout(False)
        Me.grpNotes.ResumeLayout(False)
        Me.grpName.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

End Namespace
