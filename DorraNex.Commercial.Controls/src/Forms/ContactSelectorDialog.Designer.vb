Namespace Forms

    Partial Class ContactSelectorDialog
        Inherits System.Windows.Forms.Form

        Friend WithEvents cboFilter As System.Windows.Forms.ComboBox
        Friend WithEvents btnClose As System.Windows.Forms.Button
        Friend WithEvents btnSubmit As System.Windows.Forms.Button
        Friend WithEvents lblFilter As System.Windows.Forms.Label
        Friend WithEvents btnDelete As System.Windows.Forms.Button
        Friend WithEvents flexMain As C1.Win.C1FlexGrid.C1FlexGrid
        ''' <summary> 
        ''' Required designer variable.
        ''' </summary>
        Private components As System.ComponentModel.IContainer

        ''' <summary>
        ''' Clean up any resources being used.
        ''' </summary>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

#Region "Windows Form Designer generated code"
        ''' <summary>
        ''' Required method for Designer support - do not modify
        ''' the contents of this method with the code editor.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.flexMain = New C1.Win.C1FlexGrid.C1FlexGrid
            Me.btnSubmit = New System.Windows.Forms.Button
            Me.btnClose = New System.Windows.Forms.Button
            Me.cboFilter = New System.Windows.Forms.ComboBox
            Me.lblFilter = New System.Windows.Forms.Label
            Me.btnDelete = New System.Windows.Forms.Button
            CType(Me.flexMain, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'flexMain
            '
            Me.flexMain.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
            Me.flexMain.AllowEditing = False
            Me.flexMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.flexMain.AutoGenerateColumns = False
            Me.flexMain.ColumnInfo = "12,0,0,0,0,85,Columns:0{Name:""key"";Caption:""Key"";Visible:False;TextAlign:LeftTop;TextA" & _
                "lignFixed:LeftTop;}" & Microsoft.VisualBasic.vbTab & "1{Name:""name"";Caption:""Name"";TextAlign:LeftTop;TextAlignFixed:LeftTop;}" & Microsoft.VisualBasic.vbTab & "2{Name:""title"";Caption:""Title" & _
                """;TextAlign:LeftTop;TextAlignFixed:LeftTop;}" & Microsoft.VisualBasic.vbTab & "3{Name:""company"";Caption:""Company"";TextAlign:LeftTop;TextAlignFixed:LeftTop;}" & _
                Microsoft.VisualBasic.vbTab & "4{Name:""address"";Caption:""Address"";TextAlign:LeftTop;TextAlignFixed:LeftTop;}" & Microsoft.VisualBasic.vbTab & "5{Name:""city"";Caption:""City"";TextAlign:Left" & _
                "Top;TextAlignFixed:LeftTop;}" & Microsoft.VisualBasic.vbTab & "6{Name:""state"";Caption:""State"";TextAlign:LeftTop;TextAlignFixed:LeftTop;}" & Microsoft.VisualBasic.vbTab & "7{Name:""zip"";Caption:""Zip Cod" & _
                "e"";TextAlign:LeftTop;TextAlignFixed:LeftTop;}" & Microsoft.VisualBasic.vbTab & "8{Name:""phone_home"";Caption:""Home Phone"";TextAlign:LeftTop;TextAlignFi" & _
                "xed:LeftTop;}" & Microsoft.VisualBasic.vbTab & "9{Name:""phone_office"";Caption:""Office Phone"";TextAlign:LeftTop;TextAlignFixed:LeftT" & _
                "op;}" & Microsoft.VisualBasic.vbTab & "10{Name:""phone_mobile"";Caption:""Mobile Phone"";TextAlign:LeftTop;TextAlignFixed:LeftTop;}" & Microsoft.VisualBasic.vbTab & "11{Name:""phone_fax"";Caption:""Fa" & _
                "scimile"";TextAlign:LeftTop;TextAlignFixed:LeftTop;}" & Microsoft.VisualBasic.vbTab
            Me.flexMain.EditOptions = C1.Win.C1FlexGrid.EditFlags.None
            Me.flexMain.ExtendLastCol = True
            Me.flexMain.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
            Me.flexMain.Location = New System.Drawing.Point(4, 39)
            Me.flexMain.Name = "flexMain"
            Me.flexMain.Rows.Count = 1
            Me.flexMain.Rows.DefaultSize = 17
            Me.flexMain.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            Me.flexMain.Size = New System.Drawing.Size(586, 300)
            Me.flexMain.StyleInfo = "Normal{Font:Microsoft Sans Serif, 8.25pt;TextAlign:LeftTop;Border:Flat,0,Control,B" & _
                "oth;}" & Microsoft.VisualBasic.vbTab & "Alternate{}" & Microsoft.VisualBasic.vbTab & "Fixed{BackColor:Control;ForeC" & _
                "olor:ControlText;Border:Flat,1,ControlDark,Both;}" & Microsoft.VisualBasic.vbTab & "Highlight{BackColor:Highlight;ForeColor:High" & _
                "lightText;}" & Microsoft.VisualBasic.vbTab & "Focus{}" & Microsoft.VisualBasic.vbTab & "Editor{}" & Microsoft.VisualBasic.vbTab & "Search{BackColor:High" & _
                "light;ForeColor:HighlightText;}" & Microsoft.VisualBasic.vbTab & "Frozen{BackColor:Beige;}" & Microsoft.VisualBasic.vbTab & "NewRow{}" & Microsoft.VisualBasic.vbTab & "EmptyArea{BackColo" & _
                "r:White;Border:None,1,Black,Both;}" & Microsoft.VisualBasic.vbTab & "GrandTotal{BackColor:Black;ForeColor:White;}" & Microsoft.VisualBasic.vbTab & "Subtotal0{BackColor:Cont" & _
                "rolDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.vbTab & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.vbTab & "Subtota" & _
                "l2{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.vbTab & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.vbTab & "Subto" & _
                "tal4{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.vbTab & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.vbTab
            Me.flexMain.TabIndex = 0
            '
            'btnSubmit
            '
            Me.btnSubmit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.btnSubmit.Location = New System.Drawing.Point(510, 346)
            Me.btnSubmit.Name = "btnSubmit"
            Me.btnSubmit.Size = New System.Drawing.Size(80, 24)
            Me.btnSubmit.TabIndex = 1
            Me.btnSubmit.Text = "Select"
            '
            'btnClose
            '
            Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.btnClose.Location = New System.Drawing.Point(425, 346)
            Me.btnClose.Name = "btnClose"
            Me.btnClose.Size = New System.Drawing.Size(80, 24)
            Me.btnClose.TabIndex = 2
            Me.btnClose.Text = "Cancel"
            '
            'cboFilter
            '
            Me.cboFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cboFilter.Location = New System.Drawing.Point(86, 8)
            Me.cboFilter.Name = "cboFilter"
            Me.cboFilter.Size = New System.Drawing.Size(343, 21)
            Me.cboFilter.TabIndex = 4
            '
            'lblFilter
            '
            Me.lblFilter.Location = New System.Drawing.Point(5, 10)
            Me.lblFilter.Name = "lblFilter"
            Me.lblFilter.Size = New System.Drawing.Size(84, 20)
            Me.lblFilter.TabIndex = 5
            Me.lblFilter.Text = "Company Filter:"
            '
            'btnDelete
            '
            Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.btnDelete.Location = New System.Drawing.Point(4, 346)
            Me.btnDelete.Name = "btnDelete"
            Me.btnDelete.Size = New System.Drawing.Size(80, 24)
            Me.btnDelete.TabIndex = 6
            Me.btnDelete.Text = "Delete"
            '
            'frmContactSelector
            '
            Me.AcceptButton = Me.btnSubmit
            Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
            Me.CancelButton = Me.btnClose
            Me.ClientSize = New System.Drawing.Size(594, 375)
            Me.Controls.Add(Me.btnDelete)
            Me.Controls.Add(Me.cboFilter)
            Me.Controls.Add(Me.lblFilter)
            Me.Controls.Add(Me.btnClose)
            Me.Controls.Add(Me.btnSubmit)
            Me.Controls.Add(Me.flexMain)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "frmContactSelector"
            Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = "Select a Contact"
            CType(Me.flexMain, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub
#End Region

    End Class

End Namespace
