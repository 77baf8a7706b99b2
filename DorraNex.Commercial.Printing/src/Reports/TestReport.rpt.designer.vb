Namespace Reports
Partial Public Class TestReport
    Inherits BriroZo.ActiveReports.Reports.EnhancedReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer. 
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    Private WithEvents tbtext As DataDynamics.ActiveReports.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(TestReport))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.tbtext = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        CType(Me.tbtext, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Height = 0.5!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbtext})
        Me.Detail1.Height = 0.71875!
        Me.Detail1.Name = "Detail1"
        '
        'tbtext
        '
        Me.tbtext.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.tbtext.DistinctField = Nothing
        Me.tbtext.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbtext.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbtext.Location = CType(resources.GetObject("tbtext.Location"), System.Drawing.PointF)
        Me.tbtext.Name = "tbtext"
        Me.tbtext.OutputFormat = Nothing
        Me.tbtext.Size = CType(resources.GetObject("tbtext.Size"), System.Drawing.SizeF)
        Me.tbtext.Text = "TextBox1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.5!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'TestReport
        '
        Me.PageSettings.Margins.Bottom = 0!
        Me.PageSettings.Margins.Top = 0!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        CType(Me.tbtext, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub


#Region "Your Code"


    Public Sub New(ByVal Text As String)
        MyBase.New("Test Report")
        InitializeComponent()
        tbtext.Text = String.Format("Placeholder for '{0}'", Text)
    End Sub

    Protected Overrides Sub OnReportEnd(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.OnReportEnd(sender, e)
        Me.Document.Pages(0).AddBookmark(tbtext.Text, 0!)
    End Sub

#End Region


End Class
End Namespace
