<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MigrationProgressDialog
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
        Me.lblFrom = New System.Windows.Forms.Label
        Me.lblUpto = New System.Windows.Forms.Label
        Me.lblSource = New System.Windows.Forms.Label
        Me.MainProgBar = New System.Windows.Forms.ProgressBar
        Me.grpMessages = New System.Windows.Forms.GroupBox
        Me.lblTarget = New System.Windows.Forms.Label
        Me.MainBgWorker = New System.ComponentModel.BackgroundWorker
        Me.lblProgress = New System.Windows.Forms.Label
        Me.MainSqlMgr = New BriroZo.SQL.SQLManager
        Me.grpMessages.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblFrom.Location = New System.Drawing.Point(29, 25)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(68, 13)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "from Version:"
        '
        'lblUpto
        '
        Me.lblUpto.AutoSize = True
        Me.lblUpto.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblUpto.Location = New System.Drawing.Point(25, 44)
        Me.lblUpto.Name = "lblUpto"
        Me.lblUpto.Size = New System.Drawing.Size(72, 13)
        Me.lblUpto.TabIndex = 1
        Me.lblUpto.Text = "up to Version:"
        '
        'lblSource
        '
        Me.lblSource.AutoSize = True
        Me.lblSource.Location = New System.Drawing.Point(103, 25)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Size = New System.Drawing.Size(40, 13)
        Me.lblSource.TabIndex = 2
        Me.lblSource.Text = "0.0.0.0"
        '
        'MainProgBar
        '
        Me.MainProgBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainProgBar.Location = New System.Drawing.Point(12, 113)
        Me.MainProgBar.Name = "MainProgBar"
        Me.MainProgBar.Size = New System.Drawing.Size(230, 23)
        Me.MainProgBar.TabIndex = 5
        '
        'grpMessages
        '
        Me.grpMessages.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpMessages.Controls.Add(Me.lblTarget)
        Me.grpMessages.Controls.Add(Me.lblFrom)
        Me.grpMessages.Controls.Add(Me.lblUpto)
        Me.grpMessages.Controls.Add(Me.lblSource)
        Me.grpMessages.Location = New System.Drawing.Point(12, 12)
        Me.grpMessages.Margin = New System.Windows.Forms.Padding(3, 3, 3, 9)
        Me.grpMessages.Name = "grpMessages"
        Me.grpMessages.Padding = New System.Windows.Forms.Padding(12)
        Me.grpMessages.Size = New System.Drawing.Size(230, 69)
        Me.grpMessages.TabIndex = 6
        Me.grpMessages.TabStop = False
        Me.grpMessages.Text = "Upgrading Database"
        '
        'lblTarget
        '
        Me.lblTarget.AutoSize = True
        Me.lblTarget.Location = New System.Drawing.Point(103, 44)
        Me.lblTarget.Name = "lblTarget"
        Me.lblTarget.Size = New System.Drawing.Size(40, 13)
        Me.lblTarget.TabIndex = 3
        Me.lblTarget.Text = "0.0.0.0"
        '
        'MainBgWorker
        '
        Me.MainBgWorker.WorkerReportsProgress = True
        '
        'lblProgress
        '
        Me.lblProgress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProgress.AutoSize = True
        Me.lblProgress.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblProgress.Location = New System.Drawing.Point(12, 94)
        Me.lblProgress.Margin = New System.Windows.Forms.Padding(3)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(108, 13)
        Me.lblProgress.TabIndex = 4
        Me.lblProgress.Text = "Processing file 0 of 0."
        '
        'MigrationProgressDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(254, 148)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblProgress)
        Me.Controls.Add(Me.grpMessages)
        Me.Controls.Add(Me.MainProgBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "MigrationProgressDialog"
        Me.Text = "Upgrade In Progress"
        Me.grpMessages.ResumeLayout(False)
        Me.grpMessages.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblUpto As System.Windows.Forms.Label
    Friend WithEvents lblSource As System.Windows.Forms.Label
    Friend WithEvents MainProgBar As System.Windows.Forms.ProgressBar
    Friend WithEvents grpMessages As System.Windows.Forms.GroupBox
    Friend WithEvents MainBgWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblTarget As System.Windows.Forms.Label
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents MainSqlMgr As BriroZo.SQL.SQLManager

End Class
