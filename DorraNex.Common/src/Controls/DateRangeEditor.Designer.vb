Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DateRangeEditor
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
        Me.MainTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.optDateOnly = New System.Windows.Forms.RadioButton()
        Me.dtpDateStarted = New System.Windows.Forms.DateTimePicker()
        Me.optDateTime = New System.Windows.Forms.RadioButton()
        Me.dtpTimeStarted = New System.Windows.Forms.DateTimePicker()
        Me.dtpDateCompleted = New System.Windows.Forms.DateTimePicker()
        Me.dtpTimeCompleted = New System.Windows.Forms.DateTimePicker()
        Me.chkCompleted = New System.Windows.Forms.CheckBox()
        Me.lblDateTime = New System.Windows.Forms.Label()
        Me.gbMain = New System.Windows.Forms.GroupBox()
        Me.MainTableLayoutPanel.SuspendLayout()
        Me.gbMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainTableLayoutPanel
        '
        Me.MainTableLayoutPanel.ColumnCount = 2
        Me.MainTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.MainTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.MainTableLayoutPanel.Controls.Add(Me.optDateOnly, 0, 5)
        Me.MainTableLayoutPanel.Controls.Add(Me.dtpDateStarted, 0, 1)
        Me.MainTableLayoutPanel.Controls.Add(Me.optDateTime, 0, 4)
        Me.MainTableLayoutPanel.Controls.Add(Me.dtpTimeStarted, 1, 1)
        Me.MainTableLayoutPanel.Controls.Add(Me.dtpDateCompleted, 0, 3)
        Me.MainTableLayoutPanel.Controls.Add(Me.dtpTimeCompleted, 1, 3)
        Me.MainTableLayoutPanel.Controls.Add(Me.chkCompleted, 0, 2)
        Me.MainTableLayoutPanel.Controls.Add(Me.lblDateTime, 0, 0)
        Me.MainTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTableLayoutPanel.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.AddColumns
        Me.MainTableLayoutPanel.Location = New System.Drawing.Point(12, 19)
        Me.MainTableLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.MainTableLayoutPanel.Name = "MainTableLayoutPanel"
        Me.MainTableLayoutPanel.RowCount = 7
        Me.MainTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainTableLayoutPanel.Size = New System.Drawing.Size(245, 147)
        Me.MainTableLayoutPanel.TabIndex = 1
        '
        'optDateOnly
        '
        Me.optDateOnly.AutoSize = True
        Me.MainTableLayoutPanel.SetColumnSpan(Me.optDateOnly, 2)
        Me.optDateOnly.Dock = System.Windows.Forms.DockStyle.Fill
        Me.optDateOnly.Location = New System.Drawing.Point(0, 105)
        Me.optDateOnly.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.optDateOnly.Name = "optDateOnly"
        Me.optDateOnly.Size = New System.Drawing.Size(242, 17)
        Me.optDateOnly.TabIndex = 3
        Me.optDateOnly.Text = "Specify Dates Only"
        Me.optDateOnly.UseVisualStyleBackColor = True
        '
        'dtpDateStarted
        '
        Me.dtpDateStarted.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpDateStarted.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDateStarted.Location = New System.Drawing.Point(0, 19)
        Me.dtpDateStarted.Margin = New System.Windows.Forms.Padding(0)
        Me.dtpDateStarted.Name = "dtpDateStarted"
        Me.dtpDateStarted.Size = New System.Drawing.Size(122, 20)
        Me.dtpDateStarted.TabIndex = 0
        '
        'optDateTime
        '
        Me.optDateTime.AutoSize = True
        Me.optDateTime.Checked = True
        Me.MainTableLayoutPanel.SetColumnSpan(Me.optDateTime, 2)
        Me.optDateTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.optDateTime.Location = New System.Drawing.Point(0, 88)
        Me.optDateTime.Margin = New System.Windows.Forms.Padding(0, 6, 3, 0)
        Me.optDateTime.Name = "optDateTime"
        Me.optDateTime.Size = New System.Drawing.Size(242, 17)
        Me.optDateTime.TabIndex = 2
        Me.optDateTime.TabStop = True
        Me.optDateTime.Text = "Specify Dates and Times"
        Me.optDateTime.UseVisualStyleBackColor = True
        '
        'dtpTimeStarted
        '
        Me.dtpTimeStarted.CustomFormat = "h:mm tt"
        Me.dtpTimeStarted.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpTimeStarted.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeStarted.Location = New System.Drawing.Point(128, 19)
        Me.dtpTimeStarted.Margin = New System.Windows.Forms.Padding(6, 0, 0, 0)
        Me.dtpTimeStarted.Name = "dtpTimeStarted"
        Me.dtpTimeStarted.ShowUpDown = True
        Me.dtpTimeStarted.Size = New System.Drawing.Size(117, 20)
        Me.dtpTimeStarted.TabIndex = 1
        '
        'dtpDateCompleted
        '
        Me.dtpDateCompleted.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpDateCompleted.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDateCompleted.Location = New System.Drawing.Point(0, 62)
        Me.dtpDateCompleted.Margin = New System.Windows.Forms.Padding(0)
        Me.dtpDateCompleted.Name = "dtpDateCompleted"
        Me.dtpDateCompleted.Size = New System.Drawing.Size(122, 20)
        Me.dtpDateCompleted.TabIndex = 2
        '
        'dtpTimeCompleted
        '
        Me.dtpTimeCompleted.CustomFormat = "h:mm tt"
        Me.dtpTimeCompleted.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpTimeCompleted.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeCompleted.Location = New System.Drawing.Point(128, 62)
        Me.dtpTimeCompleted.Margin = New System.Windows.Forms.Padding(6, 0, 0, 0)
        Me.dtpTimeCompleted.Name = "dtpTimeCompleted"
        Me.dtpTimeCompleted.ShowUpDown = True
        Me.dtpTimeCompleted.Size = New System.Drawing.Size(117, 20)
        Me.dtpTimeCompleted.TabIndex = 3
        '
        'chkCompleted
        '
        Me.chkCompleted.AutoSize = True
        Me.chkCompleted.Checked = True
        Me.chkCompleted.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MainTableLayoutPanel.SetColumnSpan(Me.chkCompleted, 2)
        Me.chkCompleted.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkCompleted.Location = New System.Drawing.Point(0, 45)
        Me.chkCompleted.Margin = New System.Windows.Forms.Padding(0, 6, 3, 0)
        Me.chkCompleted.Name = "chkCompleted"
        Me.chkCompleted.Size = New System.Drawing.Size(242, 17)
        Me.chkCompleted.TabIndex = 4
        Me.chkCompleted.Text = "Specify Date and Time Completed:"
        Me.chkCompleted.UseVisualStyleBackColor = True
        '
        'lblDateTime
        '
        Me.lblDateTime.AutoSize = True
        Me.MainTableLayoutPanel.SetColumnSpan(Me.lblDateTime, 2)
        Me.lblDateTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDateTime.Location = New System.Drawing.Point(0, 0)
        Me.lblDateTime.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDateTime.Name = "lblDateTime"
        Me.lblDateTime.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.lblDateTime.Size = New System.Drawing.Size(245, 19)
        Me.lblDateTime.TabIndex = 5
        Me.lblDateTime.Text = "lblDateTime"
        '
        'gbMain
        '
        Me.gbMain.Controls.Add(Me.MainTableLayoutPanel)
        Me.gbMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbMain.Location = New System.Drawing.Point(0, 0)
        Me.gbMain.Name = "gbMain"
        Me.gbMain.Padding = New System.Windows.Forms.Padding(12, 6, 12, 0)
        Me.gbMain.Size = New System.Drawing.Size(269, 166)
        Me.gbMain.TabIndex = 2
        Me.gbMain.TabStop = False
        Me.gbMain.Text = "Edit Schedule"
        '
        'DateRangeEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbMain)
        Me.Name = "DateRangeEditor"
        Me.Size = New System.Drawing.Size(269, 166)
        Me.MainTableLayoutPanel.ResumeLayout(False)
        Me.MainTableLayoutPanel.PerformLayout()
        Me.gbMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainTableLayoutPanel As TableLayoutPanel
    Friend WithEvents dtpDateStarted As DateTimePicker
    Friend WithEvents dtpTimeStarted As DateTimePicker
    Friend WithEvents dtpDateCompleted As DateTimePicker
    Friend WithEvents dtpTimeCompleted As DateTimePicker
    Friend WithEvents chkCompleted As CheckBox
    Friend WithEvents optDateTime As RadioButton
    Friend WithEvents optDateOnly As RadioButton
    Friend WithEvents gbMain As GroupBox
    Friend WithEvents lblDateTime As Label
End Class
End Namespace
