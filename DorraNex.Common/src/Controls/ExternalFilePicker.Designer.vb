Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExternalFilePicker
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
        Me.tblMain = New System.Windows.Forms.TableLayoutPanel
        Me.lblFile = New System.Windows.Forms.Label
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.btnLaunch = New System.Windows.Forms.Button
        Me.erbMain = New BriroZo.RTF.ExtendedRichTextBox
        Me.dlgBrowse = New System.Windows.Forms.OpenFileDialog
        Me.DirtyStateManager = New BriroZo.Components.DirtyStateManager
        Me.tblMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tblMain
        '
        Me.tblMain.ColumnCount = 2
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tblMain.Controls.Add(Me.lblFile, 0, 0)
        Me.tblMain.Controls.Add(Me.btnBrowse, 1, 0)
        Me.tblMain.Controls.Add(Me.btnLaunch, 0, 1)
        Me.tblMain.Controls.Add(Me.erbMain, 0, 2)
        Me.tblMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblMain.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tblMain.Location = New System.Drawing.Point(0, 0)
        Me.tblMain.Margin = New System.Windows.Forms.Padding(0)
        Me.tblMain.Name = "tblMain"
        Me.tblMain.RowCount = 3
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.Size = New System.Drawing.Size(820, 447)
        Me.tblMain.TabIndex = 0
        '
        'lblFile
        '
        Me.lblFile.AutoEllipsis = True
        Me.lblFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFile.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblFile.Location = New System.Drawing.Point(1, 1)
        Me.lblFile.Margin = New System.Windows.Forms.Padding(1)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(738, 22)
        Me.lblFile.TabIndex = 0
        Me.lblFile.Text = "(no file selected)"
        Me.lblFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBrowse
        '
        Me.btnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.Location = New System.Drawing.Point(740, 0)
        Me.btnBrowse.Margin = New System.Windows.Forms.Padding(0)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(80, 24)
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Text = "Browse..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'btnLaunch
        '
        Me.tblMain.SetColumnSpan(Me.btnLaunch, 2)
        Me.btnLaunch.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnLaunch.Enabled = False
        Me.btnLaunch.Location = New System.Drawing.Point(620, 27)
        Me.btnLaunch.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.btnLaunch.Name = "btnLaunch"
        Me.btnLaunch.Size = New System.Drawing.Size(200, 24)
        Me.btnLaunch.TabIndex = 2
        Me.btnLaunch.Text = "View with External Application..."
        Me.btnLaunch.UseVisualStyleBackColor = True
        '
        'erbMain
        '
        Me.erbMain.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tblMain.SetColumnSpan(Me.erbMain, 2)
        Me.erbMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.erbMain.Location = New System.Drawing.Point(3, 57)
        Me.erbMain.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.erbMain.Name = "erbMain"
        Me.erbMain.ReadOnly = True
        Me.erbMain.Size = New System.Drawing.Size(814, 387)
        Me.erbMain.TabIndex = 3
        Me.erbMain.Text = ""
        '
        'dlgBrowse
        '
        Me.dlgBrowse.Filter = "PDF File|*.pdf|RTF File| *.rtf|Text File|*.txt|All Files|*.*"
        Me.dlgBrowse.SupportMultiDottedExtensions = True
        Me.dlgBrowse.Title = "Select a File"
        '
        'ExternalFilePicker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tblMain)
        Me.Name = "ExternalFilePicker"
        Me.Size = New System.Drawing.Size(820, 447)
        Me.tblMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tblMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents btnLaunch As System.Windows.Forms.Button
    Friend WithEvents dlgBrowse As System.Windows.Forms.OpenFileDialog
    Public WithEvents DirtyStateManager As BriroZo.Components.DirtyStateManager
    Friend WithEvents erbMain As BriroZo.RTF.ExtendedRichTextBox

End Class
End Namespace
