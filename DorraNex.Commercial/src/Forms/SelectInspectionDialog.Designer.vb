Namespace Forms

   Partial Class SelectInspectionDialog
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
      'Required by the Windows Form Designer
      Private components As System.ComponentModel.IContainer

      'NOTE: The following procedure is required by the Windows Form Designer
      'It can be modified using the Windows Form Designer.  
      'Do not modify it using the code editor.
      Friend WithEvents lbInspections As System.Windows.Forms.ListBox
      Friend WithEvents btnSelect As System.Windows.Forms.Button
      Friend WithEvents btnCancel As System.Windows.Forms.Button
      Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
      <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
         Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SelectInspectionDialog))
         Me.lbInspections = New System.Windows.Forms.ListBox
         Me.btnSelect = New System.Windows.Forms.Button
         Me.btnCancel = New System.Windows.Forms.Button
         Me.GroupBox1 = New System.Windows.Forms.GroupBox
         Me.GroupBox1.SuspendLayout()
         Me.SuspendLayout()
         '
         'lbInspections
         '
         Me.lbInspections.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                   Or System.Windows.Forms.AnchorStyles.Left) _
                   Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
         Me.lbInspections.IntegralHeight = False
         Me.lbInspections.Location = New System.Drawing.Point(8, 16)
         Me.lbInspections.Name = "lbInspections"
         Me.lbInspections.Size = New System.Drawing.Size(602, 369)
         Me.lbInspections.TabIndex = 0
         '
         'btnSelect
         '
         Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
         Me.btnSelect.DialogResult = System.Windows.Forms.DialogResult.OK
         Me.btnSelect.Enabled = False
         Me.btnSelect.Location = New System.Drawing.Point(467, 407)
         Me.btnSelect.Name = "btnSelect"
         Me.btnSelect.TabIndex = 1
         Me.btnSelect.Text = "Select..."
         '
         'btnCancel
         '
         Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
         Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
         Me.btnCancel.Location = New System.Drawing.Point(549, 407)
         Me.btnCancel.Name = "btnCancel"
         Me.btnCancel.TabIndex = 2
         Me.btnCancel.Text = "Cancel"
         '
         'GroupBox1
         '
         Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                   Or System.Windows.Forms.AnchorStyles.Left) _
                   Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
         Me.GroupBox1.Controls.Add(Me.lbInspections)
         Me.GroupBox1.Location = New System.Drawing.Point(7, 7)
         Me.GroupBox1.Name = "GroupBox1"
         Me.GroupBox1.Size = New System.Drawing.Size(618, 393)
         Me.GroupBox1.TabIndex = 3
         Me.GroupBox1.TabStop = False
         Me.GroupBox1.Text = "Select Inspection"
         '
         'SelectInspectionDialog
         '
         Me.AcceptButton = Me.btnSelect
         Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
         Me.CancelButton = Me.btnCancel
         Me.ClientSize = New System.Drawing.Size(632, 438)
         Me.ControlBox = False
         Me.Controls.Add(Me.GroupBox1)
         Me.Controls.Add(Me.btnCancel)
         Me.Controls.Add(Me.btnSelect)
         Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
         Me.Name = "SelectInspectionDialog"
         Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
         Me.Text = "Select Inspection..."
         Me.GroupBox1.ResumeLayout(False)
         Me.ResumeLayout(False)

      End Sub

   End Class

End Namespace
