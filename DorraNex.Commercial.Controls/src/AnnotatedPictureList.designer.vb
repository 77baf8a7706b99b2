Imports System.ComponentModel

Partial Class AnnotatedPictureList
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents flexMain As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents abMain As AxActiveBarLibrary.AxActiveBar
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents lblText As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(AnnotatedPictureList))
        Me.flexMain = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.abMain = New AxActiveBarLibrary.AxActiveBar
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.lblText = New System.Windows.Forms.Label
        CType(Me.flexMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.abMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'flexMain
        '
        Me.flexMain.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.flexMain.AllowEditing = False
        Me.flexMain.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.flexMain.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.flexMain.AutoGenerateColumns = False
        Me.flexMain.AutoResize = False
        Me.flexMain.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.flexMain.CausesValidation = False
        Me.flexMain.ColumnInfo = "2,0,0,0,0,85,Columns:0{Name:""Key"";Visible:False;AllowResizing:False;AllowMerging" & _
            ":True;AllowEditing:False;DataType:System.String;TextAlign:CenterBottom;TextAlign" & _
            "Fixed:CenterBottom;ImageAlign:CenterTop;ImageAlignFixed:CenterTop;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Name:""Name"";Visible:" & _
            "False;AllowDragging:False;AllowResizing:False;AllowEditing:False;DataType:System" & _
            ".String;TextAlign:CenterBottom;TextAlignFixed:CenterBottom;ImageAlign:CenterTop;" & _
            "ImageAlignFixed:CenterTop;}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.flexMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flexMain.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.flexMain.ExtendLastCol = True
        Me.flexMain.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.flexMain.Location = New System.Drawing.Point(0, 0)
        Me.flexMain.Name = "flexMain"
        Me.flexMain.Rows.Count = 0
        Me.flexMain.Rows.DefaultSize = 17
        Me.flexMain.Rows.Fixed = 0
        Me.flexMain.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.flexMain.Size = New System.Drawing.Size(420, 196)
        Me.flexMain.StyleInfo = "Normal{Display:Stack;Font:Microsoft Sans Serif, 8.25pt;Margins:4, 4, 4, 4;TextAl" & _
            "ign:CenterBottom;ImageAlign:CenterTop;Border:None,1,Black,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{" & _
            "}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;" & _
            "}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & _
            Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{Bac" & _
            "kColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:Window;}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{B" & _
            "ackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subt" & _
            "otal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "S" & _
            "ubtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "S" & _
            "ubtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.flexMain.TabIndex = 2
        '
        'abMain
        '
        Me.abMain.ContainingControl = Me
        Me.abMain.Enabled = True
        Me.abMain.Location = New System.Drawing.Point(16, 24)
        Me.abMain.Name = "abMain"
        Me.abMain.OcxState = CType(resources.GetObject("abMain.OcxState"), System.Windows.Forms.AxHost.State)
        Me.abMain.Size = New System.Drawing.Size(32, 32)
        Me.abMain.TabIndex = 3
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMain.Controls.Add(Me.abMain)
        Me.pnlMain.Controls.Add(Me.flexMain)
        Me.pnlMain.Location = New System.Drawing.Point(0, 16)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(424, 200)
        Me.pnlMain.TabIndex = 4
        '
        'lblText
        '
        Me.lblText.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblText.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblText.Location = New System.Drawing.Point(0, 0)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(424, 16)
        Me.lblText.TabIndex = 5
        Me.lblText.Text = "Label1"
        '
        'AnnotatedPictureList
        '
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "AnnotatedPictureList"
        Me.Size = New System.Drawing.Size(424, 216)
        CType(Me.flexMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.abMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
