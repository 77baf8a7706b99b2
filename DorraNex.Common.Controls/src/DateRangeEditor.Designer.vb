<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DateRangeEditor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents optDateAndTime As System.Windows.Forms.RadioButton
    Friend WithEvents optDateOnly As System.Windows.Forms.RadioButton
    Friend WithEvents sizerMain As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents chkCompleted As System.Windows.Forms.CheckBox
    Friend WithEvents dtpDateCompleted As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpTimeStarted As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDateStarted As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpTimeCompleted As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblInspectionDateTime As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.sizerMain = New C1.Win.C1Sizer.C1Sizer
        Me.chkCompleted = New System.Windows.Forms.CheckBox
        Me.dtpTimeCompleted = New System.Windows.Forms.DateTimePicker
        Me.dtpDateCompleted = New System.Windows.Forms.DateTimePicker
        Me.dtpTimeStarted = New System.Windows.Forms.DateTimePicker
        Me.dtpDateStarted = New System.Windows.Forms.DateTimePicker
        Me.lblInspectionDateTime = New System.Windows.Forms.Label
        Me.optDateAndTime = New System.Windows.Forms.RadioButton
        Me.optDateOnly = New System.Windows.Forms.RadioButton
        CType(Me.sizerMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sizerMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'sizerMain
        '
        Me.sizerMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sizerMain.BorderWidth = 0
        Me.sizerMain.Controls.Add(Me.chkCompleted)
        Me.sizerMain.Controls.Add(Me.dtpTimeCompleted)
        Me.sizerMain.Controls.Add(Me.dtpDateCompleted)
        Me.sizerMain.Controls.Add(Me.dtpTimeStarted)
        Me.sizerMain.Controls.Add(Me.dtpDateStarted)
        Me.sizerMain.Controls.Add(Me.lblInspectionDateTime)
        Me.sizerMain.GridDefinition = "21.1764705882353:False:True;23.5294117647059:False:True;7.05882352941176:False:Tr" & _
            "ue;21.1764705882353:False:True;23.5294117647059:False:True;" & vbTab & "48.1132075471" & _
            "698:False:False;3.77358490566038:False:True;48.1132075471698:False:False;"
        Me.sizerMain.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.sizerMain.Location = New System.Drawing.Point(0, -2)
        Me.sizerMain.Name = "sizerMain"
        Me.sizerMain.Size = New System.Drawing.Size(212, 85)
        Me.sizerMain.SplitterWidth = 0
        Me.sizerMain.TabIndex = 0
        Me.sizerMain.TabStop = False
        '
        'chkCompleted
        '
        Me.chkCompleted.Checked = True
        Me.chkCompleted.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCompleted.Location = New System.Drawing.Point(0, 44)
        Me.chkCompleted.Name = "chkCompleted"
        Me.chkCompleted.Size = New System.Drawing.Size(212, 18)
        Me.chkCompleted.TabIndex = 8
        Me.chkCompleted.Text = "Specify Date and Time Completed:"
        Me.chkCompleted.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'dtpTimeCompleted
        '
        Me.dtpTimeCompleted.CustomFormat = "h:mm tt"
        Me.dtpTimeCompleted.Enabled = False
        Me.dtpTimeCompleted.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeCompleted.Location = New System.Drawing.Point(110, 62)
        Me.dtpTimeCompleted.Name = "dtpTimeCompleted"
        Me.dtpTimeCompleted.ShowUpDown = True
        Me.dtpTimeCompleted.Size = New System.Drawing.Size(102, 20)
        Me.dtpTimeCompleted.TabIndex = 7
        '
        'dtpDateCompleted
        '
        Me.dtpDateCompleted.Enabled = False
        Me.dtpDateCompleted.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDateCompleted.Location = New System.Drawing.Point(0, 62)
        Me.dtpDateCompleted.Name = "dtpDateCompleted"
        Me.dtpDateCompleted.Size = New System.Drawing.Size(102, 20)
        Me.dtpDateCompleted.TabIndex = 6
        '
        'dtpTimeStarted
        '
        Me.dtpTimeStarted.CustomFormat = "h:mm tt"
        Me.dtpTimeStarted.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeStarted.Location = New System.Drawing.Point(110, 18)
        Me.dtpTimeStarted.Name = "dtpTimeStarted"
        Me.dtpTimeStarted.ShowUpDown = True
        Me.dtpTimeStarted.Size = New System.Drawing.Size(102, 20)
        Me.dtpTimeStarted.TabIndex = 5
        '
        'dtpDateStarted
        '
        Me.dtpDateStarted.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDateStarted.Location = New System.Drawing.Point(0, 18)
        Me.dtpDateStarted.Name = "dtpDateStarted"
        Me.dtpDateStarted.Size = New System.Drawing.Size(102, 20)
        Me.dtpDateStarted.TabIndex = 4
        '
        'lblInspectionDateTime
        '
        Me.lblInspectionDateTime.Location = New System.Drawing.Point(0, 0)
        Me.lblInspectionDateTime.Name = "lblInspectionDateTime"
        Me.lblInspectionDateTime.Size = New System.Drawing.Size(212, 18)
        Me.lblInspectionDateTime.TabIndex = 0
        Me.lblInspectionDateTime.Text = "Inspection Date and Time:"
        Me.lblInspectionDateTime.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'optDateAndTime
        '
        Me.optDateAndTime.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optDateAndTime.Checked = True
        Me.optDateAndTime.Location = New System.Drawing.Point(0, 88)
        Me.optDateAndTime.Name = "optDateAndTime"
        Me.optDateAndTime.Size = New System.Drawing.Size(211, 17)
        Me.optDateAndTime.TabIndex = 1
        Me.optDateAndTime.TabStop = True
        Me.optDateAndTime.Text = "Specify dates and times"
        '
        'optDateOnly
        '
        Me.optDateOnly.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optDateOnly.Location = New System.Drawing.Point(0, 105)
        Me.optDateOnly.Name = "optDateOnly"
        Me.optDateOnly.Size = New System.Drawing.Size(211, 17)
        Me.optDateOnly.TabIndex = 2
        Me.optDateOnly.Text = "Specify dates only"
        '
        'DateRangeEditor
        '
        Me.Controls.Add(Me.optDateOnly)
        Me.Controls.Add(Me.optDateAndTime)
        Me.Controls.Add(Me.sizerMain)
        Me.Name = "DateRangeEditor"
        Me.Size = New System.Drawing.Size(212, 135)
        CType(Me.sizerMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sizerMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
