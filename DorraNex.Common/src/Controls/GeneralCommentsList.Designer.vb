Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GeneralCommentsList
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
        Me.slComments = New SmartList
        Me.slvComments = New GeneralCommentsSmartListView
        Me.SuspendLayout()
        '
        'slComments
        '
        Me.slComments.BackColor = System.Drawing.SystemColors.ControlDark
        Me.slComments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.slComments.HeaderVisible = False
        Me.slComments.Location = New System.Drawing.Point(1, 1)
        Me.slComments.Name = "slComments"
        Me.slComments.Padding = New System.Windows.Forms.Padding(1)
        Me.slComments.ShowExpand = False
        Me.slComments.ShowInPlaceEditor = True
        Me.slComments.AllowMoveCopy = False
        Me.slComments.Size = New System.Drawing.Size(251, 222)
        Me.slComments.SmartListView = Me.slvComments
        Me.slComments.TabIndex = 0
        Me.slComments.Text = "General Comments"
        '
        'GeneralCommentsList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Controls.Add(Me.slComments)
        Me.Name = "GeneralCommentsList"
        Me.Padding = New System.Windows.Forms.Padding(1)
        Me.Size = New System.Drawing.Size(253, 224)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents slComments As SmartList
    Friend WithEvents slvComments As GeneralCommentsSmartListView

End Class
End Namespace
