Namespace Controls

#Region " Class 'PrintFormatObjectEditor' "

  Partial Class PrintFormatObjectEditor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
      If disposing Then
        If Not (components Is Nothing) Then
          components.Dispose()
        End If
      End If
      MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents grpMain As System.Windows.Forms.GroupBox
    Friend WithEvents tbDebug As System.Windows.Forms.TextBox
    Friend WithEvents lblFontPreview As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
      Me.grpMain = New System.Windows.Forms.GroupBox
      Me.tbDebug = New System.Windows.Forms.TextBox
      Me.lblFontPreview = New System.Windows.Forms.Label
      Me.grpMain.SuspendLayout()
      Me.SuspendLayout()
      '
      'grpMain
      '
      Me.grpMain.Controls.Add(Me.tbDebug)
      Me.grpMain.Controls.Add(Me.lblFontPreview)
      Me.grpMain.Dock = System.Windows.Forms.DockStyle.Fill
      Me.grpMain.Location = New System.Drawing.Point(0, 0)
      Me.grpMain.Name = "grpMain"
      Me.grpMain.Size = New System.Drawing.Size(328, 352)
      Me.grpMain.TabIndex = 0
      Me.grpMain.TabStop = False
      Me.grpMain.Text = "Print Format Options"
      '
      'tbDebug
      '
      Me.tbDebug.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                  Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
      Me.tbDebug.Location = New System.Drawing.Point(8, 96)
      Me.tbDebug.Multiline = True
      Me.tbDebug.Name = "tbDebug"
      Me.tbDebug.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
      Me.tbDebug.Size = New System.Drawing.Size(312, 248)
      Me.tbDebug.TabIndex = 1
      Me.tbDebug.Text = "[Debug]"
      '
      'lblFontPreview
      '
      Me.lblFontPreview.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.lblFontPreview.BackColor = System.Drawing.SystemColors.Window
      Me.lblFontPreview.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
      Me.lblFontPreview.Location = New System.Drawing.Point(8, 16)
      Me.lblFontPreview.Name = "lblFontPreview"
      Me.lblFontPreview.Size = New System.Drawing.Size(312, 72)
      Me.lblFontPreview.TabIndex = 0
      Me.lblFontPreview.Text = "Label1"
      Me.lblFontPreview.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'PrintFormatObjectEditor
      '
      Me.Controls.Add(Me.grpMain)
      Me.Name = "PrintFormatObjectEditor"
      Me.Size = New System.Drawing.Size(328, 352)
      Me.grpMain.ResumeLayout(False)
      Me.ResumeLayout(False)

    End Sub

  End Class

#End Region

End Namespace
