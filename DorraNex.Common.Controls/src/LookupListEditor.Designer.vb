Option Strict Off
Option Explicit On

Partial Class LookupListEditor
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
    Friend WithEvents dlbMain As BriroZo.Controls.DragListBox
    Friend WithEvents abMain As AxActiveBarLibrary.AxActiveBar
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(LookupListEditor))
        Me.dlbMain = New BriroZo.Controls.DragListBox
        Me.abMain = New AxActiveBarLibrary.AxActiveBar
        CType(Me.abMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dlbMain
        '
        Me.dlbMain.AllowDragOutside = True
        Me.dlbMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dlbMain.IntegralHeight = False
        Me.dlbMain.Location = New System.Drawing.Point(0, 0)
        Me.dlbMain.Name = "dlbMain"
        Me.dlbMain.Size = New System.Drawing.Size(192, 144)
        Me.dlbMain.TabIndex = 3
        '
        'abMain
        '
        Me.abMain.Enabled = True
        Me.abMain.Location = New System.Drawing.Point(104, 70)
        Me.abMain.Name = "abMain"
        Me.abMain.OcxState = CType(resources.GetObject("abMain.OcxState"), System.Windows.Forms.AxHost.State)
        Me.abMain.Size = New System.Drawing.Size(32, 32)
        Me.abMain.TabIndex = 4
        '
        'LookupListEditor
        '
        Me.Controls.Add(Me.abMain)
        Me.Controls.Add(Me.dlbMain)
        Me.Name = "LookupListEditor"
        Me.Size = New System.Drawing.Size(192, 144)
        CType(Me.abMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
