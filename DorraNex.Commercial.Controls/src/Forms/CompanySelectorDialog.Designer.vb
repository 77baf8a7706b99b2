Namespace Forms

Partial Class CompanySelectorDialog
	Inherits System.Windows.Forms.Form


	Friend WithEvents flexMain As C1.Win.C1FlexGrid.C1FlexGrid
	Friend WithEvents btnSubmit As System.Windows.Forms.Button
	Friend WithEvents btnClose As System.Windows.Forms.Button
	Friend WithEvents btnDelete As System.Windows.Forms.Button
	Private components As System.ComponentModel.IContainer


	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub


	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.flexMain = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.btnSubmit = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        CType(Me.flexMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'flexMain
        '
        Me.flexMain.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.flexMain.AllowEditing = False
        Me.flexMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.flexMain.AutoGenerateColumns = False
        Me.flexMain.ColumnInfo = "10,0,0,0,0,85,Columns:0{Name:""key"";Caption:""Key"";Visible:False;TextAlign:LeftTop;Tex" & _
            "tAlignFixed:LeftTop;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Name:""name"";Caption:""Name"";TextAlign:LeftTop;TextAlignFixed:LeftTop;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Name:""ad" & _
            "dress"";Caption:""Address"";TextAlign:LeftTop;TextAlignFixed:LeftTop;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Name:""city"";Capti" & _
            "on:""City"";TextAlign:LeftTop;TextAlignFixed:LeftTop;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Name:""state"";Caption:""State"";Te" & _
            "xtAlign:LeftTop;TextAlignFixed:LeftTop;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Name:""zip"";Caption:""Zip Code"";TextAlign:LeftTop;Text" & _
            "AlignFixed:LeftTop;}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Name:""phone_home"";Caption:""Home Phone"";TextAlign:LeftTop;TextAlignFi" & _
            "xed:LeftTop;}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Name:""phone_office"";Caption:""Office Phone"";TextAlign:LeftTop;TextAlignFix" & _
            "ed:LeftTop;}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Name:""phone_mobile"";Caption:""Mobile Phone"";TextAlign:LeftTop;TextAlignFix" & _
            "ed:LeftTop;}" & Global.Microsoft.VisualBasic.ChrW(9) & "9{Name:""phone_fax"";Caption:""Fascimile"";TextAlign:LeftTop;TextAlignFixed:Left" & _
            "Top;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.flexMain.EditOptions = C1.Win.C1FlexGrid.EditFlags.None
        Me.flexMain.ExtendLastCol = True
        Me.flexMain.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.flexMain.Location = New System.Drawing.Point(4, 6)
        Me.flexMain.Name = "flexMain"
        Me.flexMain.Rows.Count = 1
        Me.flexMain.Rows.DefaultSize = 17
        Me.flexMain.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.flexMain.Size = New System.Drawing.Size(586, 299)
        Me.flexMain.StyleInfo = "Normal{Font:Microsoft Sans Serif, 8.25pt;TextAlign:LeftTop;Border:Flat,0,Control" & _
            ",Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,C" & _
            "ontrolDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "E" & _
            "ditor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "E" & _
            "mptyArea{BackColor:White;Border:None,1,Black,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:Cont" & _
            "rolDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtota" & _
            "l2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtot" & _
            "al4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.flexMain.TabIndex = 0
        '
        'btnSubmit
        '
        Me.btnSubmit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSubmit.Location = New System.Drawing.Point(510, 312)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(80, 24)
        Me.btnSubmit.TabIndex = 1
        Me.btnSubmit.Text = "Select"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(425, 312)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 24)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Cancel"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(4, 312)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(80, 24)
        Me.btnDelete.TabIndex = 6
        Me.btnDelete.Text = "Delete"
        '
        'frmCompanySelector
        '
        Me.AcceptButton = Me.btnSubmit
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(594, 341)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.flexMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCompanySelector"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select a Company"
        CType(Me.flexMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub 

End Class 

End Namespace
