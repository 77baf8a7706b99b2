<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class R4ImportProgressDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(R4ImportProgressDialog))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.lblNarrative = New System.Windows.Forms.Label
        Me.lblComponent = New System.Windows.Forms.Label
        Me.lblCategory = New System.Windows.Forms.Label
        Me.lblSection = New System.Windows.Forms.Label
        Me.lblLibrary = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblNarrativePicture = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ImportThreadWorker = New System.ComponentModel.BackgroundWorker
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblNarrative, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblComponent, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblCategory, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSection, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblLibrary, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblNarrativePicture, 1, 5)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 21)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(290, 230)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'lblNarrative
        '
        Me.lblNarrative.AutoEllipsis = True
        Me.lblNarrative.AutoSize = True
        Me.lblNarrative.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNarrative.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblNarrative.Location = New System.Drawing.Point(95, 84)
        Me.lblNarrative.Margin = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.lblNarrative.Name = "lblNarrative"
        Me.lblNarrative.Size = New System.Drawing.Size(180, 32)
        Me.lblNarrative.TabIndex = 9
        Me.lblNarrative.Text = "[Narrative]"
        Me.lblNarrative.UseMnemonic = False
        '
        'lblComponent
        '
        Me.lblComponent.AutoEllipsis = True
        Me.lblComponent.AutoSize = True
        Me.lblComponent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblComponent.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblComponent.Location = New System.Drawing.Point(95, 63)
        Me.lblComponent.Margin = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.lblComponent.Name = "lblComponent"
        Me.lblComponent.Size = New System.Drawing.Size(180, 13)
        Me.lblComponent.TabIndex = 8
        Me.lblComponent.Text = "[Component]"
        Me.lblComponent.UseMnemonic = False
        '
        'lblCategory
        '
        Me.lblCategory.AutoEllipsis = True
        Me.lblCategory.AutoSize = True
        Me.lblCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCategory.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblCategory.Location = New System.Drawing.Point(95, 42)
        Me.lblCategory.Margin = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(180, 13)
        Me.lblCategory.TabIndex = 7
        Me.lblCategory.Text = "[Category]"
        Me.lblCategory.UseMnemonic = False
        '
        'lblSection
        '
        Me.lblSection.AutoEllipsis = True
        Me.lblSection.AutoSize = True
        Me.lblSection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSection.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblSection.Location = New System.Drawing.Point(95, 21)
        Me.lblSection.Margin = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.lblSection.Name = "lblSection"
        Me.lblSection.Size = New System.Drawing.Size(180, 13)
        Me.lblSection.TabIndex = 6
        Me.lblSection.Text = "[Section]"
        Me.lblSection.UseMnemonic = False
        '
        'lblLibrary
        '
        Me.lblLibrary.AutoEllipsis = True
        Me.lblLibrary.AutoSize = True
        Me.lblLibrary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLibrary.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblLibrary.Location = New System.Drawing.Point(95, 0)
        Me.lblLibrary.Margin = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.lblLibrary.Name = "lblLibrary"
        Me.lblLibrary.Size = New System.Drawing.Size(180, 13)
        Me.lblLibrary.TabIndex = 5
        Me.lblLibrary.Text = "[Library]"
        Me.lblLibrary.UseMnemonic = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Library:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(0, 21)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Section:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(0, 42)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Category:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(0, 63)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Component:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(0, 84)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 32)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Narrative:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Location = New System.Drawing.Point(3, 124)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 35)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Narrative Picture:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNarrativePicture
        '
        Me.lblNarrativePicture.AutoEllipsis = True
        Me.lblNarrativePicture.AutoSize = True
        Me.lblNarrativePicture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNarrativePicture.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblNarrativePicture.Location = New System.Drawing.Point(98, 124)
        Me.lblNarrativePicture.Name = "lblNarrativePicture"
        Me.lblNarrativePicture.Size = New System.Drawing.Size(174, 35)
        Me.lblNarrativePicture.TabIndex = 11
        Me.lblNarrativePicture.Text = "[Narrative Picture]"
        Me.lblNarrativePicture.UseMnemonic = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 240)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(290, 59)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(12, 8, 12, 12)
        Me.GroupBox1.Size = New System.Drawing.Size(314, 309)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Import Progress"
        '
        'ImportThreadWorker
        '
        Me.ImportThreadWorker.WorkerReportsProgress = True
        '
        'R4ImportProgressDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(338, 333)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "ImportProgressDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Importing Library..."
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblNarrative As System.Windows.Forms.Label
    Friend WithEvents lblComponent As System.Windows.Forms.Label
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents lblSection As System.Windows.Forms.Label
    Friend WithEvents lblLibrary As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ImportThreadWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblNarrativePicture As System.Windows.Forms.Label
End Class
