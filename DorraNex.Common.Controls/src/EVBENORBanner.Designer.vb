Partial Class EVBENORBanner
    Inherits BriroZo.Controls.Banner

    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(EVBENORBanner))
        Me.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(52, Byte), CType(102, Byte))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Name = "EVBENORBanner"
        Me.Size = New System.Drawing.Size(1233, 48)

    End Sub

End Class
