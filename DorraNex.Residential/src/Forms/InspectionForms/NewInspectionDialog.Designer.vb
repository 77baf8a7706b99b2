Namespace Forms.InspectionForms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewInspectionDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtName = New DorraNex.Common.Controls.SpellCheckTextBox()
        Me.grpLibraries = New System.Windows.Forms.GroupBox()
        Me.tblLibrary = New System.Windows.Forms.TableLayoutPanel()
        Me.grpNotes = New System.Windows.Forms.GroupBox()
        Me.rtbNotes = New System.Windows.Forms.RichTextBox()
        Me.lstLibraries = New System.Windows.Forms.ListBox()
        Me.GroupBox1.SuspendLayout()
        Me.grpLibraries.SuspendLayout()
        Me.tblLibrary.SuspendLayout()
        Me.grpNotes.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.Enabled = False
        Me.btnSelect.Location = New System.Drawing.Point(162, 318)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(80, 24)
        Me.btnSelect.TabIndex = 3
        Me.btnSelect.Text = "Create"
        Me.btnSelect.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(248, 318)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.ForeColor = System.Drawing.Color.DarkBlue
        Me.GroupBox1.Location = New System.Drawing.Point(6, 9)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.GroupBox1.Size = New System.Drawing.Size(322, 45)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Enter a name for the new inspection:"
        '
        'txtName
        '
        Me.txtName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtName.Location = New System.Drawing.Point(8, 17)
        Me.txtName.Margin = New System.Windows.Forms.Padding(0)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(306, 20)
        Me.txtName.TabIndex = 0
        '
        'grpLibraries
        '
        Me.grpLibraries.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpLibraries.Controls.Add(Me.tblLibrary)
        Me.grpLibraries.ForeColor = System.Drawing.Color.DarkBlue
        Me.grpLibraries.Location = New System.Drawing.Point(6, 60)
        Me.grpLibraries.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.grpLibraries.Name = "grpLibraries"
        Me.grpLibraries.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.grpLibraries.Size = New System.Drawing.Size(322, 252)
        Me.grpLibraries.TabIndex = 1
        Me.grpLibraries.TabStop = False
        Me.grpLibraries.Text = "Select the library on which the new inspection is to be based:"
        '
        'tblLibrary
        '
        Me.tblLibrary.ColumnCount = 1
        Me.tblLibrary.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblLibrary.Controls.Add(Me.grpNotes, 0, 1)
        Me.tblLibrary.Controls.Add(Me.lstLibraries, 0, 0)
        Me.tblLibrary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblLibrary.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tblLibrary.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tblLibrary.Location = New System.Drawing.Point(8, 17)
        Me.tblLibrary.Margin = New System.Windows.Forms.Padding(0)
        Me.tblLibrary.Name = "tblLibrary"
        Me.tblLibrary.RowCount = 2
        Me.tblLibrary.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.tblLibrary.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.tblLibrary.Size = New System.Drawing.Size(306, 227)
        Me.tblLibrary.TabIndex = 0
        '
        'grpNotes
        '
        Me.grpNotes.Controls.Add(Me.rtbNotes)
        Me.grpNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpNotes.ForeColor = System.Drawing.Color.DarkBlue
        Me.grpNotes.Location = New System.Drawing.Point(2, 138)
        Me.grpNotes.Margin = New System.Windows.Forms.Padding(2)
        Me.grpNotes.Name = "grpNotes"
        Me.grpNotes.Padding = New System.Windows.Forms.Padding(6)
        Me.grpNotes.Size = New System.Drawing.Size(302, 87)
        Me.grpNotes.TabIndex = 3
        Me.grpNotes.TabStop = False
        Me.grpNotes.Text = "Library Notes"
        '
        'rtbNotes
        '
        Me.rtbNotes.BackColor = System.Drawing.SystemColors.Control
        Me.rtbNotes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbNotes.Location = New System.Drawing.Point(6, 19)
        Me.rtbNotes.Margin = New System.Windows.Forms.Padding(0)
        Me.rtbNotes.Name = "rtbNotes"
        Me.rtbNotes.ReadOnly = True
        Me.rtbNotes.Size = New System.Drawing.Size(290, 62)
        Me.rtbNotes.TabIndex = 0
        Me.rtbNotes.Text = "Select a library above"
        '
        'lstLibraries
        '
        Me.lstLibraries.DisplayMember = "Name"
        Me.lstLibraries.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstLibraries.FormattingEnabled = True
        Me.lstLibraries.Location = New System.Drawing.Point(2, 2)
        Me.lstLibraries.Margin = New System.Windows.Forms.Padding(2)
        Me.lstLibraries.Name = "lstLibraries"
        Me.lstLibraries.Size = New System.Drawing.Size(302, 121)
        Me.lstLibraries.TabIndex = 2
        Me.lstLibraries.ValueMember = "ID"
        '
        'NewInspectionDialog
        '
        Me.AcceptButton = Me.btnSelect
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(334, 349)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpLibraries)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimumSize = New System.Drawing.Size(260, 310)
        Me.Name = "NewInspectionDialog"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Create Inspection"
        Me.GroupBox1.ResumeLayout(False)
        Me.grpLibraries.ResumeLayout(False)
        Me.tblLibrary.ResumeLayout(False)
        Me.grpNotes.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtName As DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents grpLibraries As System.Windows.Forms.GroupBox
    Friend WithEvents tblLibrary As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents grpNotes As System.Windows.Forms.GroupBox
    Friend WithEvents lstLibraries As System.Windows.Forms.ListBox
    Friend WithEvents rtbNotes As System.Windows.Forms.RichTextBox


End Class
End Namespace
