Namespace Forms
Partial Class ItemWithNotesDialog
    Inherits BaseForms.ItemEditDialogBase

    Private Sub InitializeComponent()
        Me.grpNarrative = New System.Windows.Forms.GroupBox()
        Me.ebNotes = New DorraNex.Common.Controls.EditBox()
        Me.grpName = New System.Windows.Forms.GroupBox()
        Me.tbName = New DorraNex.Common.Controls.SpellCheckTextBox()
        Me.grpNarrative.SuspendLayout()
        Me.grpName.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(319, 254)
        Me.btnOK.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(392, 254)
        Me.btnCancel.TabIndex = 4
        '
        'chkChangeInLibrary
        '
        Me.chkChangeInLibrary.Location = New System.Drawing.Point(11, 258)
        Me.chkChangeInLibrary.TabIndex = 2
        '
        'grpNarrative
        '
        Me.grpNarrative.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpNarrative.Controls.Add(Me.ebNotes)
        Me.grpNarrative.ForeColor = System.Drawing.Color.MediumBlue
        Me.grpNarrative.Location = New System.Drawing.Point(11, 60)
        Me.grpNarrative.Margin = New System.Windows.Forms.Padding(0, 4, 0, 3)
        Me.grpNarrative.Name = "grpNarrative"
        Me.grpNarrative.Padding = New System.Windows.Forms.Padding(0)
        Me.grpNarrative.Size = New System.Drawing.Size(448, 185)
        Me.grpNarrative.TabIndex = 1
        Me.grpNarrative.TabStop = False
        Me.grpNarrative.Text = "{0} Narrative:"
        '
        'ebNotes
        '
        Me.ebNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ebNotes.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ebNotes.Location = New System.Drawing.Point(10, 19)
        Me.ebNotes.Margin = New System.Windows.Forms.Padding(10, 6, 10, 9)
        Me.ebNotes.Name = "ebNotes"
        Me.ebNotes.Padding = New System.Windows.Forms.Padding(1)
        Me.ebNotes.ShowHeader = False
        Me.ebNotes.Size = New System.Drawing.Size(428, 157)
        Me.ebNotes.TabIndex = 0
        Me.ebNotes.Text = "Narrative Details:"
        '
        'grpName
        '
        Me.grpName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpName.Controls.Add(Me.tbName)
        Me.grpName.ForeColor = System.Drawing.Color.MediumBlue
        Me.grpName.Location = New System.Drawing.Point(11, 9)
        Me.grpName.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.grpName.Name = "grpName"
        Me.grpName.Padding = New System.Windows.Forms.Padding(0)
        Me.grpName.Size = New System.Drawing.Size(448, 47)
        Me.grpName.TabIndex = 0
        Me.grpName.TabStop = False
        Me.grpName.Text = "{0} Name:"
        '
        'tbName
        '
        Me.tbName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbName.Location = New System.Drawing.Point(10, 19)
        Me.tbName.Margin = New System.Windows.Forms.Padding(10, 6, 10, 6)
        Me.tbName.MaxLength = 128
        Me.tbName.Name = "tbName"
        Me.tbName.Size = New System.Drawing.Size(428, 20)
        Me.tbName.TabIndex = 0
        '
        'ItemWithNotesDialog
        '
        Me.AcceptButton = Nothing
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(468, 286)
        Me.Controls.Add(Me.grpNarrative)
        Me.Controls.Add(Me.grpName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MinimumSize = New System.Drawing.Size(340, 240)
        Me.Name = "ItemWithNotesDialog"
        Me.Controls.SetChildIndex(Me.BaseTable, 0)
        Me.Controls.SetChildIndex(Me.grpName, 0)
        Me.Controls.SetChildIndex(Me.grpNarrative, 0)
        Me.grpNarrative.ResumeLayout(False)
        Me.grpName.ResumeLayout(False)
        Me.grpName.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Protected Friend WithEvents tbName As DorraNex.Common.Controls.SpellCheckTextBox
    Protected Friend WithEvents grpName As System.Windows.Forms.GroupBox
    Protected Friend WithEvents ebNotes As DorraNex.Common.Controls.EditBox
    Protected Friend WithEvents grpNarrative As System.Windows.Forms.GroupBox
End Class
End Namespace
