Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DistanceBox
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DistanceBox))
        Me.cbtnDistance = New BriroZo.Controls.ComboButton
        Me.dtbDistance = New DorraNex.Common.Controls.DistanceBox.DistanceTextBox
        Me.DirtyStateManager = New BriroZo.Components.DirtyStateManager
        Me.SuspendLayout()
        '
        'cbtnDistance
        '
        Me.cbtnDistance.Image = CType(resources.GetObject("cbtnDistance.Image"), System.Drawing.Image)
        Me.cbtnDistance.ImageType = BriroZo.Enums.ImageTypeEnum.Embedded
        Me.cbtnDistance.LinkedControl = Me.dtbDistance
        Me.cbtnDistance.Location = New System.Drawing.Point(256, 0)
        Me.cbtnDistance.Name = "cbtnDistance"
        Me.cbtnDistance.Size = New System.Drawing.Size(18, 20)
        Me.cbtnDistance.TabIndex = 6
        Me.cbtnDistance.Text = "ComboButton1"
        '
        'dtbDistance
        '
        Me.dtbDistance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtbDistance.Location = New System.Drawing.Point(0, 0)
        Me.dtbDistance.Name = "dtbDistance"
        Me.dtbDistance.Size = New System.Drawing.Size(257, 20)
        Me.dtbDistance.TabIndex = 7
        Me.dtbDistance.Value = Nothing
        '
        'DirtyStateManager
        '
        Me.DirtyStateManager.CancelButton = Nothing
        Me.DirtyStateManager.Enabled = False
        Me.DirtyStateManager.OKButton = Nothing
        '
        'DistanceBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cbtnDistance)
        Me.Controls.Add(Me.dtbDistance)
        Me.Name = "DistanceBox"
        Me.Size = New System.Drawing.Size(274, 58)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbtnDistance As BriroZo.Controls.ComboButton
    Friend WithEvents dtbDistance As DorraNex.Common.Controls.DistanceBox.DistanceTextBox
    Friend WithEvents DirtyStateManager As BriroZo.Components.DirtyStateManager

End Class
End Namespace
