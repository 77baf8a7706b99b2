' Builds the full residential inspection report as a ReportDocument from a set of print options.
' The constructor stores the options and their inspection row, creates the company-info header,
' common header and common footer overlays, and then calls AssembleReport. ProcessReportSections
' walks the selected print items and runs one sub-report per item, chosen by section type. Each
' sub-report is added to the pre-table-of-contents document or the table-of-contents member
' document. The same header and footer instances are shared by the sub-reports, the
' table-of-contents overlays and page numbering, and are disposed together with this document.
Imports DorraNex.Residential.Printing.Options
Imports DorraNex.Residential.DAL.InspectionAccess
Imports BriroZo.ActiveReports.Reports
Imports BriroZo.ActiveReports.Documents
Imports DorraNex.Residential.Printing.Reports
Imports DorraNex.Residential.Printing.Overlays
Imports DataDynamics.ActiveReports.Document
Imports DorraNex.Common.DAL.InspectionAccess
Imports DorraNex.Common.Printing.DAL
Imports DorraNex.Residential.Printing.DAL

Namespace ReportAssemblers
    Public Class FullReport : Inherits ReportDocument
        Public ReadOnly PrintOptions As PrintOptions
        Public ReadOnly Inspection As InspectionsRow
        Public ReadOnly CompanyInfoHeader As CompanyInfoHeader
        Public ReadOnly CommonHeader As CommonHeader
        Public ReadOnly CommonFooter As CommonFooter
        Private TOCTitle As String = Nothing

        Private _NarrativesData As NarrativesDataSet
        Public ReadOnly Property NarrativesData() As NarrativesDataSet
            Get
                ' Lazily created on first read, keyed by the inspection's ID.
                If _NarrativesData Is Nothing Then
                    _NarrativesData = New NarrativesDataSet(Inspection.ID)
                End If
                Return _NarrativesData
            End Get
        End Property
        Public ReadOnly Property AffiliationsData() As AffiliationsDataSet
            Get
                ' A Static local in an instance property is kept per FullReport instance, so the
                ' affiliations data set is built on first read and reused afterward.
                Static Affiliations As New AffiliationsDataSet(True)
                Return Affiliations
            End Get
        End Property

        ''' <summary>
        ''' Convenience overload that derives the print options from the inspection row.
        ''' </summary>
        Public Sub New(ByVal Inspection As InspectionsRow)
            Me.New(New PrintOptions(Inspection))
        End Sub

        Public Sub New(ByVal PrintOptions As PrintOptions)
            ' DemoMode is set only in demo-only security mode; otherwise it keeps the base class
            ' value.
            If Common.Security.SecurityMode = Common.Security.AppSecurityMode.DemoOnly Then
                DemoMode = True
            End If

            Me.PrintOptions = PrintOptions
            ' Taking the row from the options means both constructors refer to the same
            ' inspection.
            Inspection = PrintOptions.Inspection

            ' The overlays are created before AssembleReport because the section reports receive
            ' them.
            CompanyInfoHeader = New CompanyInfoHeader(PrintOptions)
            CommonHeader = New CommonHeader(PrintOptions)
            CommonFooter = New CommonFooter(PrintOptions)

            ' Called last, so every ReadOnly field is already assigned when sections are built.
            AssembleReport()
        End Sub

        Protected Overrides Sub ProcessReportSections()
            ' Reading through the property creates the narratives data set. Later cases pass the
            ' backing field _NarrativesData directly, so without this line those reports would
            ' receive Nothing.
            NarrativesData.LoadData(Inspection.ID)

            ' Selection order sets the order of the sections within each target document.
            For Each iDataRowView As DataRowView In PrintOptions.PrintItems.SelectedItems
                Dim PrintItem As Common.Printing.DAL.PrintItemsRow = iDataRowView.Row
                Select Case PrintItem.PrintSection.Type
                    Case Enums.PrintSectionTypeEnum.BinderCoverPage
                        ' The binder cover goes to the pre-table-of-contents document, while every
                        ' other report goes to the table-of-contents member document.
                        ExecAndAddReport(PreTOCMembersDocument, New Reports.CoverPageReport(PrintOptions, CompanyInfoHeader, CommonFooter, CoverPageReport.ReportVariation.BinderCover))
                    Case Enums.PrintSectionTypeEnum.ReportCoverPage
                        ExecAndAddReport(TOCMemberDocument, New Reports.CoverPageReport(PrintOptions, CompanyInfoHeader, CommonFooter, CoverPageReport.ReportVariation.ReportCover))
                    Case Enums.PrintSectionTypeEnum.TableOfContents
                        ' No report is run here; the flag only records that a table of contents
                        ' was selected.
                        HasTOC = True
                    Case Enums.PrintSectionTypeEnum.SummaryReport
                        ' SummaryIsRunning is True only while the summary report runs. It is reset
                        ' afterward, so a later Narratives section sees False on the shared
                        ' options.
                        PrintOptions.NarrativeOptions.SummaryIsRunning = True
                        ExecAndAddReport(TOCMemberDocument, New Reports.SummaryReport(PrintOptions, CommonHeader, CommonFooter, _NarrativesData))
                        PrintOptions.NarrativeOptions.SummaryIsRunning = False
                    Case Enums.PrintSectionTypeEnum.GeneralInformation
                        ExecAndAddReport(TOCMemberDocument, New Reports.GeneralInfoReport(PrintOptions, CommonHeader, CommonFooter))
                    Case Enums.PrintSectionTypeEnum.Narratives
                        ExecAndAddReport(TOCMemberDocument, New Reports.NarrativesReport(PrintOptions, CommonHeader, CommonFooter, _NarrativesData))
                    Case Enums.PrintSectionTypeEnum.Forms
                        ' Forms use the common header. Contracts and letters use the company-info
                        ' header and differ from each other only in the trailing flags.
                        ExecAndAddReport(TOCMemberDocument, _
                          New Reports.DocumentReport( _
                            PrintOptions, _
                            CommonHeader, CommonFooter, _
                            PrintItem.PrintItem, _
                            True, False, False, False))
                    Case Enums.PrintSectionTypeEnum.Contracts
                        ExecAndAddReport(TOCMemberDocument, _
                          New Reports.DocumentReport( _
                            PrintOptions, _
                            CompanyInfoHeader, CommonFooter, _
                            PrintItem.PrintItem, _
                            False, True, True, True))
                    Case Enums.PrintSectionTypeEnum.Letters
                        ExecAndAddReport(TOCMemberDocument, _
                          New Reports.DocumentReport( _
                            PrintOptions, _
                            CompanyInfoHeader, CommonFooter, _
                            PrintItem.PrintItem, _
                            False, True, False, False))
                    Case Enums.PrintSectionTypeEnum.AddendumPictures
                        ExecAndAddReport(TOCMemberDocument, _
                          New Reports.NarrativePicturesReport( _
                            PrintOptions, _
                            CommonHeader, CommonFooter, _
                            _NarrativesData))
                    Case Enums.PrintSectionTypeEnum.AffilAndCert
                        ExecAndAddReport(TOCMemberDocument, _
                          New Reports.AffilCertReport( _
                            PrintOptions, _
                            CompanyInfoHeader, CommonHeader, CommonFooter, _
                            AffiliationsData))
                    Case Else
                        ' Any section type not listed above produces a placeholder page labelled
                        ' with the item's display name.
                        ExecAndAddReport(TOCMemberDocument, _
                          New PlaceholderReport( _
                            PrintItem.DisplayName, _
                            CommonHeader, CommonFooter))
                End Select
            Next
        End Sub

        Protected Overrides Function GetTOCTitle() As String
            Return PrintOptions.TOCOptions.Title
        End Function

        ''' <summary>
        ''' Table-of-contents pages reuse the same footer and header overlays as the body sections.
        ''' </summary>
        Protected Overrides Function GetTocFooterOverlay() As OverlayReport
            Return CommonFooter
        End Function

        Protected Overrides Function GetTocHeaderOverlay() As OverlayReport
            Return CommonHeader
        End Function

        Protected Overrides Sub ApplyPageNumbers()
            ' Passes the common footer, the current page total and a start value of 1.
            StampPageNos(CommonFooter, Pages.Count, 1)
        End Sub

        ''' <summary>
        ''' Base disposal runs first. The overlays are released only on an explicit Dispose(True),
        ''' not during finalization.
        ''' </summary>
        Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
            MyBase.Dispose(Disposing)
            If Not Disposing Then Return

            CompanyInfoHeader.Dispose()
            CommonHeader.Dispose()
            CommonFooter.Dispose()

        End Sub
    End Class
End Namespace
