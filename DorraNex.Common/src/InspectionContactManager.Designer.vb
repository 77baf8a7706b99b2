<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InspectionContactManager
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.splitMain = New System.Windows.Forms.SplitContainer
        Me.slMain = New DorraNex.Common.Controls.SmartList
        Me.slvInspectionContacts = New DorraNex.Common.Controls.InspectionContactsSmartListView
        Me.tblMain = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkClientRep = New System.Windows.Forms.CheckBox
        Me.ceMain = New DorraNex.Common.Controls.ContactEditor
        Me.DirtyStateManager = New BriroZo.Components.DirtyStateManager
        Me.splitMain.Panel1.SuspendLayout()
        Me.splitMain.Panel2.SuspendLayout()
        Me.splitMain.SuspendLayout()
        Me.tblMain.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'splitMain
        '
        Me.splitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitMain.Location = New System.Drawing.Point(0, 0)
        Me.splitMain.Name = "splitMain"
        '
        'splitMain.Panel1
        '
        Me.splitMain.Panel1.Controls.Add(Me.slMain)
        '
        'splitMain.Panel2
        '
        Me.splitMain.Panel2.Controls.Add(Me.tblMain)
        Me.splitMain.Size = New System.Drawing.Size(696, 380)
        Me.splitMain.SplitterDistance = 166
        Me.splitMain.TabIndex = 3
        '
        'slMain
        '
        Me.slMain.AllowMoveCopy = False
        Me.slMain.AlwaysHideEditButton = True
        Me.slMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.slMain.BackColor = System.Drawing.SystemColors.ControlDark
        Me.slMain.Location = New System.Drawing.Point(3, 3)
        Me.slMain.Name = "slMain"
        Me.slMain.Padding = New System.Windows.Forms.Padding(1)
        Me.slMain.ShowExpand = False
        Me.slMain.Size = New System.Drawing.Size(160, 374)
        Me.slMain.SmartListView = Me.slvInspectionContacts
        Me.slMain.TabIndex = 1
        Me.slMain.Text = "Contact Type"
        '
        'tblMain
        '
        Me.tblMain.ColumnCount = 1
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblMain.Controls.Add(Me.Panel1, 0, 0)
        Me.tblMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblMain.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tblMain.Location = New System.Drawing.Point(0, 0)
        Me.tblMain.Name = "tblMain"
        Me.tblMain.RowCount = 1
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.Size = New System.Drawing.Size(526, 380)
        Me.tblMain.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.chkClientRep)
        Me.Panel1.Controls.Add(Me.ceMain)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(4)
        Me.Panel1.Size = New System.Drawing.Size(526, 380)
        Me.Panel1.TabIndex = 2
        '
        'chkClientRep
        '
        Me.chkClientRep.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkClientRep.AutoSize = True
        Me.chkClientRep.Location = New System.Drawing.Point(324, 349)
        Me.chkClientRep.Margin = New System.Windows.Forms.Padding(10)
        Me.chkClientRep.Name = "chkClientRep"
        Me.chkClientRep.Size = New System.Drawing.Size(188, 17)
        Me.chkClientRep.TabIndex = 2
        Me.chkClientRep.Text = "This Contact represents the Client."
        Me.chkClientRep.UseVisualStyleBackColor = True
        '
        'ceMain
        '
        Me.ceMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ceMain.Location = New System.Drawing.Point(4, 4)
        Me.ceMain.Margin = New System.Windows.Forms.Padding(0)
        Me.ceMain.Name = "ceMain"
        Me.ceMain.ShowSaveCancel = False
        Me.ceMain.ShowTypes = False
        Me.ceMain.Size = New System.Drawing.Size(518, 372)
        Me.ceMain.TabIndex = 1
        '
        'InspectionContactManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.splitMain)
        Me.Name = "InspectionContactManager"
        Me.Size = New System.Drawing.Size(696, 380)
        Me.splitMain.Panel1.ResumeLayout(False)
        Me.splitMain.Panel2.ResumeLayout(False)
        Me.splitMain.ResumeLayout(False)
        Me.tblMain.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents splitMain As System.Windows.Forms.SplitContainer
    Friend WithEvents slMain As DorraNex.Common.Controls.SmartList
    Friend WithEvents tblMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ceMain As DorraNex.Common.Controls.ContactEditor
    Friend WithEvents slvInspectionContacts As DorraNex.Common.Controls.InspectionContactsSmartListView
    Public WithEvents DirtyStateManager As BriroZo.Components.DirtyStateManager
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkClientRep As System.Windows.Forms.CheckBox

End Class
