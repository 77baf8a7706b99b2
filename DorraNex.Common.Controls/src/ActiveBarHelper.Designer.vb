Partial Class ActiveBarHelper
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents _CommonActiveBar As AxActiveBarLibrary.AxActiveBar

    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ActiveBarHelper))
        Me._CommonActiveBar = New AxActiveBarLibrary.AxActiveBar
        CType(Me._CommonActiveBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_CommonActiveBar
        '
        Me._CommonActiveBar.Enabled = True
        Me._CommonActiveBar.Location = New System.Drawing.Point(25, 19)
        Me._CommonActiveBar.Name = "_CommonActiveBar"
        Me._CommonActiveBar.OcxState = CType(resources.GetObject("_CommonActiveBar.OcxState"), System.Windows.Forms.AxHost.State)
        Me._CommonActiveBar.Size = New System.Drawing.Size(32, 32)
        Me._CommonActiveBar.TabIndex = 1
        '
        'ActiveBarHelper
        '
        Me.Controls.Add(Me._CommonActiveBar)
        Me.Name = "ActiveBarHelper"
        Me.Size = New System.Drawing.Size(150, 84)
        CType(Me._CommonActiveBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
