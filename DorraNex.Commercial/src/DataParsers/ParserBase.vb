Option Compare Text
Imports System.IO
Imports DorraNex.Common

Namespace DataParsers
Public Class ParserBase
    ''' <summary>
    ''' Set by LoadRows to the file just loaded. GetChildOrderFileName and GetImageFile build their
    ''' paths from this file's directory, so LoadRows must run before either of them.
    ''' </summary>
    Public DataFile As FileInfo
    ''' <summary>
    ''' Left Nothing in ParserBase. Each subclass that has child order files sets it in its
    ''' constructor, and GetChildOrderFileName throws while it is still Nothing.
    ''' </summary>
    Protected ChildOrderFileShortName As String = Nothing
    ''' <summary>
    ''' Not created here. Each subclass constructor assigns its own typed data set, and LoadRows
    ''' reuses that one instance for every file it reads.
    ''' </summary>
    Protected dsItems As DataSet

    Protected Const DefaultTableName As String = "Items"

    ''' <summary>
    ''' Goes through the FileInfo overload, so a subclass override of that overload also applies to
    ''' calls made here.
    ''' </summary>
    Public Overridable Function LoadRows(ByVal DataFileName As String)
        Return LoadRows(New FileInfo(DataFileName))
    End Function

    Public Overridable Function LoadRows(ByVal DataFileName As String, ByVal TableName As String)
        Return LoadRows(New FileInfo(DataFileName), TableName)
    End Function

    Public Overridable Function LoadRows(ByVal DataFile As FileInfo) As DataRowCollection
        Return LoadRows(DataFile, DefaultTableName)
    End Function

    ''' <summary>
    ''' Clears the shared data set before reading, which also empties the rows returned by any
    ''' earlier call. A missing file gives the table back with no rows rather than an error. If the
    ''' data set has no table named TableName, the indexer returns Nothing and reading Rows throws.
    ''' </summary>
    Public Overridable Function LoadRows(ByVal DataFile As FileInfo, ByVal TableName As String) As DataRowCollection
        Me.DataFile = DataFile
        dsItems.Clear()
        If DataFile.Exists Then dsItems.ReadXml(DataFile.FullName)
        Return dsItems.Tables(TableName).Rows
    End Function

    Public Overridable Function GetChildOrderFileName(ByVal ParentKey As String) As String
        If ChildOrderFileShortName Is Nothing Then
            Throw New InvalidOperationException(String.Format("Operation not supported for objects of type {0}", Me.GetType.Name))
        End If
        ' For a data file C:\Data\Buildings.xml, a BuildingsParser with ParentKey "B1" gives
        ' C:\Data\B1\Units.order. Each row's children are kept in a folder named by that row's
        ' key, next to the parent data file.
        Return Path.Combine(DataFile.Directory.FullName, ParentKey & "\" & ChildOrderFileShortName)
    End Function

    Public Overridable Function GetChildOrderFile(ByVal ParentKey As String) As FileInfo
        Return New FileInfo(GetChildOrderFileName(ParentKey))
    End Function
End Class

Public Class BuildingsParser
    Inherits ParserBase

    Public Sub New()
        Me.dsItems = New DataSets.BuildingsDataSet
        ChildOrderFileShortName = "Units.order"
    End Sub

    ''' <summary>
    ''' Overrides the overload that every other LoadRows overload reaches, so picture paths are
    ''' filled in however the rows are loaded. For example, key "B1" next to C:\Data\Buildings.xml
    ''' gets C:\Data\B1\Building.jpg.
    ''' </summary>
    Public Overrides Function LoadRows(ByVal DataFile As FileInfo, ByVal TableName As String) As System.Data.DataRowCollection
        Dim Rows As DataRowCollection = MyBase.LoadRows(DataFile, TableName)
        Dim Row As DataRow
        For Each Row In Rows
            Row("PictureFileName") = Path.Combine(DataFile.Directory.FullName, Row("Key") & "\Building.jpg")
        Next
        Return Rows
    End Function
End Class

Public Class UnitsParser
    Inherits ParserBase
    Public Sub New()
        Me.dsItems = New DataSets.UnitsDataSet
        ChildOrderFileShortName = "Divisions.order"
    End Sub
End Class

Public Class DivisionsParser
    Inherits ParserBase
    Public Sub New()
        Me.dsItems = New DataSets.DivisionsDataSet
        ChildOrderFileShortName = "Sections.order"
    End Sub
End Class

Public Class SectionsParser
    Inherits ParserBase
    Public Sub New()
        Me.dsItems = New DataSets.SectionsDataSet
        ChildOrderFileShortName = "Categories.order"
    End Sub
End Class

Public Class CategoriesParser
    Inherits ParserBase
    Public Sub New()
        Me.dsItems = New DataSets.CategoriesDataSet
        ChildOrderFileShortName = "Components.order"
    End Sub
End Class

Public Class ComponentsParser
    Inherits ParserBase
    Public Sub New()
        Me.dsItems = New DataSets.ComponentsDataSet
        ChildOrderFileShortName = "Narratives.order"
    End Sub
End Class

Public Class NarrativesParser
    Inherits ParserBase
    Public Sub New()
        Me.dsItems = New DataSets.NarrativesDataSet
        ChildOrderFileShortName = "AnnotatedPictures.order"
    End Sub
End Class

''' <summary>
''' Sets no ChildOrderFileShortName, so GetChildOrderFileName throws InvalidOperationException for
''' this parser.
''' </summary>
Public Class NarrativePicturesParser
    Inherits ParserBase
    Public Sub New()
        Me.dsItems = New DataSets.NarrativePicturesDataSet
    End Sub

    ''' <summary>
    ''' Both the FileInfo overload and the single-string overload read the "Libraries" table. The
    ''' two-argument overloads still use the caller's table name.
    ''' </summary>
    Public Overrides Function LoadRows(ByVal DataFile As FileInfo) As System.Data.DataRowCollection
        Return MyBase.LoadRows(DataFile, "Libraries")
    End Function

    Public Overridable Function GetImageFile(ByVal ParentKey As String) As FileInfo
        Return GetImageFile(ParentKey, Objects.AnnotatedPicture.ImageFileType.Composite)
    End Function

    ''' <summary>
    ''' Any image type not listed here falls through to Composite.jpg, the same file the
    ''' one-argument overload asks for. The image file sits in the ParentKey folder next to the
    ''' loaded data file.
    ''' </summary>
    Public Overridable Function GetImageFile(ByVal ParentKey As String, ByVal ImageFileType As Objects.AnnotatedPicture.ImageFileType) As FileInfo
        Dim SubPath As String
        Select Case ImageFileType
            Case Objects.AnnotatedPicture.ImageFileType.Annotated
                SubPath = "\" & "Annotated.mdp"
            Case Objects.AnnotatedPicture.ImageFileType.Original
                SubPath = "\" & "Original.jpg"
            Case Objects.AnnotatedPicture.ImageFileType.Thumbnail
                SubPath = "\" & "Thumbnail.bmp"
            Case Else
                SubPath = "\" & "Composite.jpg"
        End Select
        Return New FileInfo(Path.Combine(Me.DataFile.Directory.FullName, ParentKey & "\" & SubPath))
    End Function

    Private Sub GetChildOrderFile()

    End Sub

End Class
End Namespace
