Namespace Forms
    Partial Class LibraryMoveCopyDialog
        Inherits System.Windows.Forms.Form

        'Form overrides dispose to clean up the component list.
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        Friend WithEvents ipnlTo As BriroZo.Controls.AlsazoPanel
        Friend WithEvents sizerTarget As C1.Win.C1Sizer.C1Sizer
        Friend WithEvents slLibraries As DorraNex.Common.Controls.SmartList
        Friend WithEvents slDivisions As DorraNex.Common.Controls.SmartList
        Friend WithEvents slSections As DorraNex.Common.Controls.SmartList
        Friend WithEvents slCategories As DorraNex.Common.Controls.SmartList
        Friend WithEvents slComponents As DorraNex.Common.Controls.SmartList
        Friend WithEvents lblStep3 As System.Windows.Forms.Label
        Friend WithEvents cmdCancel As System.Windows.Forms.Button
        Friend WithEvents cmdMove As System.Windows.Forms.Button
        Friend WithEvents AlsazoPanel2 As BriroZo.Controls.AlsazoPanel
        Friend WithEvents lblStep2 As System.Windows.Forms.Label
        Friend WithEvents Panel1 As System.Windows.Forms.Panel
        Friend WithEvents abMain As AxActiveBarLibrary.AxActiveBar
        Friend WithEvents flexSourceList As C1.Win.C1FlexGrid.C1FlexGrid
        Friend WithEvents grpOriginalLocation As System.Windows.Forms.GroupBox
        Friend WithEvents flexSourceLocation As C1.Win.C1FlexGrid.C1FlexGrid
        Friend WithEvents txtSourceName As System.Windows.Forms.TextBox
        Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
        Friend WithEvents AlsazoPanel1 As BriroZo.Controls.AlsazoPanel
        Friend WithEvents lblStep1 As System.Windows.Forms.Label
        Friend WithEvents cmdCopy As System.Windows.Forms.Button
        Friend WithEvents btnFindInLists As System.Windows.Forms.Button

        'Required for Windows Form Designer support
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(LibraryMoveCopyDialog))
            Me.ipnlTo = New BriroZo.Controls.AlsazoPanel
            Me.sizerTarget = New C1.Win.C1Sizer.C1Sizer
            Me.slLibraries = New DorraNex.Common.Controls.SmartList
            Me.slDivisions = New DorraNex.Common.Controls.SmartList
            Me.slSections = New DorraNex.Common.Controls.SmartList
            Me.slCategories = New DorraNex.Common.Controls.SmartList
            Me.slComponents = New DorraNex.Common.Controls.SmartList
            Me.lblStep3 = New System.Windows.Forms.Label
            Me.cmdCancel = New System.Windows.Forms.Button
            Me.cmdMove = New System.Windows.Forms.Button
            Me.AlsazoPanel2 = New BriroZo.Controls.AlsazoPanel
            Me.lblStep2 = New System.Windows.Forms.Label
            Me.Panel1 = New System.Windows.Forms.Panel
            Me.abMain = New AxActiveBarLibrary.AxActiveBar
            Me.flexSourceList = New C1.Win.C1FlexGrid.C1FlexGrid
            Me.grpOriginalLocation = New System.Windows.Forms.GroupBox
            Me.flexSourceLocation = New C1.Win.C1FlexGrid.C1FlexGrid
            Me.txtSourceName = New System.Windows.Forms.TextBox
            Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer
            Me.AlsazoPanel1 = New BriroZo.Controls.AlsazoPanel
            Me.lblStep1 = New System.Windows.Forms.Label
            Me.cmdCopy = New System.Windows.Forms.Button
            Me.ipnlTo.SuspendLayout()
            CType(Me.sizerTarget, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.sizerTarget.SuspendLayout()
            Me.AlsazoPanel2.SuspendLayout()
            Me.Panel1.SuspendLayout()
            CType(Me.abMain, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.flexSourceList, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.grpOriginalLocation.SuspendLayout()
            CType(Me.flexSourceLocation, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.C1Sizer1.SuspendLayout()
            Me.AlsazoPanel1.SuspendLayout()
            Me.SuspendLayout()
            '
            'ipnlTo
            '
            Me.ipnlTo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.ipnlTo.Controls.Add(Me.sizerTarget)
            Me.ipnlTo.Controls.Add(Me.lblStep3)
            Me.ipnlTo.DockPadding.All = 16
            Me.ipnlTo.InnerBorderInsetSize = 8
            Me.ipnlTo.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Inset
            Me.ipnlTo.Location = New System.Drawing.Point(0, 286)
            Me.ipnlTo.Name = "ipnlTo"
            Me.ipnlTo.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.OutsetDouble
            Me.ipnlTo.Size = New System.Drawing.Size(980, 336)
            Me.ipnlTo.TabIndex = 3
            '
            'sizerTarget
            '
            Me.sizerTarget.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.sizerTarget.BorderWidth = 0
            Me.sizerTarget.Controls.Add(Me.slLibraries)
            Me.sizerTarget.Controls.Add(Me.slDivisions)
            Me.sizerTarget.Controls.Add(Me.slSections)
            Me.sizerTarget.Controls.Add(Me.slCategories)
            Me.sizerTarget.Controls.Add(Me.slComponents)
            Me.sizerTarget.GridDefinition = "100:False:False;" & Global.Microsoft.VisualBasic.ChrW(9) & "19.4092827004219:False:False;19.1983122362869:False:F" & _
                "alse;19.1983122362869:False:False;19.4092827004219:False:False;19.4092827004219:F" & _
                "alse:False;"
            Me.sizerTarget.ImeMode = System.Windows.Forms.ImeMode.NoControl
            Me.sizerTarget.Location = New System.Drawing.Point(16, 32)
            Me.sizerTarget.Name = "sizerTarget"
            Me.sizerTarget.Size = New System.Drawing.Size(948, 288)
            Me.sizerTarget.SplitterWidth = 8
            Me.sizerTarget.TabIndex = 6
            Me.sizerTarget.TabStop = False
            '
            'slLibraries
            '
            Me.slLibraries.AllowEdits = False
            Me.slLibraries.AllowMoveCopy = False
            Me.slLibraries.BackColor = System.Drawing.SystemColors.Control
            Me.slLibraries.EmptyDataMessage = ""
            Me.slLibraries.Location = New System.Drawing.Point(0, 0)
            Me.slLibraries.Name = "slLibraries"
            Me.slLibraries.NotInitializedMessage = ""
            Me.slLibraries.RowOrderMode = BriroZo.Controls.SmartGrid.RowOrderModeEnum.None
            Me.slLibraries.SelectedDataRowIndex = -1
            Me.slLibraries.SelectedItem = Nothing
            Me.slLibraries.ShowColHeaders = False
            Me.slLibraries.Size = New System.Drawing.Size(184, 288)
            Me.slLibraries.SpringColName = Nothing
            Me.slLibraries.TabIndex = 0
            Me.slLibraries.Text = "Library:"
            '
            'slDivisions
            '
            Me.slDivisions.AllowEdits = False
            Me.slDivisions.AllowMoveCopy = False
            Me.slDivisions.BackColor = System.Drawing.SystemColors.Control
            Me.slDivisions.EmptyDataMessage = ""
            Me.slDivisions.Location = New System.Drawing.Point(192, 0)
            Me.slDivisions.Name = "slDivisions"
            Me.slDivisions.NotInitializedMessage = ""
            Me.slDivisions.RowOrderMode = BriroZo.Controls.SmartGrid.RowOrderModeEnum.None
            Me.slDivisions.SelectedDataRowIndex = -1
            Me.slDivisions.SelectedItem = Nothing
            Me.slDivisions.ShowColHeaders = False
            Me.slDivisions.Size = New System.Drawing.Size(182, 288)
            Me.slDivisions.SpringColName = Nothing
            Me.slDivisions.TabIndex = 0
            Me.slDivisions.Text = "Division:"
            '
            'slSections
            '
            Me.slSections.AllowEdits = False
            Me.slSections.AllowMoveCopy = False
            Me.slSections.BackColor = System.Drawing.SystemColors.Control
            Me.slSections.EmptyDataMessage = ""
            Me.slSections.Location = New System.Drawing.Point(382, 0)
            Me.slSections.Name = "slSections"
            Me.slSections.NotInitializedMessage = ""
            Me.slSections.RowOrderMode = BriroZo.Controls.SmartGrid.RowOrderModeEnum.None
            Me.slSections.SelectedDataRowIndex = -1
            Me.slSections.SelectedItem = Nothing
            Me.slSections.ShowColHeaders = False
            Me.slSections.Size = New System.Drawing.Size(182, 288)
            Me.slSections.SpringColName = Nothing
            Me.slSections.TabIndex = 0
            Me.slSections.Text = "Section:"
            '
            'slCategories
            '
            Me.slCategories.AllowEdits = False
            Me.slCategories.AllowMoveCopy = False
            Me.slCategories.BackColor = System.Drawing.SystemColors.Control
            Me.slCategories.EmptyDataMessage = ""
            Me.slCategories.Location = New System.Drawing.Point(572, 0)
            Me.slCategories.Name = "slCategories"
            Me.slCategories.NotInitializedMessage = ""
            Me.slCategories.RowOrderMode = BriroZo.Controls.SmartGrid.RowOrderModeEnum.None
            Me.slCategories.SelectedDataRowIndex = -1
            Me.slCategories.SelectedItem = Nothing
            Me.slCategories.ShowColHeaders = False
            Me.slCategories.Size = New System.Drawing.Size(184, 288)
            Me.slCategories.SpringColName = Nothing
            Me.slCategories.TabIndex = 0
            Me.slCategories.Text = "Category:"
            '
            'slComponents
            '
            Me.slComponents.AllowEdits = False
            Me.slComponents.AllowMoveCopy = False
            Me.slComponents.BackColor = System.Drawing.SystemColors.Control
            Me.slComponents.EmptyDataMessage = ""
            Me.slComponents.Location = New System.Drawing.Point(764, 0)
            Me.slComponents.Name = "slComponents"
            Me.slComponents.NotInitializedMessage = ""
            Me.slComponents.RowOrderMode = BriroZo.Controls.SmartGrid.RowOrderModeEnum.None
            Me.slComponents.SelectedDataRowIndex = -1
            Me.slComponents.SelectedItem = Nothing
            Me.slComponents.ShowColHeaders = False
            Me.slComponents.Size = New System.Drawing.Size(184, 288)
            Me.slComponents.SpringColName = Nothing
            Me.slComponents.TabIndex = 0
            Me.slComponents.Text = "Component:"
            '
            'lblStep3
            '
            Me.lblStep3.Dock = System.Windows.Forms.DockStyle.Top
            Me.lblStep3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblStep3.ForeColor = System.Drawing.Color.MediumBlue
            Me.lblStep3.Location = New System.Drawing.Point(16, 16)
            Me.lblStep3.Name = "lblStep3"
            Me.lblStep3.Size = New System.Drawing.Size(948, 16)
            Me.lblStep3.TabIndex = 5
            Me.lblStep3.Text = "Step 3: Select the {0} where you want to move or copy the selected {1} to"
            '
            'cmdCancel
            '
            Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmdCancel.Location = New System.Drawing.Point(905, 635)
            Me.cmdCancel.Name = "cmdCancel"
            Me.cmdCancel.Size = New System.Drawing.Size(80, 24)
            Me.cmdCancel.TabIndex = 7
            Me.cmdCancel.Text = "Cancel"
            '
            'cmdMove
            '
            Me.cmdMove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.cmdMove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmdMove.Location = New System.Drawing.Point(733, 635)
            Me.cmdMove.Name = "cmdMove"
            Me.cmdMove.Size = New System.Drawing.Size(80, 24)
            Me.cmdMove.TabIndex = 6
            Me.cmdMove.Text = "Move"
            '
            'AlsazoPanel2
            '
            Me.AlsazoPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.AlsazoPanel2.Controls.Add(Me.lblStep2)
            Me.AlsazoPanel2.Controls.Add(Me.Panel1)
            Me.AlsazoPanel2.DockPadding.All = 16
            Me.AlsazoPanel2.InnerBorderInsetSize = 8
            Me.AlsazoPanel2.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Inset
            Me.AlsazoPanel2.Location = New System.Drawing.Point(494, 0)
            Me.AlsazoPanel2.Name = "AlsazoPanel2"
            Me.AlsazoPanel2.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.OutsetDouble
            Me.AlsazoPanel2.Size = New System.Drawing.Size(486, 278)
            Me.AlsazoPanel2.TabIndex = 9
            '
            'lblStep2
            '
            Me.lblStep2.Dock = System.Windows.Forms.DockStyle.Top
            Me.lblStep2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblStep2.ForeColor = System.Drawing.Color.MediumBlue
            Me.lblStep2.Location = New System.Drawing.Point(16, 16)
            Me.lblStep2.Name = "lblStep2"
            Me.lblStep2.Size = New System.Drawing.Size(454, 18)
            Me.lblStep2.TabIndex = 9
            Me.lblStep2.Text = "Step 2: Select the {0} you would like to include"
            '
            'Panel1
            '
            Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            Me.Panel1.Controls.Add(Me.abMain)
            Me.Panel1.Controls.Add(Me.flexSourceList)
            Me.Panel1.Location = New System.Drawing.Point(15, 36)
            Me.Panel1.Name = "Panel1"
            Me.Panel1.Size = New System.Drawing.Size(454, 226)
            Me.Panel1.TabIndex = 12
            '
            'abMain
            '
            Me.abMain.ContainingControl = Me
            Me.abMain.Enabled = True
            Me.abMain.Location = New System.Drawing.Point(209, 95)
            Me.abMain.Name = "abMain"
            Me.abMain.OcxState = CType(resources.GetObject("abMain.OcxState"), System.Windows.Forms.AxHost.State)
            Me.abMain.Size = New System.Drawing.Size(32, 32)
            Me.abMain.TabIndex = 14
            '
            'flexSourceList
            '
            Me.flexSourceList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
            Me.flexSourceList.ColumnInfo = "2,0,0,0,0,85,Columns:0{Name:""Name"";Style:""TextAlign:LeftC" & _
                "enter;"";StyleFixed:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Name:""Key"";Visi" & _
                "ble:False;}" & Global.Microsoft.VisualBasic.ChrW(9)
            Me.flexSourceList.Dock = System.Windows.Forms.DockStyle.Fill
            Me.flexSourceList.ExtendLastCol = True
            Me.flexSourceList.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
            Me.flexSourceList.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
            Me.flexSourceList.Location = New System.Drawing.Point(0, 0)
            Me.flexSourceList.Name = "flexSourceList"
            Me.flexSourceList.Rows.Count = 0
            Me.flexSourceList.Rows.DefaultSize = 17
            Me.flexSourceList.Rows.Fixed = 0
            Me.flexSourceList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            Me.flexSourceList.Size = New System.Drawing.Size(450, 222)
            Me.flexSourceList.StyleInfo = "Normal{Font:Microsoft Sans Serif, 8.25pt;Border:None,1,Black,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "EmptyArea{BackColor:Window;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
            Me.flexSourceList.TabIndex = 7
            '
            'grpOriginalLocation
            '
            Me.grpOriginalLocation.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.grpOriginalLocation.Controls.Add(Me.flexSourceLocation)
            Me.grpOriginalLocation.ForeColor = System.Drawing.Color.MediumBlue
            Me.grpOriginalLocation.Location = New System.Drawing.Point(16, 65)
            Me.grpOriginalLocation.Name = "grpOriginalLocation"
            Me.grpOriginalLocation.Size = New System.Drawing.Size(454, 197)
            Me.grpOriginalLocation.TabIndex = 16
            Me.grpOriginalLocation.TabStop = False
            Me.grpOriginalLocation.Text = "This {0} is currently located in the following {1}:"
            '
            'flexSourceLocation
            '
            Me.flexSourceLocation.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.flexSourceLocation.BackColor = System.Drawing.SystemColors.Control
            Me.flexSourceLocation.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
            Me.flexSourceLocation.ColumnInfo = "2,0,0,0,0,85,Columns:0{Style:""TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Sty" & _
                "le:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9)
            Me.flexSourceLocation.ExtendLastCol = True
            Me.flexSourceLocation.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
            Me.flexSourceLocation.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
            Me.flexSourceLocation.Location = New System.Drawing.Point(28, 32)
            Me.flexSourceLocation.Name = "flexSourceLocation"
            Me.flexSourceLocation.Rows.Count = 0
            Me.flexSourceLocation.Rows.DefaultSize = 17
            Me.flexSourceLocation.Rows.Fixed = 0
            Me.flexSourceLocation.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            Me.flexSourceLocation.Size = New System.Drawing.Size(402, 149)
            Me.flexSourceLocation.StyleInfo = "Normal{Font:Microsoft Sans Serif, 8.25pt;BackColor:Control;Border:None,1,Black,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "EmptyArea{BackColor:Control;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
                "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
            Me.flexSourceLocation.TabIndex = 8
            '
            'txtSourceName
            '
            Me.txtSourceName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.txtSourceName.Location = New System.Drawing.Point(16, 36)
            Me.txtSourceName.Name = "txtSourceName"
            Me.txtSourceName.Size = New System.Drawing.Size(454, 20)
            Me.txtSourceName.TabIndex = 16
            Me.txtSourceName.Text = ""
            '
            'C1Sizer1
            '
            Me.C1Sizer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.C1Sizer1.BorderWidth = 0
            Me.C1Sizer1.Controls.Add(Me.AlsazoPanel1)
            Me.C1Sizer1.Controls.Add(Me.ipnlTo)
            Me.C1Sizer1.Controls.Add(Me.AlsazoPanel2)
            Me.C1Sizer1.GridDefinition = "44.6945337620579:False:False;54.0192926045016:False:False;" & Global.Microsoft.VisualBasic.ChrW(9) & "49.5918367346" & _
                "939:False:False;49.5918367346939:False:False;"
            Me.C1Sizer1.ImeMode = System.Windows.Forms.ImeMode.NoControl
            Me.C1Sizer1.Location = New System.Drawing.Point(5, 6)
            Me.C1Sizer1.Name = "C1Sizer1"
            Me.C1Sizer1.Size = New System.Drawing.Size(980, 622)
            Me.C1Sizer1.SplitterWidth = 8
            Me.C1Sizer1.TabIndex = 15
            Me.C1Sizer1.TabStop = False
            '
            'AlsazoPanel1
            '
            Me.AlsazoPanel1.Controls.Add(Me.lblStep1)
            Me.AlsazoPanel1.Controls.Add(Me.grpOriginalLocation)
            Me.AlsazoPanel1.Controls.Add(Me.txtSourceName)
            Me.AlsazoPanel1.DockPadding.All = 16
            Me.AlsazoPanel1.InnerBorderInsetSize = 8
            Me.AlsazoPanel1.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Inset
            Me.AlsazoPanel1.Location = New System.Drawing.Point(0, 0)
            Me.AlsazoPanel1.Name = "AlsazoPanel1"
            Me.AlsazoPanel1.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.OutsetDouble
            Me.AlsazoPanel1.Size = New System.Drawing.Size(486, 278)
            Me.AlsazoPanel1.TabIndex = 10
            '
            'lblStep1
            '
            Me.lblStep1.Dock = System.Windows.Forms.DockStyle.Top
            Me.lblStep1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblStep1.ForeColor = System.Drawing.Color.MediumBlue
            Me.lblStep1.Location = New System.Drawing.Point(16, 16)
            Me.lblStep1.Name = "lblStep1"
            Me.lblStep1.Size = New System.Drawing.Size(454, 16)
            Me.lblStep1.TabIndex = 17
            Me.lblStep1.Text = "Step 1: Give a name to the {0} you are moving or copying"
            '
            'cmdCopy
            '
            Me.cmdCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.cmdCopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmdCopy.Location = New System.Drawing.Point(819, 635)
            Me.cmdCopy.Name = "cmdCopy"
            Me.cmdCopy.Size = New System.Drawing.Size(80, 24)
            Me.cmdCopy.TabIndex = 10
            Me.cmdCopy.Text = "Copy"
            '
            'LibraryMoveCopyDialog
            '
            Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
            Me.CancelButton = Me.cmdCancel
            Me.ClientSize = New System.Drawing.Size(992, 666)
            Me.Controls.Add(Me.C1Sizer1)
            Me.Controls.Add(Me.cmdCopy)
            Me.Controls.Add(Me.cmdCancel)
            Me.Controls.Add(Me.cmdMove)
            Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "LibraryMoveCopyDialog"
            Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = "Move/Copy {0}"
            Me.ipnlTo.ResumeLayout(False)
            CType(Me.sizerTarget, System.ComponentModel.ISupportInitialize).EndInit()
            Me.sizerTarget.ResumeLayout(False)
            Me.AlsazoPanel2.ResumeLayout(False)
            Me.Panel1.ResumeLayout(False)
            CType(Me.abMain, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.flexSourceList, System.ComponentModel.ISupportInitialize).EndInit()
            Me.grpOriginalLocation.ResumeLayout(False)
            CType(Me.flexSourceLocation, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.C1Sizer1.ResumeLayout(False)
            Me.AlsazoPanel1.ResumeLayout(False)
            Me.ResumeLayout(False)

        End Sub

    End Class
End Namespace
