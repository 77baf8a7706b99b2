Partial Class SmartGrid
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents flexMain As BriroZo.Controls.FlexGridEx
    Friend WithEvents Button1 As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.flexMain = New BriroZo.Controls.FlexGridEx()
        CType(Me.flexMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'flexMain
        '
        Me.flexMain.AllowEditing = False
        Me.flexMain.ColumnInfo = "2,0,0,0,0,85,Columns:"
        Me.flexMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flexMain.EditOptions = C1.Win.C1FlexGrid.EditFlags.AutoSearch
        Me.flexMain.ExtendLastCol = True
        Me.flexMain.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.flexMain.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None
        Me.flexMain.Location = New System.Drawing.Point(0, 0)
        Me.flexMain.Name = "flexMain"
        Me.flexMain.Rows.Count = 4
        Me.flexMain.Rows.DefaultSize = 17
        Me.flexMain.Rows.Fixed = 0
        Me.flexMain.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.flexMain.Size = New System.Drawing.Size(387, 262)
        Me.flexMain.StyleInfo = "Normal{Font:Microsoft Sans Serif, 8.25pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fix" & _
            "ed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{Ba" & _
            "ckColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search" & _
            "{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRo" & _
            "w{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:Window;Border:None,1,Black,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumn" & _
            "Header{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{" & _
            "BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Sub" & _
            "total2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "S" & _
            "ubtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.flexMain.TabIndex = 1
        '
        'SmartGrid
        '
        Me.Controls.Add(Me.flexMain)
        Me.Name = "SmartGrid"
        Me.Size = New System.Drawing.Size(387, 262)
        CType(Me.flexMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
