Namespace Reports
Partial Public Class ContractReport
    Inherits BriroZo.ActiveReports.Reports.EnhancedReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Components IsNot Nothing Then
            Components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ContractReport))
        Me.FormDetail = New DataDynamics.ActiveReports.Detail
        Me.rtbContent = New DataDynamics.ActiveReports.RichTextBox
        Me.FormHeader = New DataDynamics.ActiveReports.GroupHeader
        Me.tbName = New DataDynamics.ActiveReports.TextBox
        Me.FormFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.ThisPageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.ThisPageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.ClientInfoGroup = New DataDynamics.ActiveReports.GroupHeader
        Me.tbClientInfoLabel = New DataDynamics.ActiveReports.TextBox
        Me.tbClientInfo = New DataDynamics.ActiveReports.TextBox
        Me.ClientInfoGroupFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.InspectionInfoGroup = New DataDynamics.ActiveReports.GroupHeader
        Me.tbInspectionInfoLabel = New DataDynamics.ActiveReports.TextBox
        Me.tbInspectionInfo = New DataDynamics.ActiveReports.TextBox
        Me.InspectionInfoGroupFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpDate = New DataDynamics.ActiveReports.GroupHeader
        Me.tbDate = New DataDynamics.ActiveReports.TextBox
        Me.tbDateLabel = New DataDynamics.ActiveReports.TextBox
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
        CType(Me.tbName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbClientInfoLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbClientInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbInspectionInfoLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbInspectionInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbDateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'FormDetail
        '
        Me.FormDetail.CanShrink = True
        Me.FormDetail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.rtbContent})
        Me.FormDetail.Height = 1.260417!
        Me.FormDetail.Name = "FormDetail"
        '
        'rtbContent
        '
        Me.rtbContent.AutoReplaceFields = True
        Me.rtbContent.BackColor = System.Drawing.Color.Transparent
        Me.rtbContent.CanShrink = True
        Me.rtbContent.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rtbContent.ForeColor = System.Drawing.Color.Black
        Me.rtbContent.Location = CType(resources.GetObject("rtbContent.Location"), System.Drawing.PointF)
        Me.rtbContent.Name = "rtbContent"
        Me.rtbContent.RTF = "{\rtf1{\fonttbl{\f0\fnil\fcharset0 Arial;}}{\stylesheet{\ql\li0\ri0\nowidctlpar\sl" & _
            "240\slmult\faauto\fs20\f0 Normal;}}\pard\plain\s0\li0\ri0\ql\nowidctlpar\sl240\sl" & _
            "mult\faauto\f0\fs20{\f0 RichTextBox1\par}}"
        Me.rtbContent.SelectedText = ""
        Me.rtbContent.SelectionAlignment = DataDynamics.ActiveReports.TextAlignment.Left
        Me.rtbContent.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rtbContent.SelectionBullet = False
        Me.rtbContent.SelectionCharOffset = 0.0!
        Me.rtbContent.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rtbContent.SelectionFont = New System.Drawing.Font("Arial", 10.0!)
        Me.rtbContent.SelectionHangingIndent = 0.0!
        Me.rtbContent.SelectionIndent = 0.0!
        Me.rtbContent.SelectionLength = 0
        Me.rtbContent.SelectionRightIndent = 0.0!
        Me.rtbContent.SelectionStart = 0
        Me.rtbContent.Size = CType(resources.GetObject("rtbContent.Size"), System.Drawing.SizeF)
        '
        'FormHeader
        '
        Me.FormHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbName})
        Me.FormHeader.Height = 0.75!
        Me.FormHeader.Name = "FormHeader"
        '
        'tbName
        '
        Me.tbName.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.tbName.DistinctField = Nothing
        Me.tbName.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbName.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbName.Location = CType(resources.GetObject("tbName.Location"), System.Drawing.PointF)
        Me.tbName.Name = "tbName"
        Me.tbName.OutputFormat = Nothing
        Me.tbName.Size = CType(resources.GetObject("tbName.Size"), System.Drawing.SizeF)
        Me.tbName.Text = "tbName"
        '
        'FormFooter
        '
        Me.FormFooter.Height = 0.0!
        Me.FormFooter.Name = "FormFooter"
        Me.FormFooter.Visible = False
        '
        'ThisPageHeader
        '
        Me.ThisPageHeader.Height = 0.9583333!
        Me.ThisPageHeader.Name = "ThisPageHeader"
        '
        'ThisPageFooter
        '
        Me.ThisPageFooter.Height = 0.75!
        Me.ThisPageFooter.Name = "ThisPageFooter"
        '
        'ClientInfoGroup
        '
        Me.ClientInfoGroup.CanShrink = True
        Me.ClientInfoGroup.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbClientInfoLabel, Me.tbClientInfo})
        Me.ClientInfoGroup.Height = 0.5!
        Me.ClientInfoGroup.Name = "ClientInfoGroup"
        '
        'tbClientInfoLabel
        '
        Me.tbClientInfoLabel.DistinctField = Nothing
        Me.tbClientInfoLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbClientInfoLabel.Location = CType(resources.GetObject("tbClientInfoLabel.Location"), System.Drawing.PointF)
        Me.tbClientInfoLabel.Name = "tbClientInfoLabel"
        Me.tbClientInfoLabel.OutputFormat = Nothing
        Me.tbClientInfoLabel.Size = CType(resources.GetObject("tbClientInfoLabel.Size"), System.Drawing.SizeF)
        Me.tbClientInfoLabel.Text = "Client Name/Address:"
        '
        'tbClientInfo
        '
        Me.tbClientInfo.CanShrink = True
        Me.tbClientInfo.DistinctField = Nothing
        Me.tbClientInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbClientInfo.Location = CType(resources.GetObject("tbClientInfo.Location"), System.Drawing.PointF)
        Me.tbClientInfo.Name = "tbClientInfo"
        Me.tbClientInfo.OutputFormat = Nothing
        Me.tbClientInfo.Size = CType(resources.GetObject("tbClientInfo.Size"), System.Drawing.SizeF)
        Me.tbClientInfo.Text = "TextBox1"
        '
        'ClientInfoGroupFooter
        '
        Me.ClientInfoGroupFooter.Height = 0.0!
        Me.ClientInfoGroupFooter.Name = "ClientInfoGroupFooter"
        Me.ClientInfoGroupFooter.Visible = False
        '
        'InspectionInfoGroup
        '
        Me.InspectionInfoGroup.CanShrink = True
        Me.InspectionInfoGroup.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbInspectionInfoLabel, Me.tbInspectionInfo})
        Me.InspectionInfoGroup.Height = 0.5!
        Me.InspectionInfoGroup.Name = "InspectionInfoGroup"
        '
        'tbInspectionInfoLabel
        '
        Me.tbInspectionInfoLabel.CanShrink = True
        Me.tbInspectionInfoLabel.DistinctField = Nothing
        Me.tbInspectionInfoLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbInspectionInfoLabel.Location = CType(resources.GetObject("tbInspectionInfoLabel.Location"), System.Drawing.PointF)
        Me.tbInspectionInfoLabel.Name = "tbInspectionInfoLabel"
        Me.tbInspectionInfoLabel.OutputFormat = Nothing
        Me.tbInspectionInfoLabel.Size = CType(resources.GetObject("tbInspectionInfoLabel.Size"), System.Drawing.SizeF)
        Me.tbInspectionInfoLabel.Text = "Inspection Address:"
        '
        'tbInspectionInfo
        '
        Me.tbInspectionInfo.CanShrink = True
        Me.tbInspectionInfo.DistinctField = Nothing
        Me.tbInspectionInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbInspectionInfo.Location = CType(resources.GetObject("tbInspectionInfo.Location"), System.Drawing.PointF)
        Me.tbInspectionInfo.Name = "tbInspectionInfo"
        Me.tbInspectionInfo.OutputFormat = Nothing
        Me.tbInspectionInfo.Size = CType(resources.GetObject("tbInspectionInfo.Size"), System.Drawing.SizeF)
        Me.tbInspectionInfo.Text = "TextBox1"
        '
        'InspectionInfoGroupFooter
        '
        Me.InspectionInfoGroupFooter.Height = 0.0!
        Me.InspectionInfoGroupFooter.Name = "InspectionInfoGroupFooter"
        Me.InspectionInfoGroupFooter.Visible = False
        '
        'grpDate
        '
        Me.grpDate.CanShrink = True
        Me.grpDate.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbDate, Me.tbDateLabel})
        Me.grpDate.Height = 0.5729167!
        Me.grpDate.Name = "grpDate"
        '
        'tbDate
        '
        Me.tbDate.CanShrink = True
        Me.tbDate.DistinctField = Nothing
        Me.tbDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDate.Location = CType(resources.GetObject("tbDate.Location"), System.Drawing.PointF)
        Me.tbDate.Name = "tbDate"
        Me.tbDate.OutputFormat = Nothing
        Me.tbDate.Size = CType(resources.GetObject("tbDate.Size"), System.Drawing.SizeF)
        Me.tbDate.Text = "TextBox1"
        '
        'tbDateLabel
        '
        Me.tbDateLabel.DistinctField = Nothing
        Me.tbDateLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDateLabel.Location = CType(resources.GetObject("tbDateLabel.Location"), System.Drawing.PointF)
        Me.tbDateLabel.Name = "tbDateLabel"
        Me.tbDateLabel.OutputFormat = Nothing
        Me.tbDateLabel.Size = CType(resources.GetObject("tbDateLabel.Size"), System.Drawing.SizeF)
        Me.tbDateLabel.Text = "Inspection Date:"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.0!
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.TextBox1.DistinctField = Nothing
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = CType(resources.GetObject("TextBox1.Location"), System.Drawing.PointF)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.OutputFormat = Nothing
        Me.TextBox1.Size = CType(resources.GetObject("TextBox1.Size"), System.Drawing.SizeF)
        Me.TextBox1.Text = "tbName"
        '
        'TextBox2
        '
        Me.TextBox2.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.TextBox2.DistinctField = Nothing
        Me.TextBox2.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = CType(resources.GetObject("TextBox2.Location"), System.Drawing.PointF)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.OutputFormat = Nothing
        Me.TextBox2.Size = CType(resources.GetObject("TextBox2.Size"), System.Drawing.SizeF)
        Me.TextBox2.Text = "tbName"
        '
        'ContractReport
        '
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Top = 0.0!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 5.0!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ThisPageHeader)
        Me.Sections.Add(Me.FormHeader)
        Me.Sections.Add(Me.grpDate)
        Me.Sections.Add(Me.ClientInfoGroup)
        Me.Sections.Add(Me.InspectionInfoGroup)
        Me.Sections.Add(Me.FormDetail)
        Me.Sections.Add(Me.InspectionInfoGroupFooter)
        Me.Sections.Add(Me.ClientInfoGroupFooter)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.FormFooter)
        Me.Sections.Add(Me.ThisPageFooter)
        CType(Me.tbName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbClientInfoLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbClientInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbInspectionInfoLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbInspectionInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbDateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents FormHeader As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents FormFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents FormDetail As DataDynamics.ActiveReports.Detail
    Private WithEvents ThisPageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents ThisPageFooter As DataDynamics.ActiveReports.PageFooter
    Private WithEvents tbName As DataDynamics.ActiveReports.TextBox
    Private WithEvents rtbContent As DataDynamics.ActiveReports.RichTextBox
    Private WithEvents ClientInfoGroup As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents ClientInfoGroupFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents InspectionInfoGroup As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents InspectionInfoGroupFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents tbInspectionInfoLabel As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbInspectionInfo As DataDynamics.ActiveReports.TextBox
    Private WithEvents grpDate As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents tbDate As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbDateLabel As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbClientInfoLabel As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbClientInfo As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox2 As DataDynamics.ActiveReports.TextBox
End Class
End Namespace
