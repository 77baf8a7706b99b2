Option Compare Text

Imports System, System.IO, System.Threading
Imports BriroZo.Data, BriroZo.Utils.Data, BriroZo.Objects, BriroZo.Utils.IO
Imports DorraNex.Common.Enums
Imports DorraNex.Common.Exceptions, DorraNex.Common

Namespace Objects

    ''' <summary>
    ''' Collection stored as one XML ".order" file in Directory, with one subfolder per item named
    ''' by its key. Option Compare Text makes "=" string tests in this file case-insensitive.
    ''' </summary>
    Public MustInherit Class IVBaseItemsCollection
        Implements System.Collections.IEnumerable

#Region "Abstract Methods:"

        Protected MustOverride Function ItemWorker(ByVal Key As String) As IVBaseItem

        Public MustOverride Function IVTypeName(Optional ByVal Format As IVTypeNameFormatEnum = IVTypeNameFormatEnum.Plural) As String

#End Region 'Abstract Methods

#Region "Constructor(s):"

        Protected Sub New(ByVal CollectionDir As DirectoryInfo, ByVal DataSet As DataSet)

            Me.Directory = CollectionDir

            If Not Me.Directory.Exists Then

                Throw New DirectoryNotFoundException

            End If

            Me.DataSet = DataSet

            ' Applied before the first table is taken and loaded, so the loaded data sees the
            ' extended properties.
            ExtendedPropertiesManager.ApplyToDataSet(DataSet)

            Me.DataTable = DataSet.Tables(0)

            Me.RefreshData()

        End Sub

        Protected Sub New(ByVal Parent As IVBaseItem, ByVal DataSet As DataSet, Optional ByVal SubPath As String = Nothing)

            Me.Parent = Parent

            If SubPath Is Nothing OrElse SubPath.Trim.Length = 0 Then 'Default is the path can = directory

                Me.Directory = Parent.Directory

            Else 'Given a path - use it to specify the collection directory name to use

                ' SubPath is used as a search pattern and the first match is taken. No match
                ' throws IndexOutOfRangeException before the Exists check.
                Me.Directory = Parent.Directory.GetDirectories(SubPath)(0)

            End If

            If Not Me.Directory.Exists Then

                Throw New DirectoryNotFoundException

            End If

            Me.DataSet = DataSet

            ExtendedPropertiesManager.ApplyToDataSet(DataSet)

            Me.DataTable = DataSet.Tables(0)

            Me.RefreshData()

        End Sub

#End Region 'Constructor(s)

#Region "Public Index Properties:"

        Default Public ReadOnly Property Item(ByVal Index As Integer) As IVBaseItem

            Get

                Dim strKey As String = Me.GetKeyFromIndex(Index)

                Return Me.ItemWorker(strKey)

            End Get

        End Property

        Default Public ReadOnly Property Item(ByVal Key As String) As IVBaseItem

            Get

                Return Me.ItemWorker(Key)

            End Get

        End Property

#End Region 'Public Index Properties

#Region "Public Properties:"

        Public ReadOnly DataSet As DataSet

        Public ReadOnly DataTable As DataTable


        Public ReadOnly Directory As DirectoryInfo

        Public ReadOnly Parent As IVBaseItem = Nothing

        Public ReadOnly Property Count()

            Get

                Return Me.DataTable.Rows.Count

            End Get

        End Property

        Public ItemWeakRefs As New WeakRefsCollection

        Public ReadOnly Property ChainType() As ChainTypeEnum

            Get

                ' Worked out once per instance from the folder's path prefix, then cached. A
                ' subclass that sets _ChainType beforehand skips the test.
                If Me._ChainType = ChainTypeEnum.Uninitialized Then

                    Select Case True

                        Case Me.Directory.FullName.StartsWith(AppInfo.Dirs.LibrariesDir.FullName)

                            Me._ChainType = ChainTypeEnum.Library

                        Case Me.Directory.FullName.StartsWith(AppInfo.Dirs.InspectionsDir.FullName)

                            Me._ChainType = ChainTypeEnum.Inspection

                        Case Else

                            Me._ChainType = ChainTypeEnum.Unknown

                    End Select

                End If

                Return Me._ChainType

            End Get

        End Property

        Public ReadOnly Property SupportedAddMode() As Common.Enums.SupportedAddMode 'Default to just simple, children can override

            Get

                Return Me._SupportedAddMode

            End Get

        End Property

        Public ReadOnly Property ExpandedSize() As ExpandedSize

            Get

                ' Mapped once per collection instance. The flag is set before parsing, so a
                ' malformed value throws once and later reads return Nothing. With no
                ' "ExpandedSize" property the result is Nothing.
                Static m_oExpandeSize As ExpandedSize
                Static m_bIsExpandedSizeMapped As Boolean = False

                If Not m_bIsExpandedSizeMapped Then

                    m_bIsExpandedSizeMapped = True

                    If Me.DataTable.ExtendedProperties.ContainsKey("ExpandedSize") Then

                        Dim strSize As String = CStr(Me.DataTable.ExtendedProperties("ExpandedSize"))

                        m_oExpandeSize = New ExpandedSize(strSize)

                    End If

                End If

                Return m_oExpandeSize

            End Get

        End Property

        Public ReadOnly Property DataFile() As System.IO.FileInfo

            Get

                Return Me._DataFile

            End Get

        End Property

#End Region 'Public Properties

#Region "Protected Fields:"

        Protected _ChainType As ChainTypeEnum = ChainTypeEnum.Uninitialized

        Protected _SupportedAddMode As Common.Enums.SupportedAddMode = Common.Enums.SupportedAddMode.Simple

        Private _DataFile As FileInfo

#End Region 'Protected Fields

#Region "Protected Properties:"

        Private ReadOnly Property DataFileName() As String

            Get

                ' The Data type name with spaces removed, plus ".order". For example, "Scale
                ' Items" gives "ScaleItems.order". Cached per instance.
                Static strDataFileName As String = Me.IVTypeName(IVTypeNameFormatEnum.Data).Replace(" ", String.Empty) & ".order"

                Return strDataFileName

            End Get

        End Property

        ''' <summary>
        ''' Subclasses must override this before CopyFromLibrary can run. The value is appended to
        ''' the library folder's path with no separator added, so it must carry its own leading
        ''' separator.
        ''' </summary>
        Protected Overridable ReadOnly Property LibraryOrderFile() As String

            Get

                Throw New Exception("'LibraryOrderFile' property not supported for objects of type " & Me.IVTypeName(IVTypeNameFormatEnum.Plural))

            End Get

        End Property

#End Region 'Protected Properties

#Region "Public Methods:"

        Public Function GetNextAvailKey() As String

            Dim dvKeys As New DataView(Me.DataTable)
            dvKeys.Sort = "Key"

            Dim lngCurID As Int32

            Do
                lngCurID = (lngCurID + 1)
            Loop While Not dvKeys.Find(Format(lngCurID, "000")) = -1

            Return Format(lngCurID, "000")

        End Function

        ''' <summary>
        ''' The key is chosen before the name is validated. The name is checked in AddDataRow, and a
        ''' Position of -1 appends the row.
        ''' </summary>
        Public Overridable Function Add(ByVal ItemName As String, Optional ByVal Position As Integer = -1) As String

            'Get new key value - below will validate the ItemName
            Dim strKey As String = Me.GetNextAvailKey

            'Add computed NewRow.Item("Key") and validated NewRow.Item("Name") for data row to add
            Dim NewRow As DataRow = Me.DataTable.NewRow
            NewRow.Item("Key") = strKey
            NewRow.Item("Name") = ItemName

            Me.AddDataRow(NewRow, Position)

            Return strKey

        End Function

        Public Function Delete(ByVal Index As Integer)

            Dim strKey As String = Me.GetKeyFromIndex(Index)

            Me.Delete(strKey)

        End Function

        Public Function Delete(ByVal Key As String)

            Me.Delete(Me.Item(Key))

        End Function

        Public Function Delete(ByVal ItemToDelete As IVBaseItem)

            With ItemToDelete

                Me.ItemWeakRefs.RemoveReference(.Key)

                .DataRow.Delete()
                ' Deletes the item folder and everything in it. Save then accepts the deletion and
                ' writes the file.
                .Directory.Delete(True)

            End With

            Me.Save()

        End Function

        'Returns the data row
        <Diagnostics.DebuggerHidden()> _
        Friend Function GetItemDataRow(ByVal Key As String) As DataRow

            Dim oDataRow As DataRow = BriroZo.Utils.Data.FindRowByField(Me.DataTable, "Key", Key)

            If oDataRow Is Nothing Then 'Program setup error - should almost never happen

                Throw New Exception(String.Format("There is no {0} with a key of {1}.", Me.IVTypeName(IVTypeNameFormatEnum.Singular), Key))

            End If

            Return oDataRow

        End Function

        Public Function GetChildItemDir(ByVal Key As String) As DirectoryInfo

            Return New DirectoryInfo(System.IO.Path.Combine(Directory.FullName, Key))

        End Function

        'Returns a true or false value to indicate whether a particular key exists in
        'this collection.  Specifically, 'KeyExists()' is used to predict whether or
        'not a specific call to 'Item(<Key>)' will trigger an "ItemNotFoundException"
        'prior to calling 'Item(<Key>)'.
        Public Function KeyExists(ByVal Key As String) As Boolean

            Return Not FindRowIndexByField(Me.DataTable, "Key", Key) = -1

        End Function

        Public Function GetKeyFromIndex(ByVal Index As Integer) As String

            'Try block added in case the collection index passed in is greater
            'than the actual number of rows in the collectin's data table. This
            'happened during a proejct build from a template that did not have
            'any scales, meaning the index was zero. But there were other item
            'collections added to the project based on the template, Put in
            'try to throw generic item not found by key error back then.
            'Otherwise could make an ItemNotFoundException with index instead
            Try

                Return CStr(Me.DataTable.Rows(Index).Item("Key"))

            Catch ex As Exception

                Throw New ItemNotFoundException

            End Try

        End Function

        Public Overridable Function CopyItem(ByVal ItemToCopy As IVBaseItem, Optional ByVal NewItemName As String = Nothing, Optional ByVal NameColumnKey As String = "Name") As IVBaseItem

            'Just point to copyitem that can also be used for sorderitem collections - passes false by default
            Return Me.CopyItem(False, ItemToCopy, NewItemName, NameColumnKey)

        End Function

        Public Overridable Function CopyItem(ByVal PersistKey As Boolean, ByVal ItemToCopy As IVBaseItem, Optional ByVal NewItemName As String = Nothing, Optional ByVal NameColumnKey As String = "Name") As IVBaseItem

            Dim CopyDir As DirectoryInfo
            Dim CopyKey As String
            Dim NewRow As DataRow
            ' Values are captured before any deletion below. If the item being replaced is the
            ' source itself, its deleted row could no longer be read.
            Dim CopyRowValues() As Object = ItemToCopy.DataRow.ItemArray

            Dim renaming As Boolean = Not NewItemName Is Nothing AndAlso NewItemName.Trim.Length > 0

            ' Without a new name, an existing item with the same name is deleted first, together
            ' with its folder, so the copy replaces it. With a new name, uniqueness is not checked
            ' here.
            If Not renaming Then

                'Delete existing item if there is one - duplicate keys would mess the data table up
                Dim index As Integer = Me.FindIndexByName(ItemToCopy.ToString)

                If index > -1 Then

                    If Me(index).Directory.FullName = ItemToCopy.Directory.FullName Then

                        Return ItemToCopy

                    End If

                    Me(index).Delete()

                End If

            End If

            CopyKey = CStr(IIf(PersistKey, ItemToCopy.Key, Me.GetNextAvailKey))
            NewRow = Me.DataTable.NewRow
            ' ItemArray also copies the source's key, which is overwritten next. The source table
            ' must not have more columns than this one, and its columns must be in the same order.
            NewRow.ItemArray = CopyRowValues
            NewRow("Key") = CopyKey

            'NewItemName param passed in only if a rename, so only set name col here if renaming
            If renaming Then

                NewRow(NameColumnKey) = NewItemName

            End If

            Try

                Me.DataTable.Rows.Add(NewRow)

                CopyDir = Me.GetChildItemDir(CopyKey)

                CopyDir.Create()
                CopyFolder(ItemToCopy.Directory, CopyDir, True, True, Nothing, Nothing)

            Catch ex As Exception

                ' Only the new row is pending at this point, because earlier steps ended in Save,
                ' which accepts changes. Finally then rewrites the file from the reverted table.
                Me.DataTable.RejectChanges()

                Throw ex

            Finally

                Me.Save()

            End Try

            Return Me.Item(CopyKey)

        End Function

        Public Overridable Function FindIndexByName(ByVal Name As String) As Integer

            Return FindRowIndexByField(Me.DataTable, "Name", Name)

        End Function

        Public Function FindRowByField(ByVal FieldName As String, ByVal Value As String) As DataRow

            Return BriroZo.Utils.Data.FindRowByField(Me.DataTable, FieldName, Value)

        End Function

        Protected Sub HideColumns(ByVal ParamArray ColsToHide() As DataColumn)

            For Each cCurCol As DataColumn In ColsToHide

                ' Add fails if "Hidden" is already set, so each column can be hidden only once.
                cCurCol.ExtendedProperties.Add("Hidden", True)

            Next

        End Sub

#End Region 'Public Methods

#Region "Protected Methods:"

        Protected Sub AddDataRow(ByVal NewRow As DataRow, Optional ByVal Position As Integer = -1)

            ' Names are checked only when the table has a "Name" column. A duplicate name throws
            ' before anything changes.
            If NewRow.Table.Columns.Contains("Name") Then

                Dim Name As String = CStr(NewRow.Item("Name"))

                If Me.FindIndexByName(Name) <> -1 Then

                    Throw New NameInUseException(Name)

                End If

            End If

            Dim strKey As String = CStr(NewRow.Item("Key"))

            If Position = -1 Then

                Me.DataTable.Rows.Add(NewRow)

            Else

                ' A Position past the end adds the row at the end.
                Me.DataTable.Rows.InsertAt(NewRow, Position)

            End If

            ' The row is saved before the item folder is made.
            Me.Save()

            EnsurePathExists(Directory.FullName & "\" & strKey)

        End Sub

#End Region 'Protected Methods

#Region "Public EXPERIMENTAL Methods:"

        '!!EXPERIMENTAL!!
        Public Overridable Sub RefreshData()

            With Me.DataTable

                ' Clearing first stops ReadXml from adding the file's rows on top of the current
                ' ones. With no file, the table is left empty.
                .Rows.Clear()

                If Me._DataFile Is Nothing Then

                    Me._DataFile = GetFileInDir(Me.Directory, Me.DataFileName, False)

                End If

                Me._DataFile.Refresh()

                If Me.DataFile.Exists Then

                    Dim oReader As New System.Xml.XmlTextReader(Me.DataFile.FullName)
                    ' Stops the reader from fetching external resources referenced by the file.
                    oReader.XmlResolver = Nothing

                    Try

                        Me.DataSet.ReadXml(oReader)

                    Finally

                        oReader.Close()

                    End Try

                End If

                ' Loaded rows become Unchanged, so a later RejectChanges cannot drop them.
                .AcceptChanges()

            End With

        End Sub

        '!!EXPERIMENTAL!!
        Public Overridable Sub Save()

            'All loose files are ROOTNAME.order we only fill this directory with this file during a build it is one single kye dataset
            Static bDataDirExists As Boolean = Me.DataFile.Directory.Exists

            If Not bDataDirExists Then

                EnsurePathExists(Me.DataFile.Directory.FullName)

                bDataDirExists = True

            End If

            With Me.DataSet

                ' After this, RejectChanges can no longer undo anything saved here. Rows marked
                ' deleted are removed before writing.
                .AcceptChanges()
                .WriteXml(Me.DataFile.FullName)

            End With

        End Sub

#End Region

#Region "Copy Internals To LooseReqsDir:"

        Public Sub CopyFromLibrary(ByVal SourceLibrary As IVBaseItem)

            'HOWEVER, call refresh so it is current - if it does not exist at that point it still will not because we just bailed so
            'all we do is a "file exists" -if it does exist then we already have an order file so do not copy it over this one-SAVE TIME
            Me.DataFile.Refresh()

            'KEY FUNCTION - check if it has been created before - if not and a source lib loose file is given - make it and copy it

            If Not Me.DataFile.Exists Then

                If SourceLibrary Is Nothing Then

                    'bail - no library item give
                    Exit Sub

                Else

                    Dim SourceLibraryOrderFile As New FileInfo(SourceLibrary.Directory.FullName & Me.LibraryOrderFile)

                    If Not SourceLibraryOrderFile.Exists Then

                        Exit Sub

                    Else

                        SourceLibraryOrderFile.CopyTo(Me.DataFile.FullName)

                        'Now have the new order file - make subdirs and copy files used
                        Dim SourceFile As FileInfo
                        Dim SourceSubdir As DirectoryInfo
                        Dim NewSubdir As DirectoryInfo

                        ' Copies one level of subfolders only. File copies do not overwrite, so a
                        ' file already in the destination throws.
                        For Each SourceSubdir In SourceLibraryOrderFile.Directory.GetDirectories
                            'first create a new dest subdir

                            NewSubdir = New DirectoryInfo(Me.DataFile.Directory.FullName & "\" & SourceSubdir.Name)
                            NewSubdir.Create()

                            For Each SourceFile In SourceSubdir.GetFiles
                                ' look at all files in the sourceSubdir
                                Dim DestinationFile As FileInfo

                                ' Under Option Compare Text, ".ORDER" and other casings are
                                ' skipped too.
                                If Not SourceFile.Extension = ".order" Then

                                    DestinationFile = New FileInfo(NewSubdir.FullName & "\" & SourceFile.Name)

                                    SourceFile.CopyTo(DestinationFile.FullName) 'copy all but .order files

                                End If

                            Next

                        Next 'loop to get each directory in the sourcedirectory

                        ' Reloads so the table reflects the copied file.
                        Me.RefreshData() 'Repopulate with the data copied over.

                    End If

                End If

            End If 'does force rootname.order file in LooseReqsDir

        End Sub

#End Region 'Copy Internals To LooseReqsDir

#Region "Implements the IEnumerable.GetEnumerator() interface:"

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator

            Return New IVBaseItemsCollectionEnumerator(Me)

        End Function

        Private Class IVBaseItemsCollectionEnumerator
            Implements System.Collections.IEnumerator

            Private m_EnumIndex As Integer
            Private m_IVBaseItemsCollection As IVBaseItemsCollection

            Public Sub New(ByVal IVBaseITemsCollection As IVBaseITemsCollection)
                MyBase.New()
                Me.m_IVBaseItemsCollection = IVBaseITemsCollection
                Me.Reset()
            End Sub

            'Implements the IEnumerator.Current interface method.
            Public ReadOnly Property Current() As Object Implements System.Collections.IEnumerator.Current
                Get
                    Return Me.m_IVBaseItemsCollection.Item(Me.m_EnumIndex)
                End Get
            End Property

            'Implements the IEnumerator.MoveNext() interface method.
            'If there is more to enumerate, MoveNext() moves the
            'enumerator to the next and returns True. If there
            'are no more enumerable elements, MoveNext() returns
            'False.
            Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
                Me.m_EnumIndex += 1
                Return Me.m_EnumIndex < Me.m_IVBaseItemsCollection.Count
            End Function

            'Implements the IEnumerator.Reset() interface method.
            Public Sub Reset() Implements System.Collections.IEnumerator.Reset
                Me.m_EnumIndex = -1
            End Sub
        End Class

#End Region

    End Class

End Namespace
