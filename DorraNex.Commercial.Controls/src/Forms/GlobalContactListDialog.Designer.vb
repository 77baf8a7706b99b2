Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GlobalContactListDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents flexMain As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents grpInstructions As System.Windows.Forms.GroupBox
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnInsert As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpInstructions = New System.Windows.Forms.GroupBox
        Me.lblInstructions = New System.Windows.Forms.Label
        Me.flexMain = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnInsert = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpInstructions.SuspendLayout()
        CType(Me.flexMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpInstructions
        '
        Me.grpInstructions.Anchor = (System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right
        Me.grpInstructions.Controls.Add(Me.lblInstructions)
        Me.grpInstructions.Location = New System.Drawing.Point(5, 1)
        Me.grpInstructions.Name = "grpInstructions"
        Me.grpInstructions.Size = New System.Drawing.Size(606, 100)
        Me.grpInstructions.TabIndex = 1
        Me.grpInstructions.TabStop = False
        '
        'lblInstructions
        '
        Me.lblInstructions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInstructions.Location = New System.Drawing.Point(3, 16)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(600, 81)
        Me.lblInstructions.TabIndex = 0
        Me.lblInstructions.Text = "instructions"
        '
        'flexMain
        '
        Me.flexMain.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.flexMain.AllowEditing = False
        Me.flexMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.flexMain.AutoGenerateColumns = False
        Me.flexMain.ColumnInfo = "12,0,0,0,0,85,Columns:0{Name:""key"";Caption:""Key"";Visible:False;Style:""TextAlign:" & _
            "LeftTop;ImageAlign:LeftTop;"";StyleFixed:""TextAlign:LeftTop;ImageAlign:LeftTop;""" & _
            ";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Name:""name"";Caption:""Name"";Style:""TextAlign:LeftTop;ImageAlign:LeftTop;"";Sty" & _
            "leFixed:""TextAlign:LeftTop;ImageAlign:LeftTop;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Name:""title"";Caption:""Title""" & _
            ";Style:""TextAlign:LeftTop;ImageAlign:LeftTop;"";StyleFixed:""TextAlign:LeftTop;Ima" & _
            "geAlign:LeftTop;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Name:""company"";Caption:""Company"";Style:""TextAlign:LeftTop;Ima" & _
            "geAlign:LeftTop;"";StyleFixed:""TextAlign:LeftTop;ImageAlign:LeftTop;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Name:""address"";C" & _
            "aption:""Address"";Style:""TextAlign:LeftTop;ImageAlign:LeftTop;"";StyleFixed:""Tex" & _
            "tAlign:LeftTop;ImageAlign:LeftTop;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Name:""city"";Caption:""City"";Style:""TextAlign:L" & _
            "eftTop;ImageAlign:LeftTop;"";StyleFixed:""TextAlign:LeftTop;ImageAlign:LeftTop;"";}" & _
            Global.Microsoft.VisualBasic.ChrW(9) & "6{Name:""state"";Caption:""State"";Style:""TextAlign:LeftTop;ImageAlign:LeftTop;"";StyleFix" & _
            "ed:""TextAlign:LeftTop;ImageAlign:LeftTop;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Name:""zip"";Caption:""Zip Code"";Styl" & _
            "e:""TextAlign:LeftTop;ImageAlign:LeftTop;"";StyleFixed:""TextAlign:LeftTop;ImageAl" & _
            "ign:LeftTop;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Name:""phone_home"";Caption:""Home Phone"";Style:""TextAlign:LeftTop" & _
            ";ImageAlign:LeftTop;"";StyleFixed:""TextAlign:LeftTop;ImageAlign:LeftTop;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "9{Name:""phon" & _
            "e_office"";Caption:""Office Phone"";Style:""TextAlign:LeftTop;ImageAlign:LeftTop;""" & _
            ";StyleFixed:""TextAlign:LeftTop;ImageAlign:LeftTop;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "10{Name:""phone_mobile"";C" & _
            "aption:""Mobile Phone"";Style:""TextAlign:LeftTop;ImageAlign:LeftTop;"";StyleFixed" & _
            ":""TextAlign:LeftTop;ImageAlign:LeftTop;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "11{Name:""phone_fax"";Caption:""Fascimile"";S" & _
            "tyle:""TextAlign:LeftTop;ImageAlign:LeftTop;"";StyleFixed:""TextAlign:LeftTop;Image" & _
            "Align:LeftTop;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.flexMain.EditOptions = C1.Win.C1FlexGrid.EditFlags.None
        Me.flexMain.ExtendLastCol = True
        Me.flexMain.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.flexMain.Location = New System.Drawing.Point(6, 111)
        Me.flexMain.Name = "flexMain"
        Me.flexMain.Rows.Count = 1
        Me.flexMain.Rows.DefaultSize = 17
        Me.flexMain.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.flexMain.Size = New System.Drawing.Size(606, 155)
        Me.flexMain.StyleInfo = "Normal{Font:Microsoft Sans Serif, 8.25pt;TextAlign:LeftTop;ImageAlign:LeftTop;Bor" & _
            "der:Flat,0,Control,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{B" & _
            "ackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackCol" & _
            "or:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Edit" & _
            "or{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Searc" & _
            "h{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:Wh" & _
            "ite;Border:None,1,Black,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTota" & _
            "l{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:Whit" & _
            "e;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;F" & _
            "oreColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{B" & _
            "ackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeCo" & _
            "lor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.flexMain.TabIndex = 2
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.Location = New System.Drawing.Point(454, 275)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(160, 24)
        Me.btnUpdate.TabIndex = 3
        Me.btnUpdate.Text = "Update Selected {0}"
        '
        'btnInsert
        '
        Me.btnInsert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInsert.Location = New System.Drawing.Point(286, 275)
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.Size = New System.Drawing.Size(160, 24)
        Me.btnInsert.TabIndex = 3
        Me.btnInsert.Text = "Insert New {0}"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(6, 275)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'GlobalContactListDialog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(619, 305)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.flexMain)
        Me.Controls.Add(Me.grpInstructions)
        Me.Controls.Add(Me.btnInsert)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "GlobalContactListDialog"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Global Contact Manager"
        Me.grpInstructions.ResumeLayout(False)
        CType(Me.flexMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
