<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RestoreActionDialogBase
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblNewName = New System.Windows.Forms.Label()
        Me.tbNewName = New System.Windows.Forms.TextBox()
        Me.rdbtnRestoreNewName = New System.Windows.Forms.RadioButton()
        Me.rdbtnMerge = New System.Windows.Forms.RadioButton()
        Me.rdbtnReplace = New System.Windows.Forms.RadioButton()
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 3)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(314, 216)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Tag = "The {0} '{1}' already exists."
        Me.Label1.Text = "The {0} '{1}' already exists."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblNewName)
        Me.GroupBox1.Controls.Add(Me.tbNewName)
        Me.GroupBox1.Controls.Add(Me.rdbtnRestoreNewName)
        Me.GroupBox1.Controls.Add(Me.rdbtnMerge)
        Me.GroupBox1.Controls.Add(Me.rdbtnReplace)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 63)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(308, 141)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "How would you like to proceed with the restore?"
        '
        'lblNewName
        '
        Me.lblNewName.AutoSize = True
        Me.lblNewName.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblNewName.Location = New System.Drawing.Point(50, 88)
        Me.lblNewName.Name = "lblNewName"
        Me.lblNewName.Size = New System.Drawing.Size(180, 13)
        Me.lblNewName.TabIndex = 4
        Me.lblNewName.Tag = "Please enter a new name for the {0}:"
        Me.lblNewName.Text = "Please enter a new name for the {0}:"
        Me.lblNewName.Visible = False
        '
        'tbNewName
        '
        Me.tbNewName.Location = New System.Drawing.Point(53, 104)
        Me.tbNewName.Name = "tbNewName"
        Me.tbNewName.Size = New System.Drawing.Size(236, 20)
        Me.tbNewName.TabIndex = 3
        Me.tbNewName.Visible = False
        '
        'rdbtnRestoreNewName
        '
        Me.rdbtnRestoreNewName.AutoSize = True
        Me.rdbtnRestoreNewName.Location = New System.Drawing.Point(16, 65)
        Me.rdbtnRestoreNewName.Name = "rdbtnRestoreNewName"
        Me.rdbtnRestoreNewName.Size = New System.Drawing.Size(168, 17)
        Me.rdbtnRestoreNewName.TabIndex = 2
        Me.rdbtnRestoreNewName.Tag = "Restore {0} using a new name"
        Me.rdbtnRestoreNewName.Text = "Restore {0} using a new name"
        Me.rdbtnRestoreNewName.UseVisualStyleBackColor = True
        Me.rdbtnRestoreNewName.Visible = False
        '
        'rdbtnMerge
        '
        Me.rdbtnMerge.AutoSize = True
        Me.rdbtnMerge.Location = New System.Drawing.Point(16, 42)
        Me.rdbtnMerge.Name = "rdbtnMerge"
        Me.rdbtnMerge.Size = New System.Drawing.Size(132, 17)
        Me.rdbtnMerge.TabIndex = 1
        Me.rdbtnMerge.Tag = "Merge with existing {0}"
        Me.rdbtnMerge.Text = "Merge with existing {0}"
        Me.rdbtnMerge.UseVisualStyleBackColor = True
        '
        'rdbtnReplace
        '
        Me.rdbtnReplace.AutoSize = True
        Me.rdbtnReplace.Checked = True
        Me.rdbtnReplace.Location = New System.Drawing.Point(16, 19)
        Me.rdbtnReplace.Name = "rdbtnReplace"
        Me.rdbtnReplace.Size = New System.Drawing.Size(120, 17)
        Me.rdbtnReplace.TabIndex = 0
        Me.rdbtnReplace.TabStop = True
        Me.rdbtnReplace.Tag = "Replace existing {0}"
        Me.rdbtnReplace.Text = "Replace existing {0}"
        Me.rdbtnReplace.UseVisualStyleBackColor = True
        '
        'btnContinue
        '
        Me.btnContinue.Location = New System.Drawing.Point(236, 222)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(75, 23)
        Me.btnContinue.TabIndex = 1
        Me.btnContinue.Text = "Continue"
        Me.btnContinue.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(155, 223)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'RestoreActionDialogBase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(315, 254)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnContinue)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "RestoreActionDialogBase"
        Me.Text = "Restore Action Dialog"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbtnRestoreNewName As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnMerge As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnReplace As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblNewName As System.Windows.Forms.Label
    Friend WithEvents tbNewName As System.Windows.Forms.TextBox

End Class
