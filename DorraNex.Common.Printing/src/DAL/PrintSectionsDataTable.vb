' Typed DataTable for print sections, keyed by the integer section type, with a lazily built
' shared instance. Its columns are created by field initializers, which run before the constructor
' body, so the constructor can set the primary key on TypeColumn. The GetRowType and
' NewRowFromBuilder overrides make every row it creates a PrintsectionsRow. Two shared delegates
' come from outside: LoaderProc fills MainInstance on first access, and GetDisplayName supplies
' the text rows show as their display name.
Namespace DAL

''' -----------------------------------------------------------------------------
''' Class Name  : DAL.PrintSectionsDataTable
''' 
''' Description : Represents the "PrintSections" table.
''' </summary>
''' <remarks>
''' </remarks>
''' -----------------------------------------------------------------------------
Public Class PrintSectionsDataTable
    Inherits DataTable

#Region " Public Columns "
    Public ReadOnly TypeColumn As DataColumn = Me.Columns.Add("Type", GetType(Integer))
    Public ReadOnly DisplayNameColumn As DataColumn = Me.Columns.Add("DisplayName", GetType(String))
    Public ReadOnly ExpandedColumn As DataColumn = Me.Columns.Add("Expanded", GetType(Boolean))
    Public ReadOnly PrintGroupColumn As DataColumn = Me.Columns.Add("PrintGroup", GetType(Integer))
    Public ReadOnly DescriptionColumn As DataColumn = Me.Columns.Add("Description", GetType(String))
#End Region

#Region " Shared "

#Region " Delegates "
    ''' <summary>
    ''' Receives the new, empty table and adds its rows, for example through AddRow.
    ''' </summary>
    Public Delegate Sub LoaderProcType(ByVal T As PrintSectionsDataTable)
#End Region

#Region " Mock Shared Variables (must be set by an outside source) "
    ''' <summary>
    ''' Must be assigned before MainInstance is first read, or that read throws.
    ''' </summary>
    Public Shared LoaderProc As LoaderProcType

#End Region

#Region " Shared Mock Data Objects (must be set by an outside source) "
    Public Delegate Function fpGetDisplayName(ByVal PrintSectionType As Integer) As String
    ''' <summary>
    ''' Maps a section type to its display text; PrintsectionsRow.DisplayName calls it, so it must
    ''' be assigned before any row's name is read.
    ''' </summary>
    Public Shared GetDisplayName As fpGetDisplayName
#End Region

#Region " Main Instance of the Data Table "
    Private Shared m_Instance As PrintSectionsDataTable
    ''' <summary>
    ''' Built once on first access; if the loader throws, the partly filled table is discarded and
    ''' the exception rethrown, so the next access starts over with a new table.
    ''' </summary>
    Public Shared ReadOnly Property MainInstance() As PrintSectionsDataTable
        Get
            If m_Instance Is Nothing Then
                If LoaderProc Is Nothing Then Throw New Exception("You must initialize the LoaderProc delegate before instantiating this object")
                m_Instance = New PrintSectionsDataTable()
                Try
                    LoaderProc(m_Instance)
                Catch
                    m_Instance = Nothing
                    Throw
                End Try
            End If

            Return m_Instance
        End Get
    End Property
#End Region

#End Region

#Region " Constructor / Destructor "
    Protected Sub New()
        TableName = "PrintSections"
        ' With Type as the key, two rows with the same type can't coexist and Rows.Find looks rows
        ' up by type.
        Me.PrimaryKey = New DataColumn() {Me.TypeColumn}
    End Sub
#End Region

#Region " Overridable "
    Protected Overrides Function GetRowType() As Type
        Return GetType(PrintsectionsRow)
    End Function

    ''' <summary>
    ''' Together with GetRowType this makes MyBase.NewRow return PrintsectionsRow objects, which the
    ''' cast in NewRow relies on.
    ''' </summary>
    Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As DataRow
        Return New PrintsectionsRow(builder)
    End Function
#End Region

#Region " Public Functions "
    ''' <summary>
    ''' Builds the row through NewRow and appends it; a type already in the table makes Rows.Add
    ''' throw here.
    ''' </summary>
    Public Function AddRow(ByVal Type As Integer, ByVal Expanded As Boolean?, ByVal PrintGroup As Integer, ByVal Description As String) As PrintsectionsRow
        Dim R As PrintsectionsRow = NewRow(Type, Expanded, PrintGroup, Description)
        Rows.Add(R)

        Return R
    End Function

    ''' <summary>
    ''' Returns a detached row that joins the table only once added, as AddRow does; a Nothing
    ''' Expanded is stored as DBNull, so the row later reports IsNode as False.
    ''' </summary>
    Public Function NewRow(ByVal Type As Integer, ByVal Expanded As Boolean?, ByVal PrintGroup As Integer, ByVal Description As String) As PrintsectionsRow
        Dim R As PrintsectionsRow = CType(MyBase.NewRow(), PrintsectionsRow)
        With R
            .Type = Type
            .Expanded = Expanded
            .PrintGroup = PrintGroup
            .Description = Description
        End With

        Return R
    End Function
#End Region
End Class

End Namespace
