Partial Class InspectionList
    Inherits DorraNex.Panels.PanelBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents AlsazoPanel1 As BriroZo.Controls.AlsazoPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents flexMain As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnEditCompanyInfo As System.Windows.Forms.Button
    Friend WithEvents btnEditLibraries As System.Windows.Forms.Button
    Friend WithEvents btnRestore As System.Windows.Forms.Button
    Friend WithEvents btnBackup As System.Windows.Forms.Button
    Friend WithEvents btnAmend As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents lblInfoBlock As System.Windows.Forms.Label
    Friend WithEvents btnRename As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnEditComment As System.Windows.Forms.Button
    Friend WithEvents chkShowNews As System.Windows.Forms.CheckBox
    Friend WithEvents NewsBrowser As BriroZo.Controls.CachedBrowser

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(InspectionList))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.AlsazoPanel1 = New BriroZo.Controls.AlsazoPanel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnEditCompanyInfo = New System.Windows.Forms.Button
        Me.btnEditLibraries = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.NewsBrowser = New BriroZo.Controls.CachedBrowser
        Me.btnEditComment = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.chkShowNews = New System.Windows.Forms.CheckBox
        Me.btnRename = New System.Windows.Forms.Button
        Me.btnRestore = New System.Windows.Forms.Button
        Me.btnBackup = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnCopy = New System.Windows.Forms.Button
        Me.btnAmend = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnOpen = New System.Windows.Forms.Button
        Me.flexMain = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lblInfoBlock = New System.Windows.Forms.Label
        Me.AlsazoPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.flexMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(52, Byte), CType(102, Byte))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1116, 62)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'AlsazoPanel1
        '
        Me.AlsazoPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AlsazoPanel1.Controls.Add(Me.GroupBox2)
        Me.AlsazoPanel1.Controls.Add(Me.GroupBox1)
        Me.AlsazoPanel1.DockPadding.All = 12
        Me.AlsazoPanel1.InnerBorderInsetSize = 8
        Me.AlsazoPanel1.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.None
        Me.AlsazoPanel1.Location = New System.Drawing.Point(358, 62)
        Me.AlsazoPanel1.Name = "AlsazoPanel1"
        Me.AlsazoPanel1.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.InsetThin
        Me.AlsazoPanel1.Size = New System.Drawing.Size(758, 488)
        Me.AlsazoPanel1.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnEditCompanyInfo)
        Me.GroupBox2.Controls.Add(Me.btnEditLibraries)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(8, 426)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(742, 56)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Other Tasks:"
        '
        'btnEditCompanyInfo
        '
        Me.btnEditCompanyInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditCompanyInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEditCompanyInfo.Location = New System.Drawing.Point(168, 21)
        Me.btnEditCompanyInfo.Name = "btnEditCompanyInfo"
        Me.btnEditCompanyInfo.Size = New System.Drawing.Size(154, 24)
        Me.btnEditCompanyInfo.TabIndex = 1
        Me.btnEditCompanyInfo.Text = "Company Information"
        '
        'btnEditLibraries
        '
        Me.btnEditLibraries.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditLibraries.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEditLibraries.Location = New System.Drawing.Point(8, 21)
        Me.btnEditLibraries.Name = "btnEditLibraries"
        Me.btnEditLibraries.Size = New System.Drawing.Size(154, 24)
        Me.btnEditLibraries.TabIndex = 0
        Me.btnEditLibraries.Text = "Library Editor"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.NewsBrowser)
        Me.GroupBox1.Controls.Add(Me.btnEditComment)
        Me.GroupBox1.Controls.Add(Me.btnPrint)
        Me.GroupBox1.Controls.Add(Me.chkShowNews)
        Me.GroupBox1.Controls.Add(Me.btnRename)
        Me.GroupBox1.Controls.Add(Me.btnRestore)
        Me.GroupBox1.Controls.Add(Me.btnBackup)
        Me.GroupBox1.Controls.Add(Me.btnDelete)
        Me.GroupBox1.Controls.Add(Me.btnCopy)
        Me.GroupBox1.Controls.Add(Me.btnAmend)
        Me.GroupBox1.Controls.Add(Me.btnNew)
        Me.GroupBox1.Controls.Add(Me.btnOpen)
        Me.GroupBox1.Controls.Add(Me.flexMain)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(8, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(742, 415)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Your Inspections:"
        '
        'NewsBrowser
        '
        Me.NewsBrowser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NewsBrowser.CacheFileName = ""
        Me.NewsBrowser.Location = New System.Drawing.Point(8, 181)
        Me.NewsBrowser.Name = "NewsBrowser"
        Me.NewsBrowser.Size = New System.Drawing.Size(725, 165)
        Me.NewsBrowser.TabIndex = 13
        Me.NewsBrowser.URL = ""
        '
        'btnEditComment
        '
        Me.btnEditComment.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEditComment.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditComment.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEditComment.Location = New System.Drawing.Point(328, 353)
        Me.btnEditComment.Name = "btnEditComment"
        Me.btnEditComment.Size = New System.Drawing.Size(74, 24)
        Me.btnEditComment.TabIndex = 12
        Me.btnEditComment.Text = "COMMENT"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrint.Location = New System.Drawing.Point(328, 383)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(74, 24)
        Me.btnPrint.TabIndex = 11
        Me.btnPrint.Text = "PRINT"
        '
        'chkShowNews
        '
        Me.chkShowNews.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkShowNews.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowNews.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkShowNews.Location = New System.Drawing.Point(609, 352)
        Me.chkShowNews.Name = "chkShowNews"
        Me.chkShowNews.Size = New System.Drawing.Size(126, 24)
        Me.chkShowNews.TabIndex = 10
        Me.chkShowNews.Text = "Show latest news"
        '
        'btnRename
        '
        Me.btnRename.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRename.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRename.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRename.Location = New System.Drawing.Point(168, 353)
        Me.btnRename.Name = "btnRename"
        Me.btnRename.Size = New System.Drawing.Size(74, 24)
        Me.btnRename.TabIndex = 4
        Me.btnRename.Text = "RENAME"
        '
        'btnRestore
        '
        Me.btnRestore.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRestore.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRestore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRestore.Location = New System.Drawing.Point(248, 383)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(74, 24)
        Me.btnRestore.TabIndex = 9
        Me.btnRestore.Text = "RESTORE"
        '
        'btnBackup
        '
        Me.btnBackup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBackup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBackup.Location = New System.Drawing.Point(168, 383)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(74, 24)
        Me.btnBackup.TabIndex = 8
        Me.btnBackup.Text = "BACKUP"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDelete.Location = New System.Drawing.Point(248, 353)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(74, 24)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "DELETE"
        '
        'btnCopy
        '
        Me.btnCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCopy.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCopy.Location = New System.Drawing.Point(8, 383)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(74, 24)
        Me.btnCopy.TabIndex = 6
        Me.btnCopy.Text = "COPY"
        '
        'btnAmend
        '
        Me.btnAmend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAmend.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAmend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAmend.Location = New System.Drawing.Point(88, 383)
        Me.btnAmend.Name = "btnAmend"
        Me.btnAmend.Size = New System.Drawing.Size(74, 24)
        Me.btnAmend.TabIndex = 7
        Me.btnAmend.Text = "AMEND"
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNew.Location = New System.Drawing.Point(8, 353)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(74, 24)
        Me.btnNew.TabIndex = 2
        Me.btnNew.Text = "NEW"
        '
        'btnOpen
        '
        Me.btnOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOpen.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOpen.Location = New System.Drawing.Point(88, 353)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(74, 24)
        Me.btnOpen.TabIndex = 3
        Me.btnOpen.Text = "OPEN"
        '
        'flexMain
        '
        Me.flexMain.AllowEditing = False
        Me.flexMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.flexMain.ColumnInfo = "5,0,0,0,0,90,Columns:0{Caption:""Key"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Caption:""Name"";Style:""T" & _
            "extAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Caption:""Address"";Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Capt" & _
            "ion:""Status"";Style:""TextAlign:CenterCenter;ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Caption:""Date" & _
            " Accessed"";Style:""Format:" & Global.Microsoft.VisualBasic.ChrW(34) & Global.Microsoft.VisualBasic.ChrW(34) & "d" & Global.Microsoft.VisualBasic.ChrW(34) & Global.Microsoft.VisualBasic.ChrW(34) & ";DataType:System.DateTime;TextAlign:LeftCen" & _
            "ter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.flexMain.ExtendLastCol = True
        Me.flexMain.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.flexMain.Font = New System.Drawing.Font("Arial", 8.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.flexMain.Location = New System.Drawing.Point(8, 23)
        Me.flexMain.Name = "flexMain"
        Me.flexMain.Rows.Count = 4
        Me.flexMain.Rows.DefaultSize = 18
        Me.flexMain.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.flexMain.Size = New System.Drawing.Size(725, 151)
        Me.flexMain.StyleInfo = "Normal{Font:Arial, 8.75pt;Border:None,1,Black,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:Control;ForeColor:Contr" & _
            "olText;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & _
            Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:H" & _
            "ighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{B" & _
            "ackColor:Window;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Gra" & _
            "ndTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:Whit" & _
            "e;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark" & _
            ";ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDa" & _
            "rkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.flexMain.TabIndex = 0
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.Black
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 62)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(358, 488)
        Me.PictureBox2.TabIndex = 5
        Me.PictureBox2.TabStop = False
        '
        'lblInfoBlock
        '
        Me.lblInfoBlock.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInfoBlock.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(52, Byte), CType(102, Byte))
        Me.lblInfoBlock.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoBlock.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lblInfoBlock.Location = New System.Drawing.Point(539, 0)
        Me.lblInfoBlock.Name = "lblInfoBlock"
        Me.lblInfoBlock.Size = New System.Drawing.Size(575, 62)
        Me.lblInfoBlock.TabIndex = 6
        Me.lblInfoBlock.Text = "[Info Block]"
        Me.lblInfoBlock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'InspectionList
        '
        Me.Controls.Add(Me.lblInfoBlock)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.AlsazoPanel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "InspectionList"
        Me.Size = New System.Drawing.Size(1116, 550)
        Me.AlsazoPanel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.flexMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
