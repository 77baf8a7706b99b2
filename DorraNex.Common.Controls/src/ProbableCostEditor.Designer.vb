<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProbableCostEditor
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
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents lblTotalCost As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbUnitCost As System.Windows.Forms.TextBox
    Friend WithEvents tbUnits As System.Windows.Forms.TextBox
    Friend WithEvents tbDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblExpenseType As System.Windows.Forms.Label
    Friend WithEvents lcProbableCostType As LookupCombo

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer
        Me.lblTotalCost = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbUnitCost = New System.Windows.Forms.TextBox
        Me.tbUnits = New System.Windows.Forms.TextBox
        Me.tbDescription = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblExpenseType = New System.Windows.Forms.Label
        Me.lcProbableCostType = New LookupCombo
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'C1Sizer1
        '
        Me.C1Sizer1.BorderWidth = 0
        Me.C1Sizer1.Controls.Add(Me.lblTotalCost)
        Me.C1Sizer1.Controls.Add(Me.Label4)
        Me.C1Sizer1.Controls.Add(Me.tbUnitCost)
        Me.C1Sizer1.Controls.Add(Me.tbUnits)
        Me.C1Sizer1.Controls.Add(Me.tbDescription)
        Me.C1Sizer1.Controls.Add(Me.Label1)
        Me.C1Sizer1.Controls.Add(Me.Label3)
        Me.C1Sizer1.Controls.Add(Me.Label2)
        Me.C1Sizer1.Controls.Add(Me.lblExpenseType)
        Me.C1Sizer1.Controls.Add(Me.lcProbableCostType)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1Sizer1.GridDefinition = "21.0526315789474:False:True;21.0526315789474:False:True;21.0526315789474:False:T" & _
            "rue;21.0526315789474:False:True;" & Global.Microsoft.VisualBasic.ChrW(9) & "15.625:False:True;23.4375:False:True;15.625:False:True;42" & _
            ".96875:False:False;"
        Me.C1Sizer1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 0)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(512, 95)
        Me.C1Sizer1.TabIndex = 8
        Me.C1Sizer1.TabStop = False
        '
        'lblTotalCost
        '
        Me.lblTotalCost.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalCost.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTotalCost.Location = New System.Drawing.Point(292, 72)
        Me.lblTotalCost.Name = "lblTotalCost"
        Me.lblTotalCost.Size = New System.Drawing.Size(220, 20)
        Me.lblTotalCost.TabIndex = 9
        Me.lblTotalCost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(208, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Total Cost:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbUnitCost
        '
        Me.tbUnitCost.Location = New System.Drawing.Point(84, 72)
        Me.tbUnitCost.Name = "tbUnitCost"
        Me.tbUnitCost.Size = New System.Drawing.Size(120, 20)
        Me.tbUnitCost.TabIndex = 7
        Me.tbUnitCost.Text = ""
        '
        'tbUnits
        '
        Me.tbUnits.Location = New System.Drawing.Point(84, 48)
        Me.tbUnits.Name = "tbUnits"
        Me.tbUnits.Size = New System.Drawing.Size(120, 20)
        Me.tbUnits.TabIndex = 5
        Me.tbUnits.Text = ""
        '
        'tbDescription
        '
        Me.tbDescription.Location = New System.Drawing.Point(84, 24)
        Me.tbDescription.Name = "tbDescription"
        Me.tbDescription.Size = New System.Drawing.Size(428, 20)
        Me.tbDescription.TabIndex = 3
        Me.tbDescription.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Unit Cost:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(0, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Units:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(0, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Description:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblExpenseType
        '
        Me.lblExpenseType.Location = New System.Drawing.Point(0, 0)
        Me.lblExpenseType.Name = "lblExpenseType"
        Me.lblExpenseType.Size = New System.Drawing.Size(80, 20)
        Me.lblExpenseType.TabIndex = 0
        Me.lblExpenseType.Text = "Expense Type:"
        Me.lblExpenseType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lcProbableCostType
        '
        Me.lcProbableCostType.Location = New System.Drawing.Point(84, 0)
        Me.lcProbableCostType.LookupList = Nothing
        Me.lcProbableCostType.Name = "lcProbableCostType"
        Me.lcProbableCostType.Size = New System.Drawing.Size(204, 20)
        Me.lcProbableCostType.TabIndex = 1
        '
        'ProbableCostEditor
        '
        Me.Controls.Add(Me.C1Sizer1)
        Me.Name = "ProbableCostEditor"
        Me.Size = New System.Drawing.Size(512, 96)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
