Imports DD = DataDynamics
Imports DD_AR = DataDynamics.ActiveReports
Imports DD_ARDoc = DataDynamics.ActiveReports.Document
Imports ADS = BriroZo.ActiveReports.DataSets

Public Class TOCItems
    Inherits ADS.TOCItemsDataSet.TOCItemsDataTable

    Public Sub New()
        MyBase.New()
        ' Sort by page, then by offset within the page, then by indent, so a parent at the same
        ' spot comes before its child.
        Me.DefaultView.Sort = "[PageNumber]  ASC, [PageOffset]  ASC, [IndentLevel] ASC"

    End Sub

    Public Sub AddDocumentBookmarks(ByVal Document As DD_ARDoc.Document)
        Me.AddDocumentBookmarks(Document, 0)
    End Sub

    Public Sub AddDocumentBookmarks(ByVal Document As DD_ARDoc.Document, ByVal PageNumberOffset As Integer)
        Dim Bookmark As DD_ARDoc.Bookmark
        Dim Lineage() As String
        Dim IndentLevel As Integer
        Dim BookmarkLabel As String

        For Each Bookmark In Document.Bookmarks

            With Bookmark
                ' NOTE: 
                '   Bookmark.Label holds the full path of a nested bookmark,
                '   its levels separated by "\".
                '   So, if there were a bookmark called "Sub-Bookmark", within
                '   a top bookmark, then:
                '
                '   Bookmark.Label = "[TopLabel]\Sub-Bookmark"
                '
                '   The number of "\" separators gives the indent level, and
                '   all characters after the last "\" are the last label
                '
                Lineage = .Label.Trim.Split("\"c)
                ' For "A\B\C" the split gives three parts, so IndentLevel is 2 and BookmarkLabel
                ' is "C". A label with no "\" gets level 0.
                IndentLevel = Lineage.Length - 1
                BookmarkLabel = Lineage(Lineage.Length - 1)

                ' The page number is shifted by PageNumberOffset. For example, page 3 with an
                ' offset of 2 is stored as 5.
                Me.AddTOCItemsRow(.PageNumber + PageNumberOffset, .Offset, .Label.Trim(), IndentLevel, BookmarkLabel.Trim())

            End With

        Next

    End Sub

    ''' <summary>Adds a top-level entry with its label as its text.</summary>
    Public Sub SetTOCItemsRow(ByVal PageNumber As Integer, ByVal PageOffset As Single, ByVal Label As String)
        Me.AddTOCItemsRow(PageNumber, PageOffset, Label, 0, Label)
    End Sub

End Class

  
