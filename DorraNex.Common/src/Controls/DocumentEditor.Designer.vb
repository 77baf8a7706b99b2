Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocumentEditor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.chkChangeInLibrary = New System.Windows.Forms.CheckBox
        Me.grpMain = New System.Windows.Forms.GroupBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.DirtyStateManager = New BriroZo.Components.DirtyStateManager
        Me.dlgChooseFile = New System.Windows.Forms.OpenFileDialog
        Me.pnlContent = New System.Windows.Forms.Panel
        Me.efpMain = New DorraNex.Common.Controls.ExternalFilePicker
        Me.ebMain = New DorraNex.Common.Controls.EditBox
        Me.txtTitle = New DorraNex.Common.Controls.SpellCheckTextBox
        Me.grpMain.SuspendLayout()
        Me.pnlContent.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkChangeInLibrary
        '
        Me.chkChangeInLibrary.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkChangeInLibrary.AutoSize = True
        Me.chkChangeInLibrary.Location = New System.Drawing.Point(9, 453)
        Me.chkChangeInLibrary.Margin = New System.Windows.Forms.Padding(4, 4, 0, 4)
        Me.chkChangeInLibrary.Name = "chkChangeInLibrary"
        Me.chkChangeInLibrary.Size = New System.Drawing.Size(155, 17)
        Me.chkChangeInLibrary.TabIndex = 13
        Me.chkChangeInLibrary.Text = "Also apply change to library"
        Me.chkChangeInLibrary.UseVisualStyleBackColor = True
        '
        'grpMain
        '
        Me.grpMain.Controls.Add(Me.pnlContent)
        Me.grpMain.Controls.Add(Me.txtTitle)
        Me.grpMain.Controls.Add(Me.lblTitle)
        Me.grpMain.Controls.Add(Me.chkChangeInLibrary)
        Me.grpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpMain.ForeColor = System.Drawing.Color.Blue
        Me.grpMain.Location = New System.Drawing.Point(0, 0)
        Me.grpMain.Margin = New System.Windows.Forms.Padding(0)
        Me.grpMain.Name = "grpMain"
        Me.grpMain.Size = New System.Drawing.Size(640, 480)
        Me.grpMain.TabIndex = 2
        Me.grpMain.TabStop = False
        Me.grpMain.Text = "Document"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(6, 22)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(38, 13)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "Name:"
        '
        'DirtyStateManager
        '
        '
        'dlgChooseFile
        '
        Me.dlgChooseFile.Filter = "PDF Files|*.pdf|RTF Files|*.rtf|Text Files|*.txt|All Files|*.*"
        Me.dlgChooseFile.InitialDirectory = "C:\"
        Me.dlgChooseFile.Title = "Select Document"
        '
        'pnlContent
        '
        Me.pnlContent.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlContent.Controls.Add(Me.efpMain)
        Me.pnlContent.Controls.Add(Me.ebMain)
        Me.pnlContent.Location = New System.Drawing.Point(9, 48)
        Me.pnlContent.Name = "pnlContent"
        Me.pnlContent.Size = New System.Drawing.Size(622, 398)
        Me.pnlContent.TabIndex = 14
        '
        'efpMain
        '
        Me.efpMain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.efpMain.Location = New System.Drawing.Point(0, 0)
        Me.efpMain.Margin = New System.Windows.Forms.Padding(0)
        Me.efpMain.Name = "efpMain"
        Me.efpMain.Padding = New System.Windows.Forms.Padding(1)
        Me.efpMain.ShowPreview = True
        Me.efpMain.Size = New System.Drawing.Size(622, 272)
        Me.efpMain.TabIndex = 1
        '
        'ebMain
        '
        Me.ebMain.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ebMain.Location = New System.Drawing.Point(0, 272)
        Me.ebMain.Margin = New System.Windows.Forms.Padding(0)
        Me.ebMain.Name = "ebMain"
        Me.ebMain.Padding = New System.Windows.Forms.Padding(1)
        Me.ebMain.ShowHeader = False
        Me.ebMain.Size = New System.Drawing.Size(622, 126)
        Me.ebMain.TabIndex = 0
        Me.ebMain.Text = "Narrative Details:"
        '
        'txtTitle
        '
        Me.txtTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTitle.Location = New System.Drawing.Point(47, 19)
        Me.txtTitle.Margin = New System.Windows.Forms.Padding(6)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(584, 20)
        Me.txtTitle.TabIndex = 3
        '
        'DocumentEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpMain)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "DocumentEditor"
        Me.Size = New System.Drawing.Size(640, 480)
        Me.grpMain.ResumeLayout(False)
        Me.grpMain.PerformLayout()
        Me.pnlContent.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkChangeInLibrary As System.Windows.Forms.CheckBox
    Friend WithEvents grpMain As System.Windows.Forms.GroupBox
    Friend WithEvents txtTitle As DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents ebMain As DorraNex.Common.Controls.EditBox
    Public WithEvents DirtyStateManager As BriroZo.Components.DirtyStateManager
    Friend WithEvents dlgChooseFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents efpMain As DorraNex.Common.Controls.ExternalFilePicker
    Friend WithEvents pnlContent As System.Windows.Forms.Panel

End Class
End Namespace
