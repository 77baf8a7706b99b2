Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CreateLibraryDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents cbLibrary As System.Windows.Forms.ComboBox
    Friend WithEvents tbLibraryName As System.Windows.Forms.TextBox
    Friend WithEvents ipnlMain As BriroZo.Controls.AlsazoPanel
    Friend WithEvents lblLibraryName As System.Windows.Forms.Label
    Friend WithEvents lblLibrary As System.Windows.Forms.Label
    Friend WithEvents btnCreate As BriroZo.Controls.HotButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tbNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ipnlMain = New BriroZo.Controls.AlsazoPanel
        Me.lblNotes = New System.Windows.Forms.Label
        Me.tbNotes = New System.Windows.Forms.TextBox
        Me.tbLibraryName = New System.Windows.Forms.TextBox
        Me.lblLibraryName = New System.Windows.Forms.Label
        Me.cbLibrary = New System.Windows.Forms.ComboBox
        Me.lblLibrary = New System.Windows.Forms.Label
        Me.btnCreate = New BriroZo.Controls.HotButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.ipnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'ipnlMain
        '
        Me.ipnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ipnlMain.Controls.Add(Me.lblNotes)
        Me.ipnlMain.Controls.Add(Me.tbNotes)
        Me.ipnlMain.Controls.Add(Me.tbLibraryName)
        Me.ipnlMain.Controls.Add(Me.lblLibraryName)
        Me.ipnlMain.Controls.Add(Me.cbLibrary)
        Me.ipnlMain.Controls.Add(Me.lblLibrary)
        Me.ipnlMain.DockPadding.All = 16
        Me.ipnlMain.InnerBorderInsetSize = 8
        Me.ipnlMain.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Raised
        Me.ipnlMain.Location = New System.Drawing.Point(5, 7)
        Me.ipnlMain.Name = "ipnlMain"
        Me.ipnlMain.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Sunken
        Me.ipnlMain.Size = New System.Drawing.Size(346, 183)
        Me.ipnlMain.TabIndex = 0
        '
        'lblNotes
        '
        Me.lblNotes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNotes.Location = New System.Drawing.Point(16, 47)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(112, 21)
        Me.lblNotes.TabIndex = 2
        Me.lblNotes.Text = "Notes for new library:"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbNotes
        '
        Me.tbNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNotes.Location = New System.Drawing.Point(131, 45)
        Me.tbNotes.Multiline = True
        Me.tbNotes.Name = "tbNotes"
        Me.tbNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbNotes.Size = New System.Drawing.Size(199, 96)
        Me.tbNotes.TabIndex = 3
        Me.tbNotes.Text = ""
        '
        'tbLibraryName
        '
        Me.tbLibraryName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbLibraryName.Location = New System.Drawing.Point(131, 19)
        Me.tbLibraryName.Name = "tbLibraryName"
        Me.tbLibraryName.Size = New System.Drawing.Size(199, 20)
        Me.tbLibraryName.TabIndex = 1
        Me.tbLibraryName.Text = ""
        '
        'lblLibraryName
        '
        Me.lblLibraryName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLibraryName.Location = New System.Drawing.Point(16, 21)
        Me.lblLibraryName.Name = "lblLibraryName"
        Me.lblLibraryName.Size = New System.Drawing.Size(112, 16)
        Me.lblLibraryName.TabIndex = 0
        Me.lblLibraryName.Text = "Name for new library:"
        Me.lblLibraryName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbLibrary
        '
        Me.cbLibrary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbLibrary.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLibrary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLibrary.Location = New System.Drawing.Point(131, 146)
        Me.cbLibrary.Name = "cbLibrary"
        Me.cbLibrary.Size = New System.Drawing.Size(199, 21)
        Me.cbLibrary.TabIndex = 5
        '
        'lblLibrary
        '
        Me.lblLibrary.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblLibrary.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLibrary.Location = New System.Drawing.Point(16, 149)
        Me.lblLibrary.Name = "lblLibrary"
        Me.lblLibrary.Size = New System.Drawing.Size(112, 16)
        Me.lblLibrary.TabIndex = 4
        Me.lblLibrary.Text = "Library to copy from:"
        Me.lblLibrary.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCreate
        '
        Me.btnCreate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCreate.BackColor = System.Drawing.Color.Red
        Me.btnCreate.Enabled = False
        Me.btnCreate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreate.ForeColor = System.Drawing.Color.White
        Me.btnCreate.Location = New System.Drawing.Point(185, 196)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Size = New System.Drawing.Size(80, 24)
        Me.btnCreate.TabIndex = 1
        Me.btnCreate.Text = "Create"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(271, 196)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'CreateLibraryDialog
        '
        Me.AcceptButton = Me.btnCreate
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(357, 226)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnCreate)
        Me.Controls.Add(Me.ipnlMain)
        Me.DockPadding.All = 6
        Me.Name = "CreateLibraryDialog"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Create New Library"
        Me.ipnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
