Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Imports BriroZo.ActiveReports
Imports BriroZo.ActiveReports.Reports.OverlayReport

Imports DorraNex.Commercial.Reports

Namespace Overlays

    ''' <summary>
    ''' Page footer overlay. Only the footer section has content; the header and detail sections are
    ''' zero height.
    ''' </summary>
    Public Class CommonFooter
        Inherits OverlayReport

        ''' <summary>
        ''' Takes no arguments: the layout comes entirely from InitializeComponent, and the report
        ''' is run before New returns.
        ''' </summary>
        Sub New()
            ' Passes the fixed name "Common Footer" to OverlayReport.
            MyBase.New("Common Footer")

            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            ' This replaces the margins set in InitializeComponent, so it must follow that call
            ' and come before Run.
            PageSettings.Margins = New Margins(0.75, 0, 0.75, 0)

            ' Run is called inside the constructor, so the report start and end handlers below
            ' have fired, and _RequiredHeight has been set, once construction finishes.
            Run()
            ' Add any initialization after the InitializeComponent() call.


        End Sub

        ''' <summary>
        ''' Disposes the designer Components container only on an explicit dispose, then always
        ''' hands off to the base class.
        ''' </summary>
        Protected Overrides Overloads Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not Components Is Nothing Then
                    Components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub
        ''' <summary>
        ''' Exposes the section and page box, which is hidden as designed, so callers can set its
        ''' text and visibility.
        ''' </summary>
        Public ReadOnly Property tbSectionAndPage() As TextBox
            Get
                ' Returns the designer text box itself, so a caller's changes act on the control
                ' held in the footer section.
                Return Me.tbSectionAndPageTextBox
            End Get
        End Property
#Region " Designer Generated Code "
        ''' <summary>
        ''' Ownership notice in the footer; its text is the fixed contract disclaimer set in
        ''' InitializeComponent.
        ''' </summary>
        Private WithEvents tbOwnership As DataDynamics.ActiveReports.TextBox
        Private WithEvents tbSectionAndPageTextBox As DataDynamics.ActiveReports.TextBox
        Private WithEvents Divider As DataDynamics.ActiveReports.Line
        ''' <summary>
        ''' The detail and page header sections carry no controls and are designed at zero height
        ''' with CanShrink on.
        ''' </summary>
        Private WithEvents ThisDetailSection As DataDynamics.ActiveReports.Detail
        Private WithEvents ThisPageHeaderSection As DataDynamics.ActiveReports.PageHeader
        Private WithEvents ThisPageFooterSection As DataDynamics.ActiveReports.PageFooter

        'NOTE: The following procedure is required by the ActiveReports Designer
        'It can be modified using the ActiveReports Designer.
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CommonFooter))
            Me.ThisPageHeaderSection = New DataDynamics.ActiveReports.PageHeader
            Me.tbSectionAndPageTextBox = New DataDynamics.ActiveReports.TextBox
            Me.ThisDetailSection = New DataDynamics.ActiveReports.Detail
            Me.ThisPageFooterSection = New DataDynamics.ActiveReports.PageFooter
            Me.tbOwnership = New DataDynamics.ActiveReports.TextBox
            Me.Divider = New DataDynamics.ActiveReports.Line
            CType(Me.tbSectionAndPageTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbOwnership, System.ComponentModel.ISupportInitialize).BeginInit()
            '
            'ThisPageHeaderSection
            '
            Me.ThisPageHeaderSection.CanShrink = True
            Me.ThisPageHeaderSection.Height = 0.0!
            Me.ThisPageHeaderSection.Name = "ThisPageHeaderSection"
            '
            'tbSectionAndPageTextBox
            '
            Me.tbSectionAndPageTextBox.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
            Me.tbSectionAndPageTextBox.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbSectionAndPageTextBox.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbSectionAndPageTextBox.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbSectionAndPageTextBox.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbSectionAndPageTextBox.DistinctField = ""
            Me.tbSectionAndPageTextBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.tbSectionAndPageTextBox.HyperLink = Nothing
            Me.tbSectionAndPageTextBox.Location = CType(resources.GetObject("tbSectionAndPageTextBox.Location"), System.Drawing.PointF)
            Me.tbSectionAndPageTextBox.Name = "tbSectionAndPageTextBox"
            Me.tbSectionAndPageTextBox.OutputFormat = Nothing
            Me.tbSectionAndPageTextBox.Size = CType(resources.GetObject("tbSectionAndPageTextBox.Size"), System.Drawing.SizeF)
            Me.tbSectionAndPageTextBox.Tag = ""
            Me.tbSectionAndPageTextBox.Text = "Section - Page"
            Me.tbSectionAndPageTextBox.Visible = False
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
            Me.ThisPageFooterSection.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbOwnership, Me.Divider, Me.tbSectionAndPageTextBox})
            Me.ThisPageFooterSection.Height = 1.125!
            Me.ThisPageFooterSection.Name = "ThisPageFooterSection"
            '
            'tbOwnership
            '
            Me.tbOwnership.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
            Me.tbOwnership.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbOwnership.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbOwnership.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbOwnership.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbOwnership.CanShrink = True
            Me.tbOwnership.DistinctField = ""
            Me.tbOwnership.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.tbOwnership.HyperLink = Nothing
            Me.tbOwnership.Location = CType(resources.GetObject("tbOwnership.Location"), System.Drawing.PointF)
            Me.tbOwnership.Name = "tbOwnership"
            Me.tbOwnership.OutputFormat = Nothing
            Me.tbOwnership.Size = CType(resources.GetObject("tbOwnership.Size"), System.Drawing.SizeF)
            Me.tbOwnership.Tag = ""
            Me.tbOwnership.Text = "This report has been produced in accordance with our signed contract and is subjec" & _
            "t to the terms and conditions agreed upon therein.  All printed comments and the" & _
            " opinions expressed herein are those of the inspection company."
            '
            'Divider
            '
            Me.Divider.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.Divider.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.Divider.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.Divider.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.Divider.LineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
            Me.Divider.LineWeight = 1.0!
            Me.Divider.Name = "Divider"
            Me.Divider.Tag = ""
            Me.Divider.X1 = 0.0!
            Me.Divider.X2 = 7.0!
            Me.Divider.Y1 = 0.08!
            Me.Divider.Y2 = 0.08!
            '
            'Me
            '
            Me.PageSettings.Margins.Bottom = 0.0!
            Me.PageSettings.Margins.Top = 0.0!
            Me.PageSettings.PaperHeight = 11.0!
            Me.PageSettings.PaperWidth = 8.5!
            Me.Sections.Add(Me.ThisPageHeaderSection)
            Me.Sections.Add(Me.ThisDetailSection)
            Me.Sections.Add(Me.ThisPageFooterSection)
            CType(Me.tbSectionAndPageTextBox, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbOwnership, System.ComponentModel.ISupportInitialize).EndInit()

        End Sub
#End Region

#Region "‘From the Report’ Methods"

        Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As System.EventArgs)
            MyBase.OnReportStart(sender, e)

            ' Passes the divider and both footer text boxes, including the hidden section and page
            ' box, to SpanControls after the base start handler has run.
            Me.SpanControls(Me.Divider, Me.tbOwnership, Me.tbSectionAndPageTextBox)


            ' This stays zero while the report runs. OnReportEnd then sets it to the footer
            ' section height, 1.125 as designed.
            Me._RequiredHeight = 0.0
        End Sub

        Protected Overrides Sub OnReportEnd(ByVal sender As Object, ByVal e As System.EventArgs)
            MyBase.OnReportEnd(sender, e)

            ' Read after MyBase.OnReportEnd, from the footer section alone, since it is the only
            ' section with nonzero height.
            Me._RequiredHeight = Me.ThisPageFooterSection.Height

        End Sub

#End Region

    End Class

End Namespace
