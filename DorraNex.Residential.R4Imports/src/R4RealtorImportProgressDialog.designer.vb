<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class R4RealtorImportProgressDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(R4RealtorImportProgressDialog))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblReportList = New System.Windows.Forms.Label()
        Me.lblInspection = New System.Windows.Forms.Label()
        Me.lblReportListName = New System.Windows.Forms.Label()
        Me.lblInspectionName = New System.Windows.Forms.Label()
        Me.ImportThreadWorker = New System.ComponentModel.BackgroundWorker()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.PictureBox1, 2)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(3, 95)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(311, 91)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(12, 8, 12, 12)
        Me.GroupBox1.Size = New System.Drawing.Size(341, 242)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Import Progress"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblReportList, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblInspection, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblReportListName, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblInspectionName, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(9, 38)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 51.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 49.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 102.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(317, 189)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'lblReportList
        '
        Me.lblReportList.AutoSize = True
        Me.lblReportList.Location = New System.Drawing.Point(3, 0)
        Me.lblReportList.Name = "lblReportList"
        Me.lblReportList.Size = New System.Drawing.Size(61, 13)
        Me.lblReportList.TabIndex = 2
        Me.lblReportList.Text = "Report List:"
        '
        'lblInspection
        '
        Me.lblInspection.AutoSize = True
        Me.lblInspection.Location = New System.Drawing.Point(3, 44)
        Me.lblInspection.Name = "lblInspection"
        Me.lblInspection.Size = New System.Drawing.Size(59, 13)
        Me.lblInspection.TabIndex = 3
        Me.lblInspection.Text = "Inspection:"
        '
        'lblReportListName
        '
        Me.lblReportListName.AutoSize = True
        Me.lblReportListName.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblReportListName.Location = New System.Drawing.Point(161, 0)
        Me.lblReportListName.Name = "lblReportListName"
        Me.lblReportListName.Size = New System.Drawing.Size(64, 13)
        Me.lblReportListName.TabIndex = 4
        Me.lblReportListName.Text = "[Report List]"
        '
        'lblInspectionName
        '
        Me.lblInspectionName.AutoSize = True
        Me.lblInspectionName.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblInspectionName.Location = New System.Drawing.Point(161, 44)
        Me.lblInspectionName.Name = "lblInspectionName"
        Me.lblInspectionName.Size = New System.Drawing.Size(62, 13)
        Me.lblInspectionName.TabIndex = 5
        Me.lblInspectionName.Text = "[Inspection]"
        '
        'ImportThreadWorker
        '
        Me.ImportThreadWorker.WorkerReportsProgress = True
        '
        'R4RealtorImportProgressDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(365, 266)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "R4RealtorImportProgressDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Importing Contact..."
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ImportThreadWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblReportList As System.Windows.Forms.Label
    Friend WithEvents lblInspection As System.Windows.Forms.Label
    Friend WithEvents lblReportListName As System.Windows.Forms.Label
    Friend WithEvents lblInspectionName As System.Windows.Forms.Label
End Class
