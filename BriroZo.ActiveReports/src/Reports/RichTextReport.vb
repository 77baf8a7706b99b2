Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Namespace Reports

  ''' <summary>
  ''' Prints one RTF document in the detail band below a centred title band. The sections run in
  ''' this order: page header, title header, detail, a hidden title footer and page footer.
  ''' </summary>
  Public Class RichTextReport
    Inherits EnhancedReport

    '-------------------------------------------------------------------------
    ' Public data
    '-------------------------------------------------------------------------
    Public Title, RichText As String

    '-------------------------------------------------------------------------
    'Report Constructors
    '-------------------------------------------------------------------------
    Sub New(ByVal Name As String, ByVal RichText As String)
      ' Without a title argument, the report name is used as the title.
      Me.New(Name, CType(Nothing, OverlayReport), CType(Nothing, OverlayReport), Name, RichText)
    End Sub

    ''' <summary>
    ''' Both overlays are Nothing, and the title is kept exactly as given, so passing an empty
    ''' string here hides the title band at report start.
    ''' </summary>
    Sub New(ByVal Name As String, ByVal Title As String, ByVal RichText As String)
      Me.New(Name, CType(Nothing, OverlayReport), CType(Nothing, OverlayReport), Title, RichText)
    End Sub

    Sub New(ByVal Name As String, ByVal HeaderOverlay As OverlayReport, ByVal FooterOverlay As OverlayReport, ByVal RichText As String)
      ' This uses the same rule, with the report name as the title, when overlays are given.
      Me.New(Name, HeaderOverlay, FooterOverlay, Name, RichText)
    End Sub

    ''' <summary>
    ''' Every other constructor ends here, and only this one calls InitializeComponent, so the
    ''' designer controls exist before the fields are set.
    ''' </summary>
    Sub New(ByVal Name As String, ByVal HeaderOverlay As OverlayReport, ByVal FooterOverlay As OverlayReport, ByVal Title As String, ByVal RichText As String)
      MyBase.New(Name, HeaderOverlay, FooterOverlay)
      InitializeComponent()
      ' Title and RichText are only stored here and are first read in OnReportStart, so changing
      ' either public field before the report runs still takes effect.
      Me.Title = Title
      Me.RichText = RichText
      Me.HeaderOverlay = HeaderOverlay
      Me.FooterOverlay = FooterOverlay
      ' This must stay after InitializeComponent, which sets the top and bottom margins to zero,
      ' so that these margins replace the designer's.
      Me.PageSettings.Margins = New Margins(1, 0, 1, 0)
    End Sub

    '-------------------------------------------------------------------------
    'Report events
    '-------------------------------------------------------------------------
    Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As EventArgs)
      ' The base start handling runs before the title and content are filled in.
      MyBase.OnReportStart(sender, e)
      SpanControls(tbTitle, rtbContent)
      ' Title must not be Nothing here. An empty title hides the whole title band rather than
      ' printing a blank band in its place.
      If Title.Length > 0 Then
        Me.tbTitle.Text = Title
      Else
        ' With the header hidden, the detail band prints directly below the page header.
        Me.TitleHeader.Visible = False
      End If
      ' This replaces the designer's placeholder content, so RichText has to be RTF markup, not
      ' plain text.
      Me.rtbContent.RTF = RichText
    End Sub

#Region " Report Designer generated code "

    ''' <summary>
    ''' Designer components are released only on an explicit dispose, and the base class always
    ''' releases its own resources afterwards.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
      If disposing Then
        If Not components Is Nothing Then
          components.Dispose()
        End If
      End If
      MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the report Designer
    'It can be modified using the ActiveReports Visual Report Designer.
    'Do not modify it using the code editor.
    Private WithEvents FormDetail As DataDynamics.ActiveReports.Detail
    ''' <summary>
    ''' Both this box and its detail band can shrink, so short content does not leave the band's
    ''' designed height empty.
    ''' </summary>
    Private WithEvents rtbContent As DataDynamics.ActiveReports.RichTextBox
    ''' <summary>
    ''' The band's height is fixed at 0.5 and CanGrow is False, so a long title does not make it
    ''' taller.
    ''' </summary>
    Private WithEvents TitleHeader As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents ThisPageFooter As DataDynamics.ActiveReports.PageFooter
    Private WithEvents tbTitle As DataDynamics.ActiveReports.TextBox
    Private WithEvents ThisPageHeader As PageHeader
    ''' <summary>
    ''' Zero height and hidden, it only closes the group that TitleHeader opens.
    ''' </summary>
    Private WithEvents TitleFooter As GroupFooter
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
      Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(RichTextReport))
      Me.FormDetail = New DataDynamics.ActiveReports.Detail()
      Me.rtbContent = New DataDynamics.ActiveReports.RichTextBox()
      Me.TitleHeader = New DataDynamics.ActiveReports.GroupHeader()
      Me.tbTitle = New DataDynamics.ActiveReports.TextBox()
      Me.TitleFooter = New DataDynamics.ActiveReports.GroupFooter()
      Me.ThisPageHeader = New DataDynamics.ActiveReports.PageHeader()
      Me.ThisPageFooter = New DataDynamics.ActiveReports.PageFooter()
      CType(Me.tbTitle, System.ComponentModel.ISupportInitialize).BeginInit()
      '
      'FormDetail
      '
      Me.FormDetail.CanShrink = True
      Me.FormDetail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.rtbContent})
      Me.FormDetail.Height = 0.5729167!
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
      Me.rtbContent.RTF = "{\rtf1{\fonttbl{\f0\fnil\fcharset0 Arial;}}{\stylesheet{\ql\li0\ri0\nowidctlpar" & _
      "\sl240\slmult\faauto\fs20\f0 Normal;}}\pard\plain\s0\li0\ri0\ql\nowidctlpar\sl2" & _
      "40\slmult\faauto\f0\fs20{\f0 RichTextBox1\par}}"
      Me.rtbContent.SelectedText = ""
      Me.rtbContent.SelectionAlignment = DataDynamics.ActiveReports.TextAlignment.Left
      Me.rtbContent.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
      Me.rtbContent.SelectionBullet = False
      Me.rtbContent.SelectionCharOffset = 0
      Me.rtbContent.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
      Me.rtbContent.SelectionFont = New System.Drawing.Font("Arial", 10.0!)
      Me.rtbContent.SelectionHangingIndent = 0
      Me.rtbContent.SelectionIndent = 0
      Me.rtbContent.SelectionLength = 0
      Me.rtbContent.SelectionRightIndent = 0
      Me.rtbContent.SelectionStart = 0
      Me.rtbContent.Size = CType(resources.GetObject("rtbContent.Size"), System.Drawing.SizeF)
      '
      'TitleHeader
      '
      Me.TitleHeader.CanGrow = False
      Me.TitleHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbTitle})
      Me.TitleHeader.Height = 0.5!
      Me.TitleHeader.Name = "TitleHeader"
      '
      'tbTitle
      '
      Me.tbTitle.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
      Me.tbTitle.DistinctField = Nothing
      Me.tbTitle.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.tbTitle.ForeColor = System.Drawing.Color.DarkBlue
      Me.tbTitle.Location = CType(resources.GetObject("tbTitle.Location"), System.Drawing.PointF)
      Me.tbTitle.Name = "tbTitle"
      Me.tbTitle.OutputFormat = Nothing
      Me.tbTitle.Size = CType(resources.GetObject("tbTitle.Size"), System.Drawing.SizeF)
      Me.tbTitle.Text = "[tbTitle]"
      '
      'TitleFooter
      '
      Me.TitleFooter.Height = 0!
      Me.TitleFooter.Name = "TitleFooter"
      Me.TitleFooter.Visible = False
      '
      'ThisPageHeader
      '
      Me.ThisPageHeader.Height = 0.5!
      Me.ThisPageHeader.Name = "ThisPageHeader"
      '
      'ThisPageFooter
      '
      Me.ThisPageFooter.Height = 0.5!
      Me.ThisPageFooter.Name = "ThisPageFooter"
      '
      'RichTextReport
      '
      Me.PageSettings.Margins.Bottom = 0!
      Me.PageSettings.Margins.Top = 0!
      Me.PageSettings.PaperHeight = 11.0!
      Me.PageSettings.PaperWidth = 8.5!
      Me.ScriptLanguage = "VB.NET"
      Me.Sections.Add(Me.ThisPageHeader)
      Me.Sections.Add(Me.TitleHeader)
      Me.Sections.Add(Me.FormDetail)
      Me.Sections.Add(Me.TitleFooter)
      Me.Sections.Add(Me.ThisPageFooter)
      CType(Me.tbTitle, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

  End Class

End Namespace
