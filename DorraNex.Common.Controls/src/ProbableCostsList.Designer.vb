Partial Class ProbableCostsList
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents fgProbableCosts As BriroZo.Controls.FlexGridEx
    Friend WithEvents dsProbableCosts As DorraNex.Common.DataSets.ProbableCostsDataSetEx

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.fgProbableCosts = New BriroZo.Controls.FlexGridEx
        Me.dsProbableCosts = New DorraNex.Common.DataSets.ProbableCostsDataSetEx
        Me.pnlMain = New System.Windows.Forms.Panel
        CType(Me.fgProbableCosts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsProbableCosts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'fgProbableCosts
        '
        Me.fgProbableCosts.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.fgProbableCosts.AllowEditing = False
        Me.fgProbableCosts.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.fgProbableCosts.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.fgProbableCosts.ColumnInfo = "5,0,0,0,0,85,Columns:0{Width:96;Name:""Type"";Caption:""Cost Type"";Style:""DataType:S" & _
            "ystem.String;TextAlign:LeftCenter;"";StyleFixed:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Wi" & _
            "dth:68;Name:""Description"";Caption:""Description"";Style:""DataType:System.String;T" & _
            "extAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:48;Name:""Units"";Caption:""Units"";Style:""DataType:System." & _
            "Single;TextAlign:RightCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:64;Name:" & _
            """UnitCost"";Caption:""Unit Cost"";Style:""Format:""""#,#.00"""";DataType:System.Single;" & _
            "TextAlign:RightCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:100;Name:""To" & _
            "talCost"";Caption:""Total Cost"";AllowEditing:False;Style:""Format:""""#,#.00"""";Data" & _
            "Type:System.Single;TextAlign:RightCenter;"";StyleFixed:""TextAlign:CenterCenter;""" & _
            ";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.fgProbableCosts.DataSource = Me.dsProbableCosts.ProbableCosts
        Me.fgProbableCosts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fgProbableCosts.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.fgProbableCosts.Location = New System.Drawing.Point(0, 0)
        Me.fgProbableCosts.Name = "fgProbableCosts"
        Me.fgProbableCosts.Rows.Count = 1
        Me.fgProbableCosts.Rows.DefaultSize = 17
        Me.fgProbableCosts.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgProbableCosts.ShowSort = False
        Me.fgProbableCosts.Size = New System.Drawing.Size(628, 468)
        Me.fgProbableCosts.SpringColMinWidth = 40
        Me.fgProbableCosts.SpringColName = Nothing
        Me.fgProbableCosts.StyleInfo = "Normal{Font:Microsoft Sans Serif, 8.25pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:Con" & _
            "trol;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:" & _
            "Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "F" & _
            "ocus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fr" & _
            "ozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:Window;Border:None," & _
            "1,Black,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTot" & _
            "al{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Sub" & _
            "total1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColo" & _
            "r:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subto" & _
            "tal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeC" & _
            "olor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.fgProbableCosts.TabIndex = 0
        '
        'dsProbableCosts
        '
        Me.dsProbableCosts.DataSetName = "dsProbableCosts"
        Me.dsProbableCosts.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'pnlMain
        '
        Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMain.Controls.Add(Me.fgProbableCosts)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(632, 472)
        Me.pnlMain.TabIndex = 1
        '
        'ProbableCostsList
        '
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "ProbableCostsList"
        Me.Size = New System.Drawing.Size(632, 472)
        CType(Me.fgProbableCosts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsProbableCosts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#Region "Designer Properties and Indexers"

    Friend WithEvents pnlMain As System.Windows.Forms.Panel
#End Region
End Class
