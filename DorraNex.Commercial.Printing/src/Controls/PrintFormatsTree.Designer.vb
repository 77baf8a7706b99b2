Namespace Controls

#Region " Class 'PrintFormatsTree' "

  Partial Class PrintFormatsTree
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
      If disposing Then
        If Not (components Is Nothing) Then
          components.Dispose()
        End If
      End If
      MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ftMain As BriroZo.Controls.FlexTree
    Friend WithEvents abMain As AxActiveBarLibrary.AxActiveBar
    Friend WithEvents pnlMain As System.Windows.Forms.Panel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
      Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(PrintFormatsTree))
      Me.ftMain = New BriroZo.Controls.FlexTree
      Me.abMain = New AxActiveBarLibrary.AxActiveBar
      Me.pnlMain = New System.Windows.Forms.Panel
      CType(Me.ftMain, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.abMain, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.pnlMain.SuspendLayout()
      Me.SuspendLayout()
      '
      'ftMain
      '
      Me.ftMain.AllowEditing = False
      Me.ftMain.AutoExpandWhenSelected = True
      Me.ftMain.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
      Me.ftMain.ColumnInfo = "1,0,0,0,0,85,Columns:0{AllowSorting:False;Name:""Node"";AllowDragging:False;AllowRe" & _
          "sizing:False;}" & Global.Microsoft.VisualBasic.ChrW(9)
      Me.ftMain.Dock = System.Windows.Forms.DockStyle.Fill
      Me.ftMain.ExtendLastCol = True
      Me.ftMain.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
      Me.ftMain.Location = New System.Drawing.Point(0, 0)
      Me.ftMain.Name = "ftMain"
      Me.ftMain.Rows.Count = 0
      Me.ftMain.Rows.DefaultSize = 17
      Me.ftMain.Rows.Fixed = 0
      Me.ftMain.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
      Me.ftMain.Size = New System.Drawing.Size(236, 244)
      Me.ftMain.StyleInfo = "Normal{Font:Microsoft Sans Serif, 8.25pt;Border:None,1,Black,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:Control;ForeColor:Contro" & _
          "lText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:Highlig" & _
          "htText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:High" & _
          "lightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:Win" & _
          "dow;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black" & _
          ";ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtota" & _
          "l1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subto" & _
          "tal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "S" & _
          "ubtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
      Me.ftMain.TabIndex = 1
      Me.ftMain.Tree.Column = 0
      Me.ftMain.Tree.Style = CType((C1.Win.C1FlexGrid.TreeStyleFlags.Lines Or C1.Win.C1FlexGrid.TreeStyleFlags.Symbols Or C1.Win.C1FlexGrid.TreeStyleFlags.ButtonBar Or C1.Win.C1FlexGrid.TreeStyleFlags.Leaf), C1.Win.C1FlexGrid.TreeStyleFlags)
      '
      'abMain
      '
      Me.abMain.ContainingControl = Me
      Me.abMain.Enabled = True
      Me.abMain.Location = New System.Drawing.Point(96, 96)
      Me.abMain.Name = "abMain"
      Me.abMain.OcxState = CType(resources.GetObject("abMain.OcxState"), System.Windows.Forms.AxHost.State)
      Me.abMain.Size = New System.Drawing.Size(32, 32)
      Me.abMain.TabIndex = 12
      '
      'pnlMain
      '
      Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
      Me.pnlMain.Controls.Add(Me.abMain)
      Me.pnlMain.Controls.Add(Me.ftMain)
      Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
      Me.pnlMain.Location = New System.Drawing.Point(0, 0)
      Me.pnlMain.Name = "pnlMain"
      Me.pnlMain.Size = New System.Drawing.Size(240, 248)
      Me.pnlMain.TabIndex = 13
      '
      'PrintFormatsTree
      '
      Me.Controls.Add(Me.pnlMain)
      Me.Name = "PrintFormatsTree"
      Me.Size = New System.Drawing.Size(240, 248)
      CType(Me.ftMain, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.abMain, System.ComponentModel.ISupportInitialize).EndInit()
      Me.pnlMain.ResumeLayout(False)
      Me.ResumeLayout(False)

    End Sub

  End Class

#End Region

End Namespace
