' Single shared instance that loads the affiliations table from a schema file plus an XML data
' file in the settings directory, and hands out Affiliation wrappers. Lookup by index goes through
' the default view sorted by name, then continues as a lookup by name. That path reuses a live
' wrapper from the weak-reference set, or else finds the row by primary key and builds a new one.
' Each Add and Delete writes the whole data set back to the data file through Save, and
' enumeration walks the sorted view by index.
Option Compare Text

Imports System.IO
Imports BriroZo.Objects
Imports DorraNex.Common.Exceptions

Namespace Objects
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
Public Class AffiliationsCollection
    Implements System.Collections.IEnumerable

#Region "Constructors"
    ''' <summary>
    ''' Keyed by lowercased name, and Friend so that the Affiliation constructor can register itself
    ''' here.
    ''' </summary>
    Friend ReadOnly ItemWeakRefs As New WeakRefsCollection

    Private ReadOnly SchemaFile As FileInfo = AppInfo.Dirs.SchemasDir("Affiliations.schema", True)
    ''' <summary>
    ''' Not ReadOnly, because Reload can replace it with a fresh FileInfo.
    ''' </summary>
    Private _DataFile As FileInfo = AppInfo.Dirs.SettingsDir("Affiliations.order", False)
    Private _DataSet As New DataSet
    Public ReadOnly DataTable As DataTable

    ''' <summary>
    ''' The Static local inside a Shared function gives one instance per process, built on the first
    ''' call.
    ''' </summary>
    Public Shared Function GetInstance() As AffiliationsCollection
        Static Instance As New AffiliationsCollection
        Return Instance
    End Function

    Private Sub New()
        With _DataSet
            ' The schema is read before any data so that the first table exists with its columns
            ' and key when it is captured below and when Reload fills it.
            .ReadXmlSchema(SchemaFile.FullName)

            DataTable = .Tables(0)
            ' This sort sets the order that Item(Int32) and the enumerator follow.
            DataTable.DefaultView.Sort = "[Name] Asc"
            Reload()
        End With
    End Sub
#End Region

#Region "Local Variables"
    Public Sub [Save]()
        ' This Static is kept per instance and actually tracks the directory: it is checked on the
        ' first call and then set True, so later calls skip the check.
        Static FileExists As Boolean = _DataFile.Directory.Exists

        '1st, make sure the specified folder exists...
        If Not FileExists Then
            BriroZo.Utils.IO.EnsurePathExists(_DataFile.Directory.FullName)
            FileExists = True
        End If

        ' AcceptChanges first removes rows marked deleted and clears row states, so the XML
        ' written next holds only the current rows.
        With _DataSet
            'Accept Changes
            .AcceptChanges()

            'Save the dataSet's xml
            .WriteXml(_DataFile.FullName)
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Rows already loaded are cleared first, so a missing data file leaves the table empty. When
    ''' the cached FileInfo reports no file, a fresh FileInfo replaces _DataFile so that later calls
    ''' check the disk again.
    ''' </summary>
    Public Sub Reload()
        'Clear any existing data
        _DataSet.Clear()

        Dim TargetFile As FileInfo = _DataFile

        'Get the filename again, in case it changed
        If Not TargetFile.Exists Then _DataFile = New FileInfo(TargetFile.FullName)

        'load data if it exists...
        If TargetFile.Exists Then _DataSet.ReadXml(TargetFile.FullName)
    End Sub

    ''' <summary>
    ''' Rows.Find(Name) in Item shows that name is the table's primary key, so adding a name that
    ''' already exists makes Rows.Add raise a constraint error, and that error is rethrown. On
    ''' success the file is saved and the wrapper comes from Item, which creates and registers it.
    ''' </summary>
    Public Function Add(ByVal Name As String, _
                        Optional ByVal FileName As String = Nothing, _
                        Optional ByVal Selected As Boolean = False) As Affiliation

        Dim NewRow As DataRow = DataTable.NewRow
        NewRow("name") = Name
        NewRow("file_name") = FileName
        NewRow("Selected") = Selected
        'Add the row
        Try
            DataTable.Rows.Add(NewRow)
        Catch ex As Exception
            Throw ex
        End Try

        'save our changes...
        [Save]()
        Return Item(Name)
    End Function

    ''' <summary>
    ''' The weak reference is dropped using the name before the row is deleted, because a deleted
    ''' row's values can no longer be read. Save then commits the deletion to the file.
    ''' </summary>
    Public Sub Delete(ByVal ItemToDelete As Affiliation, Optional ByVal DeleteImage As Boolean = False)
        'Remove any references...
        ItemWeakRefs.RemoveReference(ItemToDelete.Name.ToLower)

        'delete file if flag set
        If DeleteImage Then AppInfo.Dirs.ImagesDir("Affiliations\" & ItemToDelete.ShortFileName, True).Delete()

        'Delete the item from the source
        ItemToDelete.DataRow.Delete()

        'save our changes...
        [Save]()
    End Sub


#Region "Properties"
    Default Public ReadOnly Property Item(ByVal Index As Int32) As Affiliation
        Get
            ' Index counts positions in the name-sorted view, not in table order: with rows "Beta"
            ' and "Alpha", Item(0) returns Alpha.
            Dim Name As String = DataTable.DefaultView(Index).Row("name")
            Return Item(Name)
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Name As String) As Affiliation
        Get
            ' The lowercased key matches the key that the Affiliation constructor registers, so a
            ' live wrapper is returned and not duplicated.
            Dim ToReturn As Affiliation = DirectCast(ItemWeakRefs.GetExistingReference(Name.ToLower), Affiliation)
            If ToReturn Is Nothing Then
                Dim Target As DataRow = DataTable.Rows.Find(Name)
                ' A name with no row raises ItemNotFoundException; Nothing is never returned.
                If Target Is Nothing Then Throw New ItemNotFoundException
                ' The new wrapper registers itself in ItemWeakRefs from its constructor.
                ToReturn = New Affiliation(Me, Target)
            End If
            Return ToReturn
        End Get
    End Property

    Public ReadOnly Property Count() As Int32
        Get
            Return DataTable.Rows.Count
        End Get
    End Property

#End Region

#Region "Needed Enumerator stuff..."
    Public Function GetEnumerator() As System.Collections.IEnumerator _
    Implements System.Collections.IEnumerable.GetEnumerator
        Return New AffiliationsCollectionEnumerator(Me)
    End Function

    ''' <summary>
    ''' Reads items through the collection's indexer on each Current, so items come in sorted order
    ''' and live wrappers are reused.
    ''' </summary>
    Private Class AffiliationsCollectionEnumerator
        Implements System.Collections.IEnumerator

        Private m_EnumIndex As Int32
        Private AffiliationsCollection As AffiliationsCollection

        Public Sub New(ByVal AffiliationsCollection As AffiliationsCollection)
            Me.AffiliationsCollection = AffiliationsCollection
            Reset()
        End Sub

        Public ReadOnly Property Current() As Object _
        Implements System.Collections.IEnumerator.Current
            Get
                Return AffiliationsCollection.Item(m_EnumIndex)
            End Get
        End Property

        Public Function MoveNext() As Boolean _
        Implements System.Collections.IEnumerator.MoveNext
            m_EnumIndex += 1
            ' The index starts at -1, so with Count = 2 the calls yield 0 and 1, and the third
            ' call returns False.
            Return m_EnumIndex < AffiliationsCollection.Count
        End Function

        Public Sub Reset() _
        Implements System.Collections.IEnumerator.Reset
            m_EnumIndex = -1
        End Sub
    End Class
#End Region
End Class
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
End Namespace
