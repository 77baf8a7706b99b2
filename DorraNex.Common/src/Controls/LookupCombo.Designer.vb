Option Strict On
Option Explicit On
Namespace Controls
Partial Class LookupCombo
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cbtnMain As BriroZo.Controls.ComboButton
    Public WithEvents cbMain As System.Windows.Forms.ComboBox
    Friend WithEvents pnlMain As System.Windows.Forms.Panel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cbMain = New System.Windows.Forms.ComboBox
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.cbtnMain = New BriroZo.Controls.ComboButton
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbMain
        '
        Me.cbMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbMain.Location = New System.Drawing.Point(0, 0)
        Me.cbMain.Name = "cbMain"
        Me.cbMain.Size = New System.Drawing.Size(94, 21)
        Me.cbMain.TabIndex = 0
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.cbtnMain)
        Me.pnlMain.Controls.Add(Me.cbMain)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(111, 28)
        Me.pnlMain.TabIndex = 2
        '
        'cbtnMain
        '
        Me.cbtnMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtnMain.BackColor = System.Drawing.SystemColors.Control
        Me.cbtnMain.Image = Global.DorraNex.Common.My.Resources.Resources.Toolbar_Pencil
        Me.cbtnMain.ImageType = BriroZo.Enums.ImageTypeEnum.None
        Me.cbtnMain.Location = New System.Drawing.Point(93, 0)
        Me.cbtnMain.Name = "cbtnMain"
        Me.cbtnMain.Size = New System.Drawing.Size(18, 21)
        Me.cbtnMain.TabIndex = 1
        Me.cbtnMain.TabStop = False
        '
        'LookupCombo
        '
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "LookupCombo"
        Me.Size = New System.Drawing.Size(111, 28)
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
