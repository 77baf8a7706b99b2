' Holds the print options for one inspection, saved as PrintOptions.dat XML in that inspection's
' directory. Load clears the dataset, reads the file if it is present, fills defaults and brings
' the PrintSections table in line with PrintSectionTypeEnum. Save copies NarrativeFont back into
' its row and then writes the file; Reset deletes the file and calls Load again. Each single-row
' options table is exposed as its row 0. The shared helpers map a section type to its display
' name, its default selection and its locked status.
Imports System.IO
Imports BriroZo.Utils.Data
Imports DorraNex.Common.Settings
Imports DorraNex.Common.Objects
Imports DorraNex.Commercial.Objects
Imports DorraNex.Commercial.Printing.DataSets

Namespace Objects
  Public Class PrintOptions
    ''' <summary>
    ''' The constructor's call to Load rebuilds this from the NarrativeOptions row, so this Arial 10
    ''' value never survives construction.
    ''' </summary>
    Public NarrativeFont As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
    Public Const ShortFileName As String = "PrintOptions.dat"
    Private ReadOnly dsPrintOptions As PrintOptionsDataSet
    Public ReadOnly Inspection As Inspection
    Public ReadOnly DataFile As FileInfo
    Public Sub New(ByVal I As Inspection)
      Inspection = I
      DataFile = New FileInfo(Path.Combine(I.Directory.FullName, ShortFileName))
      dsPrintOptions = New PrintOptionsDataSet
      Load()
    End Sub
    Public Sub Load()
      With Me.dsPrintOptions
        .Clear()
        ' FileInfo caches Exists. Refresh picks up a file that Save has written or Reset has
        ' deleted since the FileInfo was created.
        DataFile.Refresh()       ' Ensure that the DataFile is accurate at present
        If DataFile.Exists Then
          .ReadXml(DataFile.FullName)
        End If
        AssignDefaultsToNullFields(.PrintSections)  ' Fill in any default values for DBNULL fields
        ' The properties below read row 0 of each of these tables, so these calls must come before
        ' NarrativeOptions is read on the next step.
        InitFirstRow(.CommonOptions)
        InitFirstRow(.TOCOptions)
        InitFirstRow(.ExecutiveSummaryOptions)
        InitFirstRow(.BuildingGeneralInfoOptions)
        InitFirstRow(.NarrativeOptions)
        InitFirstRow(.NarrativeInlineImagesOptions)
        InitFirstRow(.BuildingExpenseSummaryOptions)
        InitFirstRow(.AddendumPicturesOptions) 'AddendumPictures Options 
        With NarrativeOptions
          ' The font is stored in the row as name, size and style. It is rebuilt here and written
          ' back only by Save, so changes to NarrativeFont are lost unless Save runs.
          NarrativeFont = New Font(.NarrativeFontName, .NarrativeFontSize, .NarrativeFontStyle, GraphicsUnit.Point)
        End With
        LoadPrintSections()
      End With
    End Sub
    Private Sub LoadPrintSections()
      'Remove any old PrintSectionRows (of types no longer found)
      For i As Integer = Me.PrintSections.Rows.Count - 1 To 0 Step -1
        Dim SectionRow As PrintOptionsDataSet.PrintSectionsRow = PrintSections.Rows(i)
        If Not [Enum].IsDefined(GetType(PrintSectionTypeEnum), SectionRow.ItemTypeName) Then
          PrintSections.Rows.Remove(SectionRow)
        End If
      Next

      For Each OneName As String In [Enum].GetNames(GetType(PrintSectionTypeEnum))
        ' Find searches the primary key ItemTypeName. A member newly added to the enum therefore
        ' gets a fresh row, collapsed, with its default selection and display name.
        If PrintSections.Rows.Find(OneName) Is Nothing Then
          Dim SectionType As PrintSectionTypeEnum = GetPrintSectionTypeFromName(OneName)
          Dim R As PrintOptionsDataSet.PrintSectionsRow = PrintSections.NewPrintSectionsRow
          With R
            .ItemTypeName = OneName
            .Selected = GetSelectedDefault(SectionType)
            .DisplayName = GetPrintSectionNameFromType(SectionType)
            .Expanded = False
          End With
          PrintSections.Rows.Add(R)
        End If
      Next
    End Sub
    Public Sub Save()
      With Me.NarrativeFont
        NarrativeOptions.NarrativeFontName = .Name
        NarrativeOptions.NarrativeFontSize = .SizeInPoints
        NarrativeOptions.NarrativeFontStyle = .Style
      End With
      ' WriteXml with only a path writes the data without the schema and overwrites any existing
      ' file.
      Me.dsPrintOptions.WriteXml(DataFile.FullName)
    End Sub
    ''' <summary>
    ''' The deleted file is gone for good, even if Save is never called. Load then finds nothing to
    ''' read and rebuilds every section and option from defaults.
    ''' </summary>
    Public Sub Reset()
      ' Delete the Data file
      With DataFile
        .Refresh()
        If .Exists Then
          .Delete()
        End If
      End With
      ' Reload the (original) defaults
      Load() ' this initialises all behaviours and options
    End Sub

    Public ReadOnly Property PrintSections() As PrintOptionsDataSet.PrintSectionsDataTable
      Get
        Return dsPrintOptions.PrintSections
      End Get
    End Property
    Public ReadOnly Property CommonOptions() As PrintOptionsDataSet.CommonOptionsRow
      Get
        ' This relies on Load having run InitFirstRow on the table; indexing an empty table
        ' throws.
        Return dsPrintOptions.CommonOptions(0)
      End Get
    End Property
    Public ReadOnly Property TOCOptions() As PrintOptionsDataSet.TOCOptionsRow
      Get
        Return dsPrintOptions.TOCOptions(0)
      End Get
    End Property
    Public ReadOnly Property ExecutiveSummaryOptions() As PrintOptionsDataSet.ExecutiveSummaryOptionsRow
      Get
        Return dsPrintOptions.ExecutiveSummaryOptions(0)
      End Get
    End Property
    Public ReadOnly Property BuildingGeneralInfoOptions() As PrintOptionsDataSet.BuildingGeneralInfoOptionsRow
      Get
        Return dsPrintOptions.BuildingGeneralInfoOptions(0)
      End Get
    End Property
    Public ReadOnly Property NarrativeOptions() As PrintOptionsDataSet.NarrativeOptionsRow
      Get
        Return dsPrintOptions.NarrativeOptions(0)
      End Get
    End Property
    Public ReadOnly Property NarrativeInlineImagesOptions() As PrintOptionsDataSet.NarrativeInlineImagesOptionsRow
      Get
        Return dsPrintOptions.NarrativeInlineImagesOptions(0)
      End Get
    End Property
    Public ReadOnly Property BuildingExpenseSummaryOptions() As PrintOptionsDataSet.BuildingExpenseSummaryOptionsRow
      Get
        Return dsPrintOptions.BuildingExpenseSummaryOptions(0)
      End Get
    End Property
    Public ReadOnly Property AddendumPicturesOptions() As PrintOptionsDataSet.AddendumPicturesOptionsRow
      Get
        Return dsPrintOptions.AddendumPicturesOptions(0)
      End Get
    End Property
    Public Function GetPrintSectionRow(ByVal PrintSectionType As PrintSectionTypeEnum) As PrintOptionsDataSet.PrintSectionsRow
      ' Lookup uses the member's name, the same key LoadPrintSections stores. For example,
      ' ExecutiveSummary finds the row whose ItemTypeName is "ExecutiveSummary", and the typed
      ' Find returns Nothing if no such row exists.
      Return PrintSections.FindByItemTypeName([Enum].GetName(PrintSectionType.GetType, PrintSectionType))
    End Function
    Public Function GetPrintSectionRow(ByVal PrintSectionTypeName As String) As PrintOptionsDataSet.PrintSectionsRow
      Return PrintSections.FindByItemTypeName(PrintSectionTypeName)
    End Function

    Private Shared Function GetPrintSectionNameFromType(ByVal PrintSectionType As PrintSectionTypeEnum, Optional ByVal PrintSectionTypeNameType As NameTypeEnum = NameTypeEnum.Display) As String
      ' Only Display names are mapped. Key, and every type with no Case below (Scope, Buildings,
      ' Contracts, Conclusion), fall back to the enum name. So SummaryOfEstimates gives "Summary
      ' of Estimates", but Contracts gives "Contracts".
      If (PrintSectionTypeNameType = NameTypeEnum.Display) Then
        Select Case PrintSectionType
          Case PrintSectionTypeEnum.BinderCoverPage : Return "Binder Cover"
          Case PrintSectionTypeEnum.ReportCoverPage : Return "Report Cover"
          Case PrintSectionTypeEnum.TableOfContents : Return "Table of Contents"
          Case PrintSectionTypeEnum.ExecutiveSummary : Return "Executive Summary"
          Case PrintSectionTypeEnum.GeneralInformation : Return "General Information"
          Case PrintSectionTypeEnum.UserForms : Return "User Forms"
          Case PrintSectionTypeEnum.SummaryOfEstimates : Return "Summary of Estimates"
          Case PrintSectionTypeEnum.AddendumPictures : Return "Addendum Pictures"
        End Select
      End If
      Return [Enum].GetName(PrintSectionType.GetType, PrintSectionType)
    End Function
    Public Shared Function GetPrintSectionTypeFromName(ByVal SectionName As String) As PrintSectionTypeEnum
      ' Enum.Parse here is case-sensitive and throws ArgumentException for a name that is not a
      ' member. GetLockedStatus(String) therefore throws on unknown names as well.
      Return CType([Enum].Parse(GetType(PrintSectionTypeEnum), SectionName), PrintSectionTypeEnum)
    End Function

    Private Shared Function GetSelectedDefault(ByVal PrintSectionType As PrintSectionTypeEnum) As Boolean
      Select Case PrintSectionType
        ' Four types start deselected and every other type starts selected. This default applies
        ' only when LoadPrintSections creates a missing row.
        Case PrintSectionTypeEnum.BinderCoverPage, PrintSectionTypeEnum.Buildings, PrintSectionTypeEnum.Contracts, PrintSectionTypeEnum.UserForms : Return False
        Case Else
          Return True
      End Select
    End Function
    Public Shared Function GetLockedStatus(ByVal TypeName As String) As Boolean
      Return GetLockedStatus(GetPrintSectionTypeFromName(TypeName))
    End Function
    Public Shared Function GetLockedStatus(ByVal PrintSectionType As PrintSectionTypeEnum) As Boolean
      ' Some Sections are locked "included" in prints (cannot be deselected / removed)
      Select Case PrintSectionType
        ' Only the two cover pages are locked.
        Case PrintSectionTypeEnum.BinderCoverPage, PrintSectionTypeEnum.ReportCoverPage : Return True
        Case Else
          Return False
      End Select
    End Function
    ''' <summary>
    ''' The list runs from most to fewest images per row, so Small fits 4 per row and X-Large fits
    ''' 1. ToString shows, for example, "Small (4 per row)".
    ''' </summary>
    Public Shared ReadOnly AvailableImageSizes() As ImageSize = { _
     New ImageSize("Small", 4), _
     New ImageSize("Medium", 3), _
     New ImageSize("Large", 2), _
     New ImageSize("X-Large", 1)}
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

#Region " Enumerations "
    Public Enum NameTypeEnum
      Key = 0
      Display = 1
    End Enum
    Public Enum ReportTypeEnum
      Full = 1
      Summary = 2
      Combined = 3
    End Enum
    Public Enum NarrativesTocDepthEnum
      Building = 0
      Unit = 1
      Division = 2
      Section = 3
      Category = 4
      Component = 5
    End Enum
    Public Enum PrintSectionTypeEnum
      ''' <summary>
      ''' Members take implicit values 0 to 11, but saved rows store the name. Reordering members
      ''' leaves saved files intact, while renaming a member drops its saved row.
      ''' </summary>
      BinderCoverPage
      ReportCoverPage
      TableOfContents
      GeneralInformation
      ExecutiveSummary
      Scope
      Buildings
      SummaryOfEstimates
      Contracts
      UserForms
      AddendumPictures
      Conclusion
    End Enum
#End Region
  End Class
End Namespace
