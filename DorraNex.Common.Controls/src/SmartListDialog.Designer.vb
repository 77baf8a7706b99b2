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

    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents slMain As SmartList
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdClose = New System.Windows.Forms.Button
        Me.slMain = New DorraNex.Common.Controls.SmartList
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdClose.Location = New System.Drawing.Point(193, 360)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(80, 24)
        Me.cmdClose.TabIndex = 0
        Me.cmdClose.Text = "Close"
        '
        'slMain
        '
        Me.slMain.AllowExpand = False
        Me.slMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.slMain.BackColor = System.Drawing.SystemColors.Control
        Me.slMain.Location = New System.Drawing.Point(7, 3)
        Me.slMain.Name = "slMain"
        Me.slMain.RowOrderMode = BriroZo.Controls.SmartGrid.RowOrderModeEnum.Alphabetical
        Me.slMain.SelectedDataRowIndex = -1
        Me.slMain.SelectedItem = Nothing
        Me.slMain.ShowColHeaders = False
        Me.slMain.Size = New System.Drawing.Size(267, 349)
        Me.slMain.TabIndex = 1
        Me.slMain.Text = "SmartList1"
        '
        'SmartListDialog
        '
        Me.AcceptButton = Me.cmdClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(280, 391)
        Me.ControlBox = False
        Me.Controls.Add(Me.slMain)
        Me.Controls.Add(Me.cmdClose)
        Me.Name = "SmartListDialog"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Expanded View"
        Me.ResumeLayout(False)

    End Sub

End Class
