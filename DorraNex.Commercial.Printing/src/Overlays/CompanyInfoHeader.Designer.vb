Namespace Overlays
Partial Class CompanyInfoHeader
    Inherits BriroZo.ActiveReports.Reports.OverlayReport

    'Overridden to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (Components Is Nothing) Then
                Components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents picCompanyLogo As DataDynamics.ActiveReports.Picture
    Private WithEvents grpTagline As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents tbTagLine As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbCompanyName As DataDynamics.ActiveReports.TextBox
    Private WithEvents grpLogo As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents grpCompanyName As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Private WithEvents grpCompanyInfo As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents tbCompanyInfo As DataDynamics.ActiveReports.TextBox
    Private WithEvents grpTaglineFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents grpLogoFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents grpCompanyNameFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents grpCompanyInfoFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It may be modified using the ActiveReports Designer. 
    'Do not modify it using the code editor.
#Region "ActiveReports Designer generated code"
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CompanyInfoHeader))
        Me.picCompanyLogo = New DataDynamics.ActiveReports.Picture
        Me.tbCompanyName = New DataDynamics.ActiveReports.TextBox
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.grpTagline = New DataDynamics.ActiveReports.GroupHeader
        Me.tbTagLine = New DataDynamics.ActiveReports.TextBox
        Me.grpTaglineFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpLogo = New DataDynamics.ActiveReports.GroupHeader
        Me.grpLogoFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpCompanyName = New DataDynamics.ActiveReports.GroupHeader
        Me.grpCompanyNameFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpCompanyInfo = New DataDynamics.ActiveReports.GroupHeader
        Me.tbCompanyInfo = New DataDynamics.ActiveReports.TextBox
        Me.grpCompanyInfoFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        CType(Me.tbCompanyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTagLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCompanyInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'picCompanyLogo
        '
        Me.picCompanyLogo.Image = Nothing
        Me.picCompanyLogo.LineWeight = 0.0!
        Me.picCompanyLogo.Location = CType(resources.GetObject("picCompanyLogo.Location"), System.Drawing.PointF)
        Me.picCompanyLogo.Name = "picCompanyLogo"
        Me.picCompanyLogo.Size = CType(resources.GetObject("picCompanyLogo.Size"), System.Drawing.SizeF)
        Me.picCompanyLogo.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
        '
        'tbCompanyName
        '
        Me.tbCompanyName.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.tbCompanyName.CanShrink = True
        Me.tbCompanyName.DistinctField = Nothing
        Me.tbCompanyName.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCompanyName.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbCompanyName.Location = CType(resources.GetObject("tbCompanyName.Location"), System.Drawing.PointF)
        Me.tbCompanyName.Name = "tbCompanyName"
        Me.tbCompanyName.OutputFormat = Nothing
        Me.tbCompanyName.Size = CType(resources.GetObject("tbCompanyName.Size"), System.Drawing.SizeF)
        Me.tbCompanyName.Text = "[CompanyName]"
        '
        'Detail
        '
        Me.Detail.CanGrow = False
        Me.Detail.Height = 0.25!
        Me.Detail.Name = "Detail"
        '
        'grpTagline
        '
        Me.grpTagline.CanShrink = True
        Me.grpTagline.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbTagLine})
        Me.grpTagline.Height = 0.2194282!
        Me.grpTagline.Name = "grpTagline"
        '
        'tbTagLine
        '
        Me.tbTagLine.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.tbTagLine.CanShrink = True
        Me.tbTagLine.DistinctField = Nothing
        Me.tbTagLine.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTagLine.Location = CType(resources.GetObject("tbTagLine.Location"), System.Drawing.PointF)
        Me.tbTagLine.Name = "tbTagLine"
        Me.tbTagLine.OutputFormat = Nothing
        Me.tbTagLine.Size = CType(resources.GetObject("tbTagLine.Size"), System.Drawing.SizeF)
        Me.tbTagLine.Text = "[TagLine]"
        '
        'grpTaglineFooter
        '
        Me.grpTaglineFooter.Height = 0.0!
        Me.grpTaglineFooter.Name = "grpTaglineFooter"
        Me.grpTaglineFooter.Visible = False
        '
        'grpLogo
        '
        Me.grpLogo.CanShrink = True
        Me.grpLogo.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.picCompanyLogo})
        Me.grpLogo.Height = 1.666667!
        Me.grpLogo.Name = "grpLogo"
        '
        'grpLogoFooter
        '
        Me.grpLogoFooter.Height = 0.0!
        Me.grpLogoFooter.Name = "grpLogoFooter"
        Me.grpLogoFooter.PrintAtBottom = True
        Me.grpLogoFooter.Visible = False
        '
        'grpCompanyName
        '
        Me.grpCompanyName.CanShrink = True
        Me.grpCompanyName.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbCompanyName})
        Me.grpCompanyName.Height = 0.3152534!
        Me.grpCompanyName.Name = "grpCompanyName"
        '
        'grpCompanyNameFooter
        '
        Me.grpCompanyNameFooter.Height = 0.0!
        Me.grpCompanyNameFooter.Name = "grpCompanyNameFooter"
        Me.grpCompanyNameFooter.Visible = False
        '
        'grpCompanyInfo
        '
        Me.grpCompanyInfo.CanShrink = True
        Me.grpCompanyInfo.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbCompanyInfo})
        Me.grpCompanyInfo.Height = 0.1874864!
        Me.grpCompanyInfo.Name = "grpCompanyInfo"
        '
        'tbCompanyInfo
        '
        Me.tbCompanyInfo.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.tbCompanyInfo.CanShrink = True
        Me.tbCompanyInfo.DistinctField = Nothing
        Me.tbCompanyInfo.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.tbCompanyInfo.Location = CType(resources.GetObject("tbCompanyInfo.Location"), System.Drawing.PointF)
        Me.tbCompanyInfo.Name = "tbCompanyInfo"
        Me.tbCompanyInfo.OutputFormat = Nothing
        Me.tbCompanyInfo.Size = CType(resources.GetObject("tbCompanyInfo.Size"), System.Drawing.SizeF)
        Me.tbCompanyInfo.Text = "[CompanyInfo]"
        '
        'grpCompanyInfoFooter
        '
        Me.grpCompanyInfoFooter.Height = -0.02083333!
        Me.grpCompanyInfoFooter.Name = "grpCompanyInfoFooter"
        Me.grpCompanyInfoFooter.Visible = False
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.5!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Height = -0.01041667!
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Visible = False
        '
        'CompanyInfoHeader
        '
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Top = 0.0!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.grpLogo)
        Me.Sections.Add(Me.grpCompanyName)
        Me.Sections.Add(Me.grpTagline)
        Me.Sections.Add(Me.grpCompanyInfo)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.grpCompanyInfoFooter)
        Me.Sections.Add(Me.grpTaglineFooter)
        Me.Sections.Add(Me.grpCompanyNameFooter)
        Me.Sections.Add(Me.grpLogoFooter)
        Me.Sections.Add(Me.PageFooter)
        CType(Me.tbCompanyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTagLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbCompanyInfo, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
End Namespace
