Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintFormatEditor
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
        Me.grpItems = New System.Windows.Forms.GroupBox()
        Me.treeGroups = New System.Windows.Forms.TreeView()
        Me.grpFormatOptions = New System.Windows.Forms.GroupBox()
        Me.pfoeMain = New PrintFormatObjectEditor()
        Me.DirtyStateManager = New BriroZo.Components.DirtyStateManager()
        Me.grpItems.SuspendLayout()
        Me.grpFormatOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpItems
        '
        Me.grpItems.Controls.Add(Me.treeGroups)
        Me.grpItems.Dock = System.Windows.Forms.DockStyle.Left
        Me.grpItems.Location = New System.Drawing.Point(0, 0)
        Me.grpItems.Margin = New System.Windows.Forms.Padding(0)
        Me.grpItems.Name = "grpItems"
        Me.grpItems.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.grpItems.Size = New System.Drawing.Size(238, 519)
        Me.grpItems.TabIndex = 6
        Me.grpItems.TabStop = False
        Me.grpItems.Text = "Items to Format:"
        '
        'treeGroups
        '
        Me.treeGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeGroups.HideSelection = False
        Me.treeGroups.Location = New System.Drawing.Point(8, 17)
        Me.treeGroups.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.treeGroups.Name = "treeGroups"
        Me.treeGroups.Size = New System.Drawing.Size(222, 494)
        Me.treeGroups.TabIndex = 3
        '
        'grpFormatOptions
        '
        Me.grpFormatOptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFormatOptions.Controls.Add(Me.pfoeMain)
        Me.grpFormatOptions.Location = New System.Drawing.Point(246, 0)
        Me.grpFormatOptions.Margin = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.grpFormatOptions.Name = "grpFormatOptions"
        Me.grpFormatOptions.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.grpFormatOptions.Size = New System.Drawing.Size(362, 519)
        Me.grpFormatOptions.TabIndex = 7
        Me.grpFormatOptions.TabStop = False
        Me.grpFormatOptions.Text = "Object formatting options:"
        '
        'pfoeMain
        '
        Me.pfoeMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pfoeMain.Location = New System.Drawing.Point(8, 17)
        Me.pfoeMain.Margin = New System.Windows.Forms.Padding(0)
        Me.pfoeMain.Name = "pfoeMain"
        Me.pfoeMain.Size = New System.Drawing.Size(346, 494)
        Me.pfoeMain.TabIndex = 4
        '
        'PrintFormatEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpFormatOptions)
        Me.Controls.Add(Me.grpItems)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "PrintFormatEditor"
        Me.Size = New System.Drawing.Size(608, 519)
        Me.grpItems.ResumeLayout(False)
        Me.grpFormatOptions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents treeGroups As System.Windows.Forms.TreeView
    Friend WithEvents pfoeMain As DorraNex.Common.Printing.Formatting.Controls.PrintFormatObjectEditor
    Friend WithEvents grpItems As System.Windows.Forms.GroupBox
    Friend WithEvents grpFormatOptions As System.Windows.Forms.GroupBox
    Public WithEvents DirtyStateManager As BriroZo.Components.DirtyStateManager

End Class
End Namespace
