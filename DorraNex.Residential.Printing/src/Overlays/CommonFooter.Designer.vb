Namespace Overlays
Partial Public Class CommonFooter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CommonFooter))
        Me.ThisPageHeaderSection = New DataDynamics.ActiveReports.PageHeader
        Me.tbPageNo = New DataDynamics.ActiveReports.TextBox
        Me.ThisDetailSection = New DataDynamics.ActiveReports.Detail
        Me.ThisPageFooterSection = New DataDynamics.ActiveReports.PageFooter
        Me.tbFooterText = New DataDynamics.ActiveReports.TextBox
        Me.Divider = New DataDynamics.ActiveReports.Line
        CType(Me.tbPageNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFooterText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'ThisPageHeaderSection
        '
        Me.ThisPageHeaderSection.CanShrink = True
        Me.ThisPageHeaderSection.Height = 0.0!
        Me.ThisPageHeaderSection.Name = "ThisPageHeaderSection"
        '
        'tbPageNo
        '
        Me.tbPageNo.Border.BottomColor = System.Drawing.Color.Black
        Me.tbPageNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPageNo.Border.LeftColor = System.Drawing.Color.Black
        Me.tbPageNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPageNo.Border.RightColor = System.Drawing.Color.Black
        Me.tbPageNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPageNo.Border.TopColor = System.Drawing.Color.Black
        Me.tbPageNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPageNo.DistinctField = ""
        Me.tbPageNo.Height = 0.1875!
        Me.tbPageNo.HyperLink = Nothing
        Me.tbPageNo.Left = 0.0!
        Me.tbPageNo.Name = "tbPageNo"
        Me.tbPageNo.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 9pt; "
        Me.tbPageNo.Tag = ""
        Me.tbPageNo.Text = "Section - Page"
        Me.tbPageNo.Top = 0.5!
        Me.tbPageNo.Visible = False
        Me.tbPageNo.Width = 4.0!
        '
        'ThisDetailSection
        '
        Me.ThisDetailSection.CanShrink = True
        Me.ThisDetailSection.ColumnSpacing = 0.0!
        Me.ThisDetailSection.Height = 0.0!
        Me.ThisDetailSection.Name = "ThisDetailSection"
        '
        'ThisPageFooterSection
        '
        Me.ThisPageFooterSection.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbFooterText, Me.Divider, Me.tbPageNo})
        Me.ThisPageFooterSection.Height = 1.125!
        Me.ThisPageFooterSection.Name = "ThisPageFooterSection"
        '
        'tbFooterText
        '
        Me.tbFooterText.Border.BottomColor = System.Drawing.Color.Black
        Me.tbFooterText.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbFooterText.Border.LeftColor = System.Drawing.Color.Black
        Me.tbFooterText.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbFooterText.Border.RightColor = System.Drawing.Color.Black
        Me.tbFooterText.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbFooterText.Border.TopColor = System.Drawing.Color.Black
        Me.tbFooterText.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbFooterText.CanShrink = True
        Me.tbFooterText.DistinctField = ""
        Me.tbFooterText.Height = 0.2912971!
        Me.tbFooterText.HyperLink = Nothing
        Me.tbFooterText.Left = 0.0!
        Me.tbFooterText.Name = "tbFooterText"
        Me.tbFooterText.Style = "ddo-char-set: 0; text-align: center; font-size: 8.25pt; "
        Me.tbFooterText.Tag = ""
        Me.tbFooterText.Text = resources.GetString("tbFooterText.Text")
        Me.tbFooterText.Top = 0.125!
        Me.tbFooterText.Width = 7.0!
        '
        'Divider
        '
        Me.Divider.Border.BottomColor = System.Drawing.Color.Black
        Me.Divider.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Divider.Border.LeftColor = System.Drawing.Color.Black
        Me.Divider.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Divider.Border.RightColor = System.Drawing.Color.Black
        Me.Divider.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Divider.Border.TopColor = System.Drawing.Color.Black
        Me.Divider.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Divider.Height = 0.0!
        Me.Divider.Left = 0.0!
        Me.Divider.LineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Divider.LineWeight = 1.0!
        Me.Divider.Name = "Divider"
        Me.Divider.Tag = ""
        Me.Divider.Top = 0.08!
        Me.Divider.Width = 7.0!
        Me.Divider.X1 = 0.0!
        Me.Divider.X2 = 7.0!
        Me.Divider.Y1 = 0.08!
        Me.Divider.Y2 = 0.08!
        '
        'CommonFooter
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Top = 0.0!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.Sections.Add(Me.ThisPageHeaderSection)
        Me.Sections.Add(Me.ThisDetailSection)
        Me.Sections.Add(Me.ThisPageFooterSection)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; " & _
                    "font-size: 10pt; color: Black; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic; " & _
                    "", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.tbPageNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFooterText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
End Namespace
