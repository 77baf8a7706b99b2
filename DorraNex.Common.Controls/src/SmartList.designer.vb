Imports BriroZo.Controls

Partial Class SmartList
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblHeading As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents sgMain As SmartGrid
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents abMain As AxActiveBarLibrary.AxActiveBar

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SmartList))
        Me.lblHeading = New System.Windows.Forms.Label
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.lblMessage = New System.Windows.Forms.Label
        Me.abMain = New AxActiveBarLibrary.AxActiveBar
        Me.sgMain = New BriroZo.Controls.SmartGrid
        Me.pnlMain.SuspendLayout()
        CType(Me.abMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblHeading
        '
        Me.lblHeading.AutoSize = True
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(48, 16)
        Me.lblHeading.TabIndex = 1
        Me.lblHeading.Text = "Heading:"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.SystemColors.Control
        Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMain.Controls.Add(Me.lblMessage)
        Me.pnlMain.Controls.Add(Me.abMain)
        Me.pnlMain.Controls.Add(Me.sgMain)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 16)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(288, 380)
        Me.pnlMain.TabIndex = 8
        '
        'lblMessage
        '
        Me.lblMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMessage.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(0, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(284, 376)
        Me.lblMessage.TabIndex = 2
        Me.lblMessage.Text = "Label1"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMessage.Visible = False
        '
        'abMain
        '
        Me.abMain.ContainingControl = Me
        Me.abMain.Enabled = True
        Me.abMain.Location = New System.Drawing.Point(216, 123)
        Me.abMain.Name = "abMain"
        Me.abMain.OcxState = CType(resources.GetObject("abMain.OcxState"), System.Windows.Forms.AxHost.State)
        Me.abMain.Size = New System.Drawing.Size(32, 32)
        Me.abMain.TabIndex = 0
        '
        'sgMain
        '
        Me.sgMain.AllowColumnReordering = True
        Me.sgMain.AllowColumnSizing = True
        Me.sgMain.AllowEdits = False
        Me.sgMain.AutoCheckColName = "Selected"
        Me.sgMain.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.sgMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sgMain.GridColor = System.Drawing.Color.Black
        Me.sgMain.GridDirection = C1.Win.C1FlexGrid.BorderDirEnum.Both
        Me.sgMain.GridStyle = C1.Win.C1FlexGrid.BorderStyleEnum.Flat
        Me.sgMain.Location = New System.Drawing.Point(0, 0)
        Me.sgMain.Name = "sgMain"
        Me.sgMain.RowOrderMode = BriroZo.Controls.SmartGrid.RowOrderModeEnum.None
        Me.sgMain.ShowColHeaders = False
        Me.sgMain.ShowSelection = C1.Win.C1FlexGrid.HighLightEnum.Always
        Me.sgMain.Size = New System.Drawing.Size(284, 376)
        Me.sgMain.SpringColName = Nothing
        Me.sgMain.SuspendEvents = False
        Me.sgMain.TabIndex = 1
        '
        'SmartList
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.lblHeading)
        Me.Name = "SmartList"
        Me.Size = New System.Drawing.Size(288, 396)
        Me.pnlMain.ResumeLayout(False)
        CType(Me.abMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
