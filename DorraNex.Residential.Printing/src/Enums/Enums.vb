Imports System

Namespace Enums

    ''' <summary>
    ''' Describes the internal types (codes) of report sections supported by PrintSectionType in the database.
    ''' </summary>
    Public Enum PrintSectionTypeEnum
        ''' <summary>
        ''' Values are implicit, counting from 0 in order. Inserting or reordering members renumbers
        ''' the ones after them.
        ''' </summary>
        BinderCoverPage
        ReportCoverPage
        TableOfContents
        SummaryReport
        GeneralInformation
        Narratives
        Forms
        Contracts
        Letters
        AddendumPictures
        AffilAndCert
        Exhibits
        ' The names the section list (Globals) and the summary dialog use for the same values.
        BlankCoverPage = BinderCoverPage
        CoverPage = ReportCoverPage
        TOC = TableOfContents
        Summary = SummaryReport
        General = GeneralInformation
        Narrative = Narratives
        Form = Forms
        Contract = Contracts
        Letter = Letters
        FillIn = AffilAndCert
        [Property] = Exhibits
    End Enum

    ''' <summary>
    ''' A Full Report or a Summary Only Report
    ''' </summary>
    Public Enum MainReportType
        ''' <summary>
        ''' Numbering starts at 1, so the default value 0 matches no member.
        ''' </summary>
        Full = 1
        Summary = 2
        Combined = 3
    End Enum

    Public Enum NarrativeTextType
        Summary
        FullText
    End Enum

End Namespace
