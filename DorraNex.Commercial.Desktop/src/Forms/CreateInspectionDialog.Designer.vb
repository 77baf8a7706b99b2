Option Explicit On 
Imports System
Imports System.Diagnostics
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports System.ComponentModel
Imports System.Windows.Forms

Imports BriroZo.Extensions
Imports BriroZo.Forms

Imports DorraNex.Common
Imports DorraNex.Common.Objects
Imports DorraNex.Common.Extensions
Imports DorraNex.Common.Printing
Imports DorraNex.Commercial
Imports DorraNex.Commercial.Controls
Imports DorraNex.Commercial.Objects
Imports System.Drawing

Namespace Forms

Partial Class CreateInspectionDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lbLibrary As System.Windows.Forms.ListBox
    Friend WithEvents tbInspectionName As System.Windows.Forms.TextBox
    Friend WithEvents ipnlMain As BriroZo.Controls.AlsazoPanel
    Friend WithEvents lblInspectionName As System.Windows.Forms.Label
    Friend WithEvents lblLibrary As System.Windows.Forms.Label
    Friend WithEvents addrInspection As DorraNex.Common.Controls.AddressEditor
    Friend WithEvents AlsazoPanel1 As BriroZo.Controls.AlsazoPanel
    Friend WithEvents hbtnCreate As BriroZo.Controls.HotButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button
        Me.ipnlMain = New BriroZo.Controls.AlsazoPanel
        Me.addrInspection = New DorraNex.Common.Controls.AddressEditor
        Me.tbInspectionName = New System.Windows.Forms.TextBox
        Me.lblInspectionName = New System.Windows.Forms.Label
        Me.lbLibrary = New System.Windows.Forms.ListBox
        Me.lblLibrary = New System.Windows.Forms.Label
        Me.AlsazoPanel1 = New BriroZo.Controls.AlsazoPanel
        Me.hbtnCreate = New BriroZo.Controls.HotButton
        Me.ipnlMain.SuspendLayout()
        Me.AlsazoPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(158, 319)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'ipnlMain
        '
        Me.ipnlMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ipnlMain.Controls.Add(Me.addrInspection)
        Me.ipnlMain.DockPadding.All = 16
        Me.ipnlMain.InnerBorderInsetSize = 8
        Me.ipnlMain.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Etched
        Me.ipnlMain.Location = New System.Drawing.Point(5, 161)
        Me.ipnlMain.Name = "ipnlMain"
        Me.ipnlMain.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Outset
        Me.ipnlMain.Size = New System.Drawing.Size(319, 151)
        Me.ipnlMain.TabIndex = 1
        '
        'addrInspection
        '
        Me.addrInspection.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.addrInspection.City = ""
        Me.addrInspection.Location = New System.Drawing.Point(12, 18)
        Me.addrInspection.Name = "addrInspection"
        Me.addrInspection.Size = New System.Drawing.Size(290, 115)
        Me.addrInspection.State = ""
        Me.addrInspection.StreetAddress = ""
        Me.addrInspection.TabIndex = 0
        Me.addrInspection.ZipCode = ""
        '
        'tbInspectionName
        '
        Me.tbInspectionName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbInspectionName.Location = New System.Drawing.Point(112, 21)
        Me.tbInspectionName.Name = "tbInspectionName"
        Me.tbInspectionName.Size = New System.Drawing.Size(189, 20)
        Me.tbInspectionName.TabIndex = 1
        Me.tbInspectionName.Text = ""
        '
        'lblInspectionName
        '
        Me.lblInspectionName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInspectionName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInspectionName.Location = New System.Drawing.Point(18, 23)
        Me.lblInspectionName.Name = "lblInspectionName"
        Me.lblInspectionName.Size = New System.Drawing.Size(92, 16)
        Me.lblInspectionName.TabIndex = 0
        Me.lblInspectionName.Text = "Inspection Name:"
        Me.lblInspectionName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbLibrary
        '
        Me.lbLibrary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbLibrary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLibrary.Items.AddRange(New Object() {""})
        Me.lbLibrary.Location = New System.Drawing.Point(112, 49)
        Me.lbLibrary.Name = "lbLibrary"
        Me.lbLibrary.Size = New System.Drawing.Size(190, 82)
        Me.lbLibrary.TabIndex = 3
        '
        'lblLibrary
        '
        Me.lblLibrary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLibrary.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLibrary.Location = New System.Drawing.Point(18, 50)
        Me.lblLibrary.Name = "lblLibrary"
        Me.lblLibrary.Size = New System.Drawing.Size(92, 16)
        Me.lblLibrary.TabIndex = 2
        Me.lblLibrary.Text = "Base on Library:"
        Me.lblLibrary.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AlsazoPanel1
        '
        Me.AlsazoPanel1.Controls.Add(Me.lbLibrary)
        Me.AlsazoPanel1.Controls.Add(Me.lblLibrary)
        Me.AlsazoPanel1.Controls.Add(Me.tbInspectionName)
        Me.AlsazoPanel1.Controls.Add(Me.lblInspectionName)
        Me.AlsazoPanel1.DockPadding.All = 16
        Me.AlsazoPanel1.InnerBorderInsetSize = 8
        Me.AlsazoPanel1.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Etched
        Me.AlsazoPanel1.Location = New System.Drawing.Point(5, 7)
        Me.AlsazoPanel1.Name = "AlsazoPanel1"
        Me.AlsazoPanel1.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Outset
        Me.AlsazoPanel1.Size = New System.Drawing.Size(318, 148)
        Me.AlsazoPanel1.TabIndex = 0
        '
        'hbtnCreate
        '
        Me.hbtnCreate.BackColor = System.Drawing.SystemColors.Control
        Me.hbtnCreate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hbtnCreate.ForeColor = System.Drawing.Color.White
        Me.hbtnCreate.Location = New System.Drawing.Point(244, 319)
        Me.hbtnCreate.Name = "hbtnCreate"
        Me.hbtnCreate.Size = New System.Drawing.Size(80, 24)
        Me.hbtnCreate.TabIndex = 4
        Me.hbtnCreate.Text = "Create"
        '
        'CreateInspectionDialog
        '
        Me.AcceptButton = Me.hbtnCreate
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(330, 350)
        Me.ControlBox = False
        Me.Controls.Add(Me.hbtnCreate)
        Me.Controls.Add(Me.AlsazoPanel1)
        Me.Controls.Add(Me.ipnlMain)
        Me.Controls.Add(Me.btnCancel)
        Me.DockPadding.All = 6
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "CreateInspectionDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Create New Inspection"
        Me.ipnlMain.ResumeLayout(False)
        Me.AlsazoPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

End Namespace
