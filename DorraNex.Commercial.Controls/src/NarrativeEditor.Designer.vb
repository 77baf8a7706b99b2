Partial Class NarrativeEditor
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents tbSummary As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbTotal As System.Windows.Forms.TextBox
    Friend WithEvents lblCostPerUnit As System.Windows.Forms.Label
    Friend WithEvents lblUnits As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lcNarrativeType As DorraNex.Common.Controls.LookupCombo
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    Friend WithEvents btnSave As BriroZo.Controls.HotButton
    Friend WithEvents tbCostPerUnit As System.Windows.Forms.TextBox
    Friend WithEvents tbUnits As System.Windows.Forms.TextBox
    Friend WithEvents lblEditMode As System.Windows.Forms.Label
    Friend WithEvents ertbMain As BriroZo.Controls.EnhancedRichTextBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblEditMode = New System.Windows.Forms.Label
        Me.tbSummary = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblCostPerUnit = New System.Windows.Forms.Label
        Me.lblUnits = New System.Windows.Forms.Label
        Me.tbTotal = New System.Windows.Forms.TextBox
        Me.lblTotal = New System.Windows.Forms.Label
        Me.lcNarrativeType = New DorraNex.Common.Controls.LookupCombo
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New BriroZo.Controls.HotButton
        Me.tbCostPerUnit = New System.Windows.Forms.TextBox
        Me.tbUnits = New System.Windows.Forms.TextBox
        Me.ertbMain = New BriroZo.Controls.EnhancedRichTextBox
        Me.SuspendLayout()
        '
        'lblEditMode
        '
        Me.lblEditMode.AutoSize = True
        Me.lblEditMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEditMode.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblEditMode.Location = New System.Drawing.Point(0, 0)
        Me.lblEditMode.Name = "lblEditMode"
        Me.lblEditMode.Size = New System.Drawing.Size(74, 16)
        Me.lblEditMode.TabIndex = 0
        Me.lblEditMode.Text = "Edit Narrative:"
        Me.lblEditMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSummary
        '
        Me.tbSummary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSummary.Location = New System.Drawing.Point(0, 18)
        Me.tbSummary.Name = "tbSummary"
        Me.tbSummary.Size = New System.Drawing.Size(360, 20)
        Me.tbSummary.TabIndex = 1
        Me.tbSummary.Text = ""
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label2.Location = New System.Drawing.Point(368, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Type:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCostPerUnit
        '
        Me.lblCostPerUnit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCostPerUnit.AutoSize = True
        Me.lblCostPerUnit.Location = New System.Drawing.Point(0, 177)
        Me.lblCostPerUnit.Name = "lblCostPerUnit"
        Me.lblCostPerUnit.Size = New System.Drawing.Size(54, 16)
        Me.lblCostPerUnit.TabIndex = 5
        Me.lblCostPerUnit.Text = "Cost/Unit:"
        '
        'lblUnits
        '
        Me.lblUnits.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUnits.AutoSize = True
        Me.lblUnits.Location = New System.Drawing.Point(118, 176)
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.Size = New System.Drawing.Size(33, 16)
        Me.lblUnits.TabIndex = 7
        Me.lblUnits.Text = "Units:"
        '
        'tbTotal
        '
        Me.tbTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbTotal.BackColor = System.Drawing.SystemColors.Control
        Me.tbTotal.Location = New System.Drawing.Point(249, 174)
        Me.tbTotal.Name = "tbTotal"
        Me.tbTotal.ReadOnly = True
        Me.tbTotal.Size = New System.Drawing.Size(48, 20)
        Me.tbTotal.TabIndex = 10
        Me.tbTotal.TabStop = False
        Me.tbTotal.Text = ""
        Me.tbTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Location = New System.Drawing.Point(215, 177)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(33, 16)
        Me.lblTotal.TabIndex = 9
        Me.lblTotal.Text = "Total:"
        '
        'lcNarrativeType
        '
        Me.lcNarrativeType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcNarrativeType.Location = New System.Drawing.Point(368, 18)
        Me.lcNarrativeType.LookupList = Nothing
        Me.lcNarrativeType.Name = "lcNarrativeType"
        Me.lcNarrativeType.Size = New System.Drawing.Size(144, 21)
        Me.lcNarrativeType.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Enabled = False
        Me.btnCancel.Location = New System.Drawing.Point(432, 172)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Cancel"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.Color.Red
        Me.btnSave.Enabled = False
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Location = New System.Drawing.Point(348, 172)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 24)
        Me.btnSave.TabIndex = 11
        Me.btnSave.Text = "Save"
        '
        'tbCostPerUnit
        '
        Me.tbCostPerUnit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbCostPerUnit.Location = New System.Drawing.Point(55, 174)
        Me.tbCostPerUnit.Name = "tbCostPerUnit"
        Me.tbCostPerUnit.Size = New System.Drawing.Size(48, 20)
        Me.tbCostPerUnit.TabIndex = 6
        Me.tbCostPerUnit.Text = ""
        Me.tbCostPerUnit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbUnits
        '
        Me.tbUnits.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbUnits.Location = New System.Drawing.Point(152, 174)
        Me.tbUnits.Name = "tbUnits"
        Me.tbUnits.Size = New System.Drawing.Size(48, 20)
        Me.tbUnits.TabIndex = 8
        Me.tbUnits.Text = ""
        Me.tbUnits.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ertbMain
        '
        Me.ertbMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ertbMain.Location = New System.Drawing.Point(0, 45)
        Me.ertbMain.Name = "ertbMain"
        Me.ertbMain.Size = New System.Drawing.Size(512, 121)
        Me.ertbMain.TabIndex = 13
        '
        'NarrativeEditor
        '
        Me.Controls.Add(Me.ertbMain)
        Me.Controls.Add(Me.tbUnits)
        Me.Controls.Add(Me.tbCostPerUnit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lcNarrativeType)
        Me.Controls.Add(Me.tbTotal)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.lblUnits)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbSummary)
        Me.Controls.Add(Me.lblEditMode)
        Me.Controls.Add(Me.lblCostPerUnit)
        Me.Controls.Add(Me.btnSave)
        Me.Name = "NarrativeEditor"
        Me.Size = New System.Drawing.Size(512, 196)
        Me.ResumeLayout(False)

    End Sub

End Class
