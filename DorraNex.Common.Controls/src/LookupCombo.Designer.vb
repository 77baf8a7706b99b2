Option Strict Off
Option Explicit On

Partial Class LookupCombo
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cbtnMain As BriroZo.Controls.ComboButton
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Public WithEvents cbMain As System.Windows.Forms.ComboBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(LookupCombo))
        Me.cbMain = New System.Windows.Forms.ComboBox
        Me.cbtnMain = New BriroZo.Controls.ComboButton
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbMain
        '
        Me.cbMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbMain.Location = New System.Drawing.Point(0, 0)
        Me.cbMain.Name = "cbMain"
        Me.cbMain.Size = New System.Drawing.Size(111, 21)
        Me.cbMain.TabIndex = 0
        '
        'cbtnMain
        '
        Me.cbtnMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtnMain.BackColor = System.Drawing.SystemColors.Control
        Me.cbtnMain.Icon = CType(resources.GetObject("cbtnMain.Icon"), System.Drawing.Icon)
        Me.cbtnMain.Location = New System.Drawing.Point(109, 0)
        Me.cbtnMain.Name = "cbtnMain"
        Me.cbtnMain.PictureOffset = New System.Drawing.Point(0, 0)
        Me.cbtnMain.Size = New System.Drawing.Size(18, 21)
        Me.cbtnMain.TabIndex = 1
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.cbtnMain)
        Me.pnlMain.Controls.Add(Me.cbMain)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(127, 21)
        Me.pnlMain.TabIndex = 2
        '
        'LookupCombo
        '
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "LookupCombo"
        Me.Size = New System.Drawing.Size(127, 21)
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
