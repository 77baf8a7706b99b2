Imports BriroZo.ActiveReports.Reports
Namespace Reports
''' <summary>
''' Lays out and prints a single block of rich text under an optional centered title, on top of the
''' base EnhancedReport. Each constructor passes the name and optional header and footer overlays to
''' the base, builds the sections in InitializeComponent, then stores the title and text in public
''' fields. OnReportStart copies those fields into the title and content controls. It also registers
''' both controls with SpanControls so that overlays and paging carry across several such reports.
''' The sections print in the order they are added: page header, title header, detail, title footer,
''' page footer.
''' </summary>
Public Class RichTextReport
    Inherits BriroZo.ActiveReports.Reports.EnhancedReport
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RichTextReport))
        Me.FormDetail = New DataDynamics.ActiveReports.Detail
        Me.rtbContent = New DataDynamics.ActiveReports.RichTextBox
        Me.TitleHeader = New DataDynamics.ActiveReports.GroupHeader
        Me.tbTitle = New DataDynamics.ActiveReports.TextBox
        Me.TitleFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.ThisPageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.ThisPageFooter = New DataDynamics.ActiveReports.PageFooter
        CType(Me.tbTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'FormDetail
        '
        Me.FormDetail.CanShrink = True
        Me.FormDetail.ColumnSpacing = 0.0!
        Me.FormDetail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.rtbContent})
        Me.FormDetail.Height = 0.5729167!
        Me.FormDetail.Name = "FormDetail"
        '
        'rtbContent
        '
        Me.rtbContent.AutoReplaceFields = True
        Me.rtbContent.BackColor = System.Drawing.Color.Transparent
        Me.rtbContent.Border.BottomColor = System.Drawing.Color.Black
        Me.rtbContent.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbContent.Border.LeftColor = System.Drawing.Color.Black
        Me.rtbContent.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbContent.Border.RightColor = System.Drawing.Color.Black
        Me.rtbContent.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbContent.Border.TopColor = System.Drawing.Color.Black
        Me.rtbContent.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbContent.CanShrink = True
        Me.rtbContent.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rtbContent.ForeColor = System.Drawing.Color.Black
        Me.rtbContent.Height = 0.25!
        Me.rtbContent.Left = 0.0!
        Me.rtbContent.Name = "rtbContent"
        Me.rtbContent.RTF = resources.GetString("rtbContent.RTF")
        Me.rtbContent.Top = 0.0!
        Me.rtbContent.Width = 4.0!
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
        Me.tbTitle.Border.BottomColor = System.Drawing.Color.Black
        Me.tbTitle.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbTitle.Border.LeftColor = System.Drawing.Color.Black
        Me.tbTitle.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbTitle.Border.RightColor = System.Drawing.Color.Black
        Me.tbTitle.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbTitle.Border.TopColor = System.Drawing.Color.Black
        Me.tbTitle.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbTitle.Height = 0.2553626!
        Me.tbTitle.Left = 0.0!
        Me.tbTitle.Name = "tbTitle"
        Me.tbTitle.Style = "color: MidnightBlue; ddo-char-set: 0; text-align: center; font-weight: bold; fon" & _
            "t-size: 14.25pt; "
        Me.tbTitle.Text = "[tbTitle]"
        Me.tbTitle.Top = 0.0!
        Me.tbTitle.Width = 4.0!
        '
        'TitleFooter
        '
        Me.TitleFooter.Height = 0.0!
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
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Top = 0.0!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 4.979167!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ThisPageHeader)
        Me.Sections.Add(Me.TitleHeader)
        Me.Sections.Add(Me.FormDetail)
        Me.Sections.Add(Me.TitleFooter)
        Me.Sections.Add(Me.ThisPageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weig" & _
                    "ht: normal; font-size: 10pt; color: Black; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-styl" & _
                    "e: italic; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.tbTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Public Sub New(ByVal PrintOptions As Options.PrintOptions, ByVal Title As String, ByVal RichText As String)
        ' The title doubles as the report name.
        MyClass.New(Title, Title, RichText, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Delegates to the full constructor with no header or footer overlay.
    ''' </summary>
    Public Sub New(ByVal Name As String, ByVal Title As String, ByVal RichText As String)
        MyClass.New(Name, Title, RichText, Nothing, Nothing)
    End Sub

    'Provide a public constructor which allows the setting of header and footer overlays
    Public Sub New(ByVal Name As String, ByVal Title As String, ByVal RichText As String, ByVal HeaderOverlay As OverlayReport, ByVal FooterOverlay As OverlayReport)
        ' InitializeComponent must run before the assignments below, or its designer margins would
        ' replace these defaults.
        MyBase.New(Name, HeaderOverlay, FooterOverlay)
        InitializeComponent()
        Me.Title = Title
        Me.RichText = RichText
        Me.HeaderOverlay = HeaderOverlay
        Me.FooterOverlay = FooterOverlay
        'Set defaults
        Me.PageSettings.Margins = New DataDynamics.ActiveReports.Document.Margins(1, 0, 1, 0)
    End Sub

    ''' <summary>
    ''' Runs at report start, so Title and RichText are read here, not at construction. Changes to
    ''' the public fields before the report runs still take effect.
    ''' </summary>
    Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The base start logic runs before the span registration and before the fields are copied
        ' into controls.
        MyBase.OnReportStart(sender, e)
        'Add the title and content controls to the span controls collection in order to allow
        'multiple parsed documents to behave like one document, passing overlays and paging between
        MyClass.SpanControls(Me.tbTitle, Me.rtbContent)
        'Assign variables 
        If (Title.Length > 0) Then
            ' Title must not be Nothing, because its Length is read. An empty title hides the
            ' whole title band instead of leaving blank space.
            Me.tbTitle.Text = Title
        Else
            Me.TitleHeader.Visible = False
        End If

        ' Replaces the placeholder RTF loaded from resources in InitializeComponent.
        Me.rtbContent.RTF = RichText
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components is disposed only when disposing is True; the base disposal runs in both
        ' cases.
        If (disposing) Then
            If Not (Components Is Nothing) Then
                Components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "UI Layout"
    ''' <summary>
    ''' These sections are created in InitializeComponent, and their position in Sections fixes the
    ''' printed layout.
    ''' </summary>
    Private WithEvents FormDetail As DataDynamics.ActiveReports.Detail
    Private WithEvents ThisPageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents ThisPageFooter As DataDynamics.ActiveReports.PageFooter
    Private WithEvents rtbContent As DataDynamics.ActiveReports.RichTextBox
    Private WithEvents tbTitle As DataDynamics.ActiveReports.TextBox
    Private WithEvents TitleHeader As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents TitleFooter As DataDynamics.ActiveReports.GroupFooter
#End Region

    ''' <summary>
    ''' Each constructor sets both fields. RichText is later assigned unchanged to the RTF property,
    ''' so it is read as RTF markup, not plain text.
    ''' </summary>
    Public Title As String
    Public RichText As String

End Class
End Namespace
