' Loads print formats from the system settings XML and merges the user's XML over it when that
' file exists. PrintFormats then creates one PrintFormatGroup per group row. Each group creates
' one PrintFormatObject per child row found through the PrintFormatGroups_to_PrintFormatObjects
' relation. PrintFormatObject reads and writes its DataRow directly and caches the font and both
' colours, so edits land in the shared dataset.
Imports System.IO
Imports DorraNex.Common.Globals
Imports DorraNex.Common.Settings
Imports DorraNex.Commercial.Printing.DataSets
Imports BriroZo.Win32API

Namespace Objects
  Public Class PrintFormats
    Private SystemFormatsFile As FileInfo
    Private UserFormatsFile As FileInfo
    Private dsPrintFormats As New PrintFormatsDataSet
    Public ReadOnly PrintFormatGroups As New Collection
    Public Sub New()
      With AppInfo().Dirs
        SystemFormatsFile = .SettingsDir("PrintFormats_System.xml", True)
        UserFormatsFile = .SettingsDir("PrintFormats_User.xml", False)
      End With
      dsPrintFormats.ReadXml(SystemFormatsFile.FullName)
      If UserFormatsFile.Exists Then
        Dim dsTemp As New PrintFormatsDataSet
        dsTemp.ReadXml(UserFormatsFile.FullName)
        ' DataSet.Merge copies the user file's values over rows that match on primary key and adds
        ' the rest, so a user format replaces the system format with the same key.
        dsPrintFormats.Merge(dsTemp)
        dsTemp.Dispose()
      End If
      Dim Group As PrintFormatsDataSet.PrintFormatGroupsRow
      For Each Group In dsPrintFormats.PrintFormatGroups
        PrintFormatGroups.Add(New PrintFormatGroup(Group))
      Next
    End Sub
  End Class

  Public Class PrintFormatObject
    <Flags()> _
    Public Enum PrintFormatMaskEnum As Integer
      ''' <summary>
      ''' &amp;HFFFFFFFF is -1 as an Integer, so All has every bit set and HasFormat(All) is true
      ''' for any non-zero FormatMask.
      ''' </summary>
      All = &HFFFFFFFF
      FontMask = 1
      AlignmentMask = 2
      ColorMask = 4
      PaddingMask = 8
      VisibleMask = 16
      TextMask = 32
    End Enum
    Public Enum AlignmentEnum
      Left = 0
      Center = 1
      Right = 2
      Justify = 3
    End Enum
    Private _Font As Font = Nothing
    Private _ForeColor As Color
    Private _BackColor As Color
    Public ReadOnly Row As PrintFormatsDataSet.PrintFormatObjectsRow
    Public Sub New(ByVal Row As PrintFormatsDataSet.PrintFormatObjectsRow)
      Me.Row = Row
      ' Colours are stored as hex ARGB text. HexNumber parsing accepts the high bit, so "FF0000FF"
      ' gives -16776961, which is opaque blue. The setters write back with Hex, which turns
      ' -16776961 into "FF0000FF" again.
      Me._ForeColor = Color.FromArgb(Int32.Parse(Row.ForeColor, Globalization.NumberStyles.HexNumber))
      Me._BackColor = Color.FromArgb(Int32.Parse(Row.BackColor, Globalization.NumberStyles.HexNumber))
    End Sub
    Public Property Font() As Font
      Get
        ' The font is built from the row on first read and then cached. The setter replaces the
        ' cache and writes the name, the size in points and the style back to the row.
        If (Me._Font Is Nothing) Then
          With Me.Row
            Me._Font = New Font(.FontName, .FontSize, .FontStyle, GraphicsUnit.Point)
          End With
        End If
        Return Me._Font
      End Get
      Set(ByVal value As Font)
        ' Returning early leaves the row untouched when an equal font is assigned.
        If (value.Equals(Me._Font)) Then Exit Property
        Me._Font = value
        With Me.Row
          .FontName = Me._Font.FontFamily.Name
          .FontSize = Me._Font.SizeInPoints
          .FontStyle = Me._Font.Style
        End With
      End Set
    End Property
    Public Property ForeColor() As Color
      Get
        Return Me._ForeColor
      End Get
      Set(ByVal value As Color)
        ' Only a changed colour is rewritten into the row as hex text.
        If (Me._ForeColor.Equals(value)) Then Exit Property
        Me._ForeColor = value
        Me.Row.ForeColor = Hex(Me._ForeColor.ToArgb())
      End Set
    End Property
    Public Property BackColor() As Color
      Get
        Return Me._BackColor
      End Get
      Set(ByVal value As Color)
        If (Me._BackColor.Equals(value)) Then Exit Property
        Me._BackColor = value
        Me.Row.BackColor = Hex(Me._BackColor.ToArgb())
      End Set
    End Property
    Public Function HasFormat(ByVal Mask As PrintFormatMaskEnum) As Boolean
      ' This is a bitwise test against the row's mask. With FormatMask 5 (Font and Color),
      ' HasFormat(ColorMask) gives 5 And 4 = 4, which is true. HasFormat(AlignmentMask) gives 5
      ' And 2 = 0, which is false.
      Return ((Me.Row.FormatMask And Mask) <> CType(0, PrintFormatMaskEnum))
    End Function
    Public Property DisplayName() As String
      Get
        Return Me.Row.DisplayName
      End Get
      Set(ByVal value As String)
        Me.Row.DisplayName = value
      End Set
    End Property
    Public Property Visible() As Boolean
      Get
        Return Me.Row.Visible
      End Get
      Set(ByVal value As Boolean)
        Me.Row.Visible = value
      End Set
    End Property
    Public Overrides Function ToString() As String
      Return DisplayName
    End Function
    Public ReadOnly Property DebugString() As String
      Get
        With Me.Row
          ' {0} is vbCrLf, so each field goes on its own line. Alignment is shown by its
          ' AlignmentEnum name rather than its number.
          Return String.Format("Group: {1}{0}Name: {2}{0}DisplayName: {3}{0}FormatMask: {4}{0}FontName: {5}{0}FontSize: {6}{0}FontStyle: {7}{0}ForeColor: {8}{0}BackColor: {9}{0}PaddingBefore: {10}{0}PaddingAfter: {11}{0}Alignment: {12}{0}Visible: {13}{0}Text: {14}{0}Notes: {15}", vbCrLf, _
                               .PrintFormatGroup, .Name, .DisplayName, .FormatMask, .FontName, .FontSize, .FontStyle, .ForeColor, .BackColor, .PaddingBefore, .PaddingAfter, [Enum].GetName(GetType(AlignmentEnum), .Alignment), .Visible, .[_Text], .Notes)
        End With
      End Get
    End Property
  End Class
  Public Class PrintFormatGroup
    Public ReadOnly Row As PrintFormatsDataSet.PrintFormatGroupsRow
    Public ReadOnly PrintFormatObjects As New Collection
    Public Sub New(ByVal Row As PrintFormatsDataSet.PrintFormatGroupsRow)
      Me.Row = Row
      ' The relation name must match one defined in PrintFormatsDataSet, or GetChildRows throws
      ' ArgumentException.
      For Each ChildRow As PrintFormatsDataSet.PrintFormatObjectsRow In Row.GetChildRows("PrintFormatGroups_to_PrintFormatObjects")
        PrintFormatObjects.Add(New PrintFormatObject(ChildRow))
      Next
    End Sub
    Public Overrides Function ToString() As String
      Return Me.Row.DisplayName
    End Function
  End Class

End Namespace
