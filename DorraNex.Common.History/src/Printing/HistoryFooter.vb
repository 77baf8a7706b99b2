#Region " Imports "

Imports System.ComponentModel
Imports DD = DataDynamics.ActiveReports
Imports DDDoc = DataDynamics.ActiveReports.Document

#End Region 'Imports

Namespace Printing

    ''' <summary>
    ''' Page-footer overlay for history reports. Header and detail sections are zero-height, so only
    ''' the footer section prints.
    ''' </summary>
    Public Class HistoryFooter
        Inherits BriroZo.ActiveReports.Reports.OverlayReport


#Region " Windows Form Designer generated code "

        ''' <summary>
        ''' Lays out a letter-size report whose only printing section is a 1.125 in page footer
        ''' holding a divider rule, centered footer text from resources and a hidden page-number
        ''' box. The constructor names the report, builds the layout, replaces the designer margins
        ''' and then runs it. The start and end handlers share prop_RequiredHeight: the start
        ''' handler zeroes it, and the end handler sets it to the footer section height, so its
        ''' value depends on whether the run has finished.
        ''' </summary>
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not Components Is Nothing Then
                    Components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        Public WithEvents tbFooterText As DD.TextBox
        ''' <summary>
        ''' Starts hidden, 0.4375 in below the footer's top edge, under the footer text.
        ''' </summary>
        Public WithEvents tbPageNo As DD.TextBox
        ''' <summary>
        ''' Drawn as a flat horizontal rule because Y1 and Y2 are both 0.08 in, spanning X from 0 to
        ''' 7 in.
        ''' </summary>
        Private WithEvents Divider As DD.Line
        Private WithEvents ThisDetailSection As DD.Detail
        Private WithEvents ThisPageHeaderSection As DD.PageHeader
        Private WithEvents ThisPageFooterSection As DD.PageFooter

        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HistoryFooter))
            Me.ThisPageHeaderSection = New DataDynamics.ActiveReports.PageHeader()
            Me.tbPageNo = New DataDynamics.ActiveReports.TextBox()
            Me.ThisDetailSection = New DataDynamics.ActiveReports.Detail()
            Me.ThisPageFooterSection = New DataDynamics.ActiveReports.PageFooter()
            Me.tbFooterText = New DataDynamics.ActiveReports.TextBox()
            Me.Divider = New DataDynamics.ActiveReports.Line()
            CType(Me.tbPageNo, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbFooterText, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
            '
            'ThisPageHeaderSection
            '
            Me.ThisPageHeaderSection.CanShrink = true
            Me.ThisPageHeaderSection.Height = 0!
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
            Me.tbPageNo.Left = 0!
            Me.tbPageNo.Name = "tbPageNo"
            Me.tbPageNo.Style = "text-align: center; "
            Me.tbPageNo.Tag = ""
            Me.tbPageNo.Text = "Section - Page"
            Me.tbPageNo.Top = 0.4375!
            Me.tbPageNo.Visible = false
            Me.tbPageNo.Width = 2!
            '
            'ThisDetailSection
            '
            Me.ThisDetailSection.CanShrink = true
            Me.ThisDetailSection.ColumnSpacing = 0!
            Me.ThisDetailSection.Height = 0!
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
            Me.tbFooterText.CanShrink = true
            Me.tbFooterText.DistinctField = ""
            Me.tbFooterText.Height = 0.3125!
            Me.tbFooterText.HyperLink = Nothing
            Me.tbFooterText.Left = 0!
            Me.tbFooterText.Name = "tbFooterText"
            Me.tbFooterText.Style = "text-align: center; "
            Me.tbFooterText.Tag = ""
            Me.tbFooterText.Text = resources.GetString("tbFooterText.Text")
            Me.tbFooterText.Top = 0.125!
            Me.tbFooterText.Width = 6.4375!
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
            Me.Divider.Height = 0!
            Me.Divider.Left = 0!
            Me.Divider.LineWeight = 1.0!
            Me.Divider.Name = "Divider"
            Me.Divider.Tag = ""
            Me.Divider.Top = 0.08!
            Me.Divider.Width = 7.0!
            Me.Divider.X1 = 0!
            Me.Divider.X2 = 7.0!
            Me.Divider.Y1 = 0.08!
            Me.Divider.Y2 = 0.08!
            '
            'HistoryFooter
            '
            Me.PageSettings.Margins.Bottom = 0!
            Me.PageSettings.Margins.Top = 0!
            Me.PageSettings.PaperHeight = 11.0!
            Me.PageSettings.PaperWidth = 8.5!
            Me.Sections.Add(Me.ThisPageHeaderSection)
            Me.Sections.Add(Me.ThisDetailSection)
            Me.Sections.Add(Me.ThisPageFooterSection)
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-siz"& _
                        "e: 10pt; color: Black; ", "Normal"))
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic; ", "Heading2", "Normal"))
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
            CType(Me.tbPageNo, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbFooterText, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

        End Sub

#End Region

#Region " Constructors "

        Public Sub New()
            MyBase.New("History Footer")
            InitializeComponent()
            ' Must follow InitializeComponent, whose zero top and bottom margins this replaces.
            PageSettings.Margins = New DDDoc.Margins(0.75, 0, 0.75, 0)
            ' The report runs inside the constructor, after the margins are set, so a constructed
            ' instance has already rendered.
            Run()
        End Sub

#End Region

#Region " Private Methods "

#End Region 'Private Methods

#Region " Event Processing "

        Protected Overrides Sub OnReportStart(ByVal sender As Object, e As System.EventArgs)
            MyBase.OnReportStart(sender, e)
            SpanControls(Divider, tbFooterText, tbPageNo)

            ' Set the report height to zero so no blank space is printed if the
            ' entire data set falls on the left.
            prop_RequiredHeight = 0
        End Sub 'OnReportStart

        Protected Overrides Sub OnReportEnd(ByVal sender As Object, e As System.EventArgs)
            MyBase.OnReportEnd(sender, e)
            ' Only after the run does the full footer height, 1.125 in, become the required
            ' height.
            prop_RequiredHeight = ThisPageFooterSection.Height
        End Sub 'OnReportEnd

#End Region 'Event Processing

    End Class 'HistoryFooter
End Namespace
