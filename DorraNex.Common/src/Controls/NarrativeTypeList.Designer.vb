Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NarrativeTypeList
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
    Private Sub InitializeComponent()
        Me.slNarrativeTypes = New DorraNex.Common.Controls.SmartList
        Me.SuspendLayout()
        '
        'slNarrativeTypes
        '
        Me.slNarrativeTypes.AllowMoveCopy = False
        Me.slNarrativeTypes.BackColor = System.Drawing.SystemColors.ControlDark
        Me.slNarrativeTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.slNarrativeTypes.Location = New System.Drawing.Point(0, 0)
        Me.slNarrativeTypes.Name = "slNarrativeTypes"
        Me.slNarrativeTypes.Padding = New System.Windows.Forms.Padding(1)
        Me.slNarrativeTypes.ShowExpand = False
        Me.slNarrativeTypes.Size = New System.Drawing.Size(220, 200)
        Me.slNarrativeTypes.TabIndex = 10
        Me.slNarrativeTypes.Text = "Defined Narrative Types"
        Me.slNarrativeTypes.UseSimpleDelete = DorraNex.Common.Controls.SmartList.UseSimpleDeleteEnum.Normal
        '
        'NarrativeTypeList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.slNarrativeTypes)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "NarrativeTypeList"
        Me.Size = New System.Drawing.Size(220, 200)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents slNarrativeTypes As DorraNex.Common.Controls.SmartList

End Class
End Namespace
