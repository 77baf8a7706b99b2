' Collects every print setting for one inspection, together with the ordered list of things to
' print. The constructor loads the inspection's forms, contracts and letters, builds PrintItems
' from PrintSectionsDataTable.MainInstance plus those documents, and then calls Load, which
' restores the options XML from the inspection or its library and copies the saved print order
' onto the rows. Save reverses this: it turns the rows' PrintOrder back into the selection
' collections, writes the XML to the inspection, saves the documents and the inspection, and can
' copy the options to the library. Reset drops the inspection's own XML and reloads.
Imports System.Reflection.MethodBase
Imports BriroZo.Persistence
Imports DorraNex.Residential.DAL.InspectionAccess
Imports DorraNex.Residential.DAL.LibraryAccess
Imports DorraNex.Residential.Printing.Objects
Imports DorraNex.Residential.Printing.Enums
Imports DorraNex.Common.Printing
Imports DorraNex.Common.Printing.DAL
Imports DorraNex.Common.Printing.Enums
Imports DorraNex.Common.Printing.Formatting.DAL.PrintFormattingAccess
Imports DorraNex.Common.DAL
Imports DorraNex.Common.DAL.Collections
Imports DorraNex.Common.DAL.InspectionAccess
Imports DorraNex.Common.Enums
Imports BriroZo.Data.Parsers
Imports System.Data.SqlClient


Namespace Options
    Public Class PrintOptions
        Inherits XMLPersistedObjectBase

        ''' <summary>
        ''' Cached format objects for FormatPresetName. Load and the preset setter set it, and
        ''' FormatOptions fills it lazily while it is still Nothing.
        ''' </summary>
        Private p_FormatOptions As PrintFormatObjectsDataTable


        ''' <summary>
        ''' The inspection whose PrintOptionsXML is read by Load and written by Save.
        ''' </summary>
        Public ReadOnly Inspection As InspectionsRow

        ''' <summary>
        ''' One row per print section, each followed by rows for that section's documents; it is
        ''' filled once, in the constructor.
        ''' </summary>
        Public ReadOnly PrintItems As New PrintItemsDataTable
        ''' <summary>
        ''' InitPrintItemsTable reads the rows of these document collections, and Save saves them.
        ''' </summary>
        Private FormsCollection As New InspectionDocumentsCollection(DocumentType.Form)
        Private ContractsCollection As New InspectionDocumentsCollection(DocumentType.Contract)
        Private LettersCollection As New InspectionDocumentsCollection(DocumentType.Letters)

        ''' <summary>
        ''' Ordered from five pictures per row down to one.
        ''' </summary>
        Public Shared ReadOnly AvailableImageSizes() As ImageSize = {New ImageSize("X-Small", 5), New ImageSize("Small", 4), New ImageSize("Medium", 3), New ImageSize("Large", 2), New ImageSize("X-Large", 1)}


        ''' <summary>
        ''' Order matters: the document collections must load before InitPrintItemsTable reads their
        ''' rows, and PrintItems must be built before Load copies print orders onto them.
        ''' </summary>
        Sub New(ByVal Inspection As InspectionsRow)
            Me.Inspection = Inspection

            'Load the Documents Collections from the Inspection
            FormsCollection.LoadByID(Inspection.ID, IDTypeEnum.Inspection)
            ContractsCollection.LoadByID(Inspection.ID, IDTypeEnum.Inspection)
            LettersCollection.LoadByID(Inspection.ID, IDTypeEnum.Inspection)

            'Init the PrintItems Data Table and Load itfrom the Printing.Printitms Table
            InitPrintItemsTable()


            Load()
        End Sub

        ''' <summary>
        ''' Walks the print sections in table order. For each it adds a section row, and for Forms,
        ''' Contracts and Letters sections it then adds one item row per document. For example, a
        ''' Contracts section with two contracts adds three rows; any other section type adds only
        ''' its own row.
        ''' </summary>
        Private Sub InitPrintItemsTable()
            Dim TheseItems As IEnumerable


            For Each SectionRow As PrintsectionsRow In PrintSectionsDataTable.MainInstance.Rows
                PrintItems.AddRow(SectionRow)

                'Get a collection of Items for that section type (if applicable)
                Select Case SectionRow.Type
                    Case PrintSectionTypeEnum.Forms
                        TheseItems = FormsCollection.Rows
                    Case PrintSectionTypeEnum.Contracts
                        TheseItems = ContractsCollection.Rows
                    Case PrintSectionTypeEnum.Letters
                        TheseItems = LettersCollection.Rows
                    Case Else
                        ' Resetting to Nothing matters because TheseItems is declared outside the
                        ' loop; without it, the previous section's documents would be added again.
                        TheseItems = Nothing
                End Select

                'If Items are applicable for this section type, add them to the table
                If TheseItems IsNot Nothing Then
                    For Each ItemRow In TheseItems
                        PrintItems.AddRow(SectionRow, ItemRow)
                    Next
                End If
            Next
        End Sub

        ''' <summary>
        ''' Uses the inspection's own options XML and falls back to its library's XML when the
        ''' inspection has none; if there is no library either, Nothing is assigned.
        ''' </summary>
        Public Sub Load()
            'Load the Options
            Dim Options_XML As String = Inspection.PrintOptionsXML

            'Replace with Default Options if Needed
            If Options_XML Is Nothing Then
                Dim Library As LibrariesRow = Inspection.Library
                If Library IsNot Nothing Then
                    Options_XML = Library.PrintOptionsXML
                End If
            End If

            Me.XML = Options_XML
            ' Me.XML must be set before FormatPresetName is read, since the name comes from that
            ' XML. The cache is cleared first, so an empty name leaves FormatOptions to fall back
            ' to preset 0.
            p_FormatOptions = Nothing
            If Not String.IsNullOrEmpty(FormatPresetName) Then p_FormatOptions = PrintFormatPresetsCollection.GetPrintFormatObjects(FormatPresetName)

            ' Runs last so that the rows take their order from the selections in the XML just
            ' loaded.
            LoadPrintOrder()
        End Sub

        Public Sub Save(ByVal UpdateLibrary As Boolean)
            ' This must run before Me.XML is read, so that the rebuilt selection collections,
            ' which are held through Value like the other settings, go into the saved XML.
            SavePrintOrder()
            Inspection.PrintOptionsXML = Me.XML


            FormsCollection.Save()
            ContractsCollection.Save()
            LettersCollection.Save()

            ' The inspection row is saved before the library update, whose command is given only
            ' the inspection ID and not the XML.
            IVCollectionBase.SaveItem(Inspection)

            If UpdateLibrary Then
                Dim Command As SqlCommand = CommandParser.ParseCommand(My.Resources.SQL_UpdateLibraryPrintOptions, MainConnectionString)
                Command.Parameters("@Inspection_ID").Value = Inspection.ID
                Try
                    ' The Finally block closes and disposes the command even when opening or
                    ' executing throws; the exception still propagates.
                    Command.Connection.Open()
                    Command.ExecuteNonQuery()
                Finally
                    Command.Connection.Close()
                    Command.Dispose()
                End Try
                Command = Nothing
            End If
        End Sub

        ''' <summary>
        ''' Clearing the inspection's XML makes Load fall back to the library's options, or to
        ''' Nothing when there is no library.
        ''' </summary>
        Public Sub Reset()
            ResetPrintOrder()
            Inspection.SetPrintOptionsXMLNull()
            Load()
        End Sub

        ''' <summary>
        ''' Section rows look up their section in SelectedPrintSections, and item rows look up the
        ''' row itself in SelectedPrintItems; rows of any other type keep their current order.
        ''' </summary>
        Private Sub LoadPrintOrder()
            'We're just using the Printing.PrintItems Table here
            ' We could load the SelectedItems/Sections but those are really just useful for editing

            For Each PrintItemRow As PrintItemsRow In PrintItems.Rows
                With PrintItemRow
                    Select Case .PrintItemRowType
                        Case PrintItemRowType.Section
                            .PrintOrder = SelectedPrintSections.GetPrintOrder(.PrintSection)
                        Case PrintItemRowType.Item
                            .PrintOrder = SelectedPrintItems.GetPrintOrder(PrintItemRow)
                    End Select
                End With
            Next

        End Sub

        Private Sub SavePrintOrder()
            'To Save the Print Order, we take advantage of 
            ' the SelectedObjectsCollections which will 
            ' create a SortedList of Identifiers and Print Orders

            Dim Identifier As String

            'Clear the Selected objectscollections
            SelectedPrintSections.Clear()
            ' Both collections are rebuilt from scratch, so a row left without a PrintOrder drops
            ' out of the saved selection.
            SelectedPrintItems.Clear()


            'Let's store the selected rows in a List before adding to the selected collections
            ' This will make sure the Print Order is set in the proper order 
            Dim SortedSelectedPrintItems As New List(Of PrintItemsRow)
            For Each RView As DataRowView In PrintItems.SelectedItems
                SortedSelectedPrintItems.Add(CType(RView.Row, PrintItemsRow))
            Next

            'First set all of the PrintOrder for the selected items in order
            Dim CurrentOrder As Integer = 0
            For Each PrintItemRow As PrintItemsRow In SortedSelectedPrintItems
                ' Orders run consecutively from zero in the SelectedItems sequence; for example, a
                ' section followed by two of its items gets 0, 1 and 2.
                PrintItemRow.PrintOrder = CurrentOrder
                CurrentOrder += 1
            Next

            'Then prepare the Collections 
            For Each PrintItemRow As PrintItemsRow In PrintItems.Rows
                With PrintItemRow
                    ' The key is the enum member name of the section type, so a section and its
                    ' items share one identifier; items are further told apart by DisplayName.
                    Identifier = [Enum].GetName(GetType(PrintSectionTypeEnum), .PrintSection.Type)

                    Select Case .PrintItemRowType
                        Case PrintItemRowType.Section
                            'Sections specify numbers
                            If .PrintOrder IsNot Nothing Then
                                SelectedPrintSections.Add(Identifier, .PrintOrder)
                            Else
                                'A Null numbered section is ignored
                            End If
                        Case PrintItemRowType.Node
                            'Headers don't exist on the PrintItems data table
                        Case PrintItemRowType.Item
                            If .PrintOrder IsNot Nothing Then
                                SelectedPrintItems.Add(Identifier, .DisplayName, .PrintOrder)
                            End If
                    End Select
                End With
            Next


        End Sub

        Private Sub ResetPrintOrder()
            'Clear the Selected PrintSections
            SelectedPrintSections.Clear()

            'Reset the PrintOrder on each row
            For Each PrintItemRow As PrintItemsRow In PrintItems.Rows
                ' Setting each PrintOrder to Nothing takes every row out of the selection before
                ' Reset reloads from the fallback XML.
                PrintItemRow.PrintOrder = Nothing
            Next
        End Sub


#Region "XML Persisted Properties"

        Public Property OwnershipRights() As String
            Get
                ' The default text comes from a resource string passed to Value, rather than from
                ' an attribute.
                Return Me.Value(GetCurrentMethod, My.Resources.RTF_OwnershipRights)
            End Get
            Set(ByVal Value As String)
                Me.Value(GetCurrentMethod()) = Value
            End Set
        End Property

        <System.ComponentModel.DefaultValue("")> _
        Public Property FormatPresetName() As String
            Get
                Return Me.Value(GetCurrentMethod)
            End Get
            Set(ByVal Value As String)
                Me.Value(GetCurrentMethod()) = Value
                ' The setter refreshes the cached format objects at once, so FormatOptions matches
                ' the new preset name.
                p_FormatOptions = PrintFormatPresetsCollection.GetPrintFormatObjects(Value)
            End Set
        End Property
        Public ReadOnly Property FormatOptions() As PrintFormatObjectsDataTable
            Get
                If p_FormatOptions Is Nothing Then
                    'Just in case the values for FormatOptions are querried before the FormatPresetName is initialized
                    p_FormatOptions = PrintFormatPresetsCollection.GetPrintFormatObjects(0)
                End If
                Return p_FormatOptions
            End Get
        End Property

        ''' <summary>
        ''' SavePrintOrder fills both read-only selection collections and LoadPrintOrder reads them;
        ''' each is a typed nested object obtained from Value.
        ''' </summary>
        Public ReadOnly Property SelectedPrintSections() As SelectedPrintSectionsCollection
            Get
                Return Me.Value(GetCurrentMethod, GetType(SelectedPrintSectionsCollection))
            End Get
        End Property
        Public ReadOnly Property SelectedPrintItems() As SelectedPrintItemsCollection
            Get
                Return Me.Value(GetCurrentMethod, GetType(SelectedPrintItemsCollection))
            End Get
        End Property


        ''' <summary>
        ''' Each option group below is a nested object requested from Value with its type, and it is
        ''' part of the same XML that Save writes.
        ''' </summary>
        Public ReadOnly Property AddendumPictureOptions() As AddendumPictureOptions
            Get
                Return Me.Value(GetCurrentMethod, GetType(AddendumPictureOptions))
            End Get
        End Property

        Public ReadOnly Property InlinePictureOptions() As InlinePictureOptions
            Get
                Return Me.Value(GetCurrentMethod, GetType(InlinePictureOptions))
            End Get
        End Property

        Public ReadOnly Property NarrativeOptions() As NarrativeOptions
            Get
                Return Me.Value(GetCurrentMethod, GetType(NarrativeOptions))
            End Get
        End Property

        Public ReadOnly Property SummaryOptions() As SummaryOptions
            Get
                Return Me.Value(GetCurrentMethod, GetType(SummaryOptions))
            End Get
        End Property

        Public ReadOnly Property FullReportOptions() As FullReportOptions
            Get
                Return Me.Value(GetCurrentMethod, GetType(FullReportOptions))
            End Get
        End Property

        Public ReadOnly Property TOCOptions() As TOCOptions
            Get
                Return Me.Value(GetCurrentMethod, GetType(TOCOptions))
            End Get
        End Property


#End Region

        ''' <summary>
        ''' A picture size offered for a row of pictures; ToString shows e.g. "Medium (3 per row)".
        ''' </summary>
        Public Class ImageSize
            Public ReadOnly Text As String
            Public ReadOnly ImagesPerRow As Integer
            Public Sub New(ByVal Text As String, ByVal ImagesPerRow As Integer)
                Me.Text = Text
                Me.ImagesPerRow = ImagesPerRow
            End Sub
            Public Overrides Function ToString() As String
                Return String.Format("{0} ({1} per row)", Text, ImagesPerRow)
            End Function
        End Class

    End Class

End Namespace
