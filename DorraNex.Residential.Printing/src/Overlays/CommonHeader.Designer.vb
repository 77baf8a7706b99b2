Namespace Overlays
Partial Public Class CommonHeader
    Inherits BriroZo.ActiveReports.Reports.OverlayReport

    'From IDisposable
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not Me.Components Is Nothing Then
                Me.Components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region " Designer generated code "

    'NOTE: the following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CommonHeader))
        Me.ThisPageHeaderSection = New DataDynamics.ActiveReports.PageHeader
        Me.Divider = New DataDynamics.ActiveReports.Line
        Me.tbDateTimeLabel = New DataDynamics.ActiveReports.TextBox
        Me.tbAddressLabel = New DataDynamics.ActiveReports.TextBox
        Me.tbDateReported = New DataDynamics.ActiveReports.TextBox
        Me.tbAddress = New DataDynamics.ActiveReports.TextBox
        Me.ThisDetailSection = New DataDynamics.ActiveReports.Detail
        Me.ThisPageFooterSection = New DataDynamics.ActiveReports.PageFooter
        CType(Me.tbDateTimeLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbAddressLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbDateReported, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'ThisPageHeaderSection
        '
        Me.ThisPageHeaderSection.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Divider, Me.tbDateTimeLabel, Me.tbAddressLabel, Me.tbDateReported, Me.tbAddress})
        Me.ThisPageHeaderSection.Height = 1.2!
        Me.ThisPageHeaderSection.Name = "ThisPageHeaderSection"
        '
        'Divider
        '
        Me.Divider.LineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Divider.LineWeight = 1.0!
        Me.Divider.Name = "Divider"
        Me.Divider.Tag = ""
        Me.Divider.X1 = 0.0!
        Me.Divider.X2 = 6.885417!
        Me.Divider.Y1 = 0.95!
        Me.Divider.Y2 = 0.95!
        '
        'tbDateTimeLabel
        '
        Me.tbDateTimeLabel.DistinctField = ""
        Me.tbDateTimeLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDateTimeLabel.HyperLink = Nothing
        Me.tbDateTimeLabel.Location = CType(resources.GetObject("tbDateTimeLabel.Location"), System.Drawing.PointF)
        Me.tbDateTimeLabel.Name = "tbDateTimeLabel"
        Me.tbDateTimeLabel.OutputFormat = Nothing
        Me.tbDateTimeLabel.Size = CType(resources.GetObject("tbDateTimeLabel.Size"), System.Drawing.SizeF)
        Me.tbDateTimeLabel.Tag = ""
        Me.tbDateTimeLabel.Text = "Inspection Date/Time:"
        '
        'tbAddressLabel
        '
        Me.tbAddressLabel.DistinctField = ""
        Me.tbAddressLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAddressLabel.HyperLink = Nothing
        Me.tbAddressLabel.Location = CType(resources.GetObject("tbAddressLabel.Location"), System.Drawing.PointF)
        Me.tbAddressLabel.Name = "tbAddressLabel"
        Me.tbAddressLabel.OutputFormat = Nothing
        Me.tbAddressLabel.Size = CType(resources.GetObject("tbAddressLabel.Size"), System.Drawing.SizeF)
        Me.tbAddressLabel.Tag = ""
        Me.tbAddressLabel.Text = "Inspection Address:"
        '
        'tbDateReported
        '
        Me.tbDateReported.DistinctField = ""
        Me.tbDateReported.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDateReported.HyperLink = Nothing
        Me.tbDateReported.Location = CType(resources.GetObject("tbDateReported.Location"), System.Drawing.PointF)
        Me.tbDateReported.Name = "tbDateReported"
        Me.tbDateReported.OutputFormat = Nothing
        Me.tbDateReported.Size = CType(resources.GetObject("tbDateReported.Size"), System.Drawing.SizeF)
        Me.tbDateReported.Tag = ""
        Me.tbDateReported.Text = "tbDateReported"
        '
        'tbAddress
        '
        Me.tbAddress.DistinctField = ""
        Me.tbAddress.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAddress.HyperLink = Nothing
        Me.tbAddress.Location = CType(resources.GetObject("tbAddress.Location"), System.Drawing.PointF)
        Me.tbAddress.Name = "tbAddress"
        Me.tbAddress.OutputFormat = Nothing
        Me.tbAddress.Size = CType(resources.GetObject("tbAddress.Size"), System.Drawing.SizeF)
        Me.tbAddress.Tag = ""
        Me.tbAddress.Text = "tbAddress"
        '
        'ThisDetailSection
        '
        Me.ThisDetailSection.Height = 0.0!
        Me.ThisDetailSection.Name = "ThisDetailSection"
        Me.ThisDetailSection.Visible = False
        '
        'ThisPageFooterSection
        '
        Me.ThisPageFooterSection.Height = 0.0!
        Me.ThisPageFooterSection.Name = "ThisPageFooterSection"
        Me.ThisPageFooterSection.Visible = False
        '
        'CommonHeader
        '
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Top = 0.0!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.885417!
        Me.Sections.Add(Me.ThisPageHeaderSection)
        Me.Sections.Add(Me.ThisDetailSection)
        Me.Sections.Add(Me.ThisPageFooterSection)
        CType(Me.tbDateTimeLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbAddressLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbDateReported, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbAddress, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
End Namespace
