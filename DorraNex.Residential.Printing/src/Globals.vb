' Plugs the residential part into the shared printing library. InitializePrinting stores three
' delegates in shared static hooks: an icon lookup for print items, a loader that fills the
' print-sections table, and a display-name lookup. The shared code uses them after that. The
' lookups and the loader cover the same section types, but not all of them. Property has an icon
' and a display name but no loader row. BlankCoverPage has a display name and a row, and it shares
' the report cover's icon. The module also exposes the residential connection string and a wrapper
' for adding a self-referencing column to a table.
Imports System.Windows.Forms
Imports DorraNex.Common.DateAndTime
Imports DorraNex.Common

Public Module Globals

	''' <summary>
	''' Until this runs, the three shared hooks keep whatever they held before. Call it before any
	''' print UI or section table is used.
	''' </summary>
	Public Sub InitializePrinting()
		Common.Printing.Controls.PrintItemRenderer.GetPrintItemIcon = AddressOf GetPrintItemIcon
		Common.Printing.DAL.PrintSectionsDataTable.LoaderProc = AddressOf ResidentialPrintSectionsLoader
        Common.Printing.DAL.PrintSectionsDataTable.GetDisplayName = AddressOf GetDisplayName
	End Sub

	''' <summary>
	''' Some types share a bitmap: both cover pages use CoverPage, and Narrative and Summary use
	''' Narratives. A type not listed falls out of the Select, so the function returns Nothing.
	''' </summary>
	Private Function GetPrintItemIcon(ByVal Item As Common.Printing.DAL.PrintItemsRow) As System.Drawing.Bitmap
        Select Case Item.PrintSectionType
            Case Enums.PrintSectionTypeEnum.FillIn : Return My.Resources.Properties
            Case Enums.PrintSectionTypeEnum.Property : Return My.Resources.AttachmentHS
            Case Enums.PrintSectionTypeEnum.TOC : Return My.Resources.TOC
            Case Enums.PrintSectionTypeEnum.CoverPage, Enums.PrintSectionTypeEnum.BlankCoverPage : Return My.Resources.CoverPage
            Case Enums.PrintSectionTypeEnum.General : Return My.Resources.HomeHS
            Case Enums.PrintSectionTypeEnum.Narrative, Enums.PrintSectionTypeEnum.Summary : Return My.Resources.Narratives
            Case Enums.PrintSectionTypeEnum.AddendumPictures : Return My.Resources.AddendumPictures
            Case Enums.PrintSectionTypeEnum.Form : Return My.Resources.Forms
            Case Enums.PrintSectionTypeEnum.Contract : Return My.Resources.Contracts
            Case Enums.PrintSectionTypeEnum.Letter : Return My.Resources.EnvelopeHS
        End Select
    End Function

    ''' <summary>
    ''' Adds one row per section type, each with a description. The third argument is -2 for the
    ''' binder cover, -1 for the report cover and 0 for every other row. Property has no row here.
    ''' </summary>
    Private Sub ResidentialPrintSectionsLoader(ByVal T As Common.Printing.DAL.PrintSectionsDataTable)
		With T
			.AddRow(Enums.PrintSectionTypeEnum.BlankCoverPage, Nothing, -2, "This page is used for the plastic cover of binders.  It is identical to the cover page except without the legal text or page numbers.  It does not appear in the table of contents.  It cannot be moved.")
			.AddRow(Enums.PrintSectionTypeEnum.CoverPage, Nothing, -1, "This is the cover page for the report.  It has page numbers and appears in the table of contents.  It cannot be moved.")
			.AddRow(Enums.PrintSectionTypeEnum.TOC, Nothing, 0, "This is the Table of Contents for the entire report.")
            .AddRow(Enums.PrintSectionTypeEnum.Summary, Nothing, 0, "This is the summary report.  It shows only the items marked for the summary.")
            .AddRow(Enums.PrintSectionTypeEnum.General, Nothing, 0, "This page contains building address, general construction information, weather information and general notes.")
            .AddRow(Enums.PrintSectionTypeEnum.Narrative, Nothing, 0, "These are the narrative observations for the report including inline pictures if selected.")
            ' Form, Contract and Letter are the only rows that pass False as the second argument.
            ' The other rows pass Nothing, so they are no nodes.
            .AddRow(Enums.PrintSectionTypeEnum.Form, False, 0, "These are the user-defined forms in the system.  They can be printed anywhere inside a report.")
            .AddRow(Enums.PrintSectionTypeEnum.Contract, False, 0, "These are the user-defined contracts in the system.  They can be printed anywhere inside a report.")
            .AddRow(Enums.PrintSectionTypeEnum.Letter, False, 0, "These are the user-defined letters in the system.  They can be printed anywhere inside a report.")
            .AddRow(Enums.PrintSectionTypeEnum.AddendumPictures, Nothing, 0, "These are the pictures for individual narratives all grouped together on their own pages.")
            .AddRow(Enums.PrintSectionTypeEnum.FillIn, Nothing, 0, "This page lists the affiliations and certifications of an inspector.")
        End With
	End Sub

    ''' <summary>
    ''' The residential database, as the program's DAL hands it to this part's settings.
    ''' </summary>
    Public ReadOnly Property MainConnectionString() As String
        Get
            Return My.Settings.MainConnectionString
        End Get
    End Property

    ''' <summary>
    ''' Adds a "DataRow" column in which each row holds itself, for the reports' hidden DataRow fields.
    ''' </summary>
    Public Sub AppendSelfReferencingColumn(ByVal Table As DataTable)
        ' Delegates to the shared utility. This module adds nothing of its own.
        BriroZo.Utils.Data.AppendSelfReferencingColumn(Table)
    End Sub

    ''' <summary>
    ''' Also serves as the shared display-name hook. For example, Summary maps to "Report Summary".
    ''' An integer with no listed case falls back to its enum member name. If no member matches,
    ''' GetName returns Nothing.
    ''' </summary>
    Public Function GetDisplayName(ByVal PrintSectionType As Integer) As String
        Select Case PrintSectionType
            Case Enums.PrintSectionTypeEnum.BlankCoverPage : Return "Binder Cover"
            Case Enums.PrintSectionTypeEnum.CoverPage : Return "Report Cover"
            Case Enums.PrintSectionTypeEnum.TOC : Return "Table of Contents"
            Case Enums.PrintSectionTypeEnum.Summary : Return "Report Summary"
            Case Enums.PrintSectionTypeEnum.General : Return "General Information"
            Case Enums.PrintSectionTypeEnum.Narrative : Return "Narratives"
            Case Enums.PrintSectionTypeEnum.Form : Return "Available Forms"
            Case Enums.PrintSectionTypeEnum.Contract : Return "Available Contracts"
            Case Enums.PrintSectionTypeEnum.Letter : Return "Available Letters"
            Case Enums.PrintSectionTypeEnum.AddendumPictures : Return "Addendum Pictures"
            Case Enums.PrintSectionTypeEnum.FillIn : Return "Affiliations and Certifications"
            Case Enums.PrintSectionTypeEnum.Property : Return "List of Exhibits"
            Case Else : Return System.Enum.GetName(GetType(Enums.PrintSectionTypeEnum), PrintSectionType)
        End Select
    End Function

End Module
