Option Compare Text

Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SpellCheckTextBox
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
        Me.components = New System.ComponentModel.Container
        Me.txtInput = New System.Windows.Forms.TextBox
        Me.mnuContext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolWords = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDiv1 = New System.Windows.Forms.ToolStripSeparator
        Me.toolCut = New System.Windows.Forms.ToolStripMenuItem
        Me.toolCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.toolPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.toolSelect = New System.Windows.Forms.ToolStripMenuItem
        Me.toolDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDiv2 = New System.Windows.Forms.ToolStripSeparator
        Me.toolCheck = New System.Windows.Forms.ToolStripMenuItem
        Me.tblMain = New System.Windows.Forms.TableLayoutPanel
        Me.btnCheck = New System.Windows.Forms.Button
        Me.mnuContext.SuspendLayout()
        Me.tblMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtInput
        '
        Me.txtInput.ContextMenuStrip = Me.mnuContext
        Me.txtInput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInput.Location = New System.Drawing.Point(0, 0)
        Me.txtInput.Margin = New System.Windows.Forms.Padding(0)
        Me.txtInput.Name = "txtInput"
        Me.txtInput.Size = New System.Drawing.Size(80, 20)
        Me.txtInput.TabIndex = 0
        '
        'mnuContext
        '
        Me.mnuContext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolWords, Me.mnuDiv1, Me.toolCut, Me.toolCopy, Me.toolPaste, Me.toolSelect, Me.toolDelete, Me.mnuDiv2, Me.toolCheck})
        Me.mnuContext.Name = "mnuContext"
        Me.mnuContext.Size = New System.Drawing.Size(184, 170)
        '
        'toolWords
        '
        Me.toolWords.Name = "toolWords"
        Me.toolWords.Size = New System.Drawing.Size(183, 22)
        Me.toolWords.Text = "No Synonyms Found"
        '
        'mnuDiv1
        '
        Me.mnuDiv1.Name = "mnuDiv1"
        Me.mnuDiv1.Size = New System.Drawing.Size(180, 6)
        '
        'toolCut
        '
        Me.toolCut.Image = Global.DorraNex.Common.My.Resources.Resources.Toolbar_EditCut
        Me.toolCut.Name = "toolCut"
        Me.toolCut.Size = New System.Drawing.Size(183, 22)
        Me.toolCut.Text = "Cut"
        '
        'toolCopy
        '
        Me.toolCopy.Image = Global.DorraNex.Common.My.Resources.Resources.Toolbar_EditCopy
        Me.toolCopy.Name = "toolCopy"
        Me.toolCopy.Size = New System.Drawing.Size(183, 22)
        Me.toolCopy.Text = "Copy"
        '
        'toolPaste
        '
        Me.toolPaste.Image = Global.DorraNex.Common.My.Resources.Resources.Toolbar_EditPaste
        Me.toolPaste.Name = "toolPaste"
        Me.toolPaste.Size = New System.Drawing.Size(183, 22)
        Me.toolPaste.Text = "Paste"
        '
        'toolSelect
        '
        Me.toolSelect.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolSelect.Name = "toolSelect"
        Me.toolSelect.Size = New System.Drawing.Size(183, 22)
        Me.toolSelect.Text = "Select All"
        '
        'toolDelete
        '
        Me.toolDelete.Image = Global.DorraNex.Common.My.Resources.Resources.Toolbar_Delete
        Me.toolDelete.Name = "toolDelete"
        Me.toolDelete.Size = New System.Drawing.Size(183, 22)
        Me.toolDelete.Text = "Delete"
        '
        'mnuDiv2
        '
        Me.mnuDiv2.Name = "mnuDiv2"
        Me.mnuDiv2.Size = New System.Drawing.Size(180, 6)
        '
        'toolCheck
        '
        Me.toolCheck.Image = Global.DorraNex.Common.My.Resources.Resources.CheckSpellingHS
        Me.toolCheck.Name = "toolCheck"
        Me.toolCheck.Size = New System.Drawing.Size(183, 22)
        Me.toolCheck.Text = "Check Spelling"
        '
        'tblMain
        '
        Me.tblMain.ColumnCount = 2
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tblMain.Controls.Add(Me.btnCheck, 1, 0)
        Me.tblMain.Controls.Add(Me.txtInput, 0, 0)
        Me.tblMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblMain.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tblMain.Location = New System.Drawing.Point(0, 0)
        Me.tblMain.Margin = New System.Windows.Forms.Padding(0)
        Me.tblMain.Name = "tblMain"
        Me.tblMain.RowCount = 1
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.Size = New System.Drawing.Size(100, 20)
        Me.tblMain.TabIndex = 3
        '
        'btnCheck
        '
        Me.btnCheck.BackgroundImage = Global.DorraNex.Common.My.Resources.Resources.CheckSpellingHS
        Me.btnCheck.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCheck.Enabled = False
        Me.btnCheck.Location = New System.Drawing.Point(80, 0)
        Me.btnCheck.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCheck.Name = "btnCheck"
        Me.btnCheck.Size = New System.Drawing.Size(20, 20)
        Me.btnCheck.TabIndex = 1
        Me.btnCheck.UseVisualStyleBackColor = True
        '
        'SpellCheckTextBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tblMain)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "SpellCheckTextBox"
        Me.Size = New System.Drawing.Size(100, 20)
        Me.mnuContext.ResumeLayout(False)
        Me.tblMain.ResumeLayout(False)
        Me.tblMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtInput As System.Windows.Forms.TextBox
    Friend WithEvents tblMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnCheck As System.Windows.Forms.Button
    Friend WithEvents mnuContext As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDiv1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolSelect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDiv2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolWords As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolCheck As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
