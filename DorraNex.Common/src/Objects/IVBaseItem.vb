' Abstract base for an item backed by one row of its owning collection's data table and by a
' folder named after its key inside the collection's folder. The constructor looks up the row,
' creates the folder and registers a weak reference with the collection, so an item can only be
' built for a key that already has a row. Edits go into that row and are persisted by saving the
' whole collection. Delete is handed to the collection, which drops the weak reference, the row
' and the folder. Subclasses supply the hierarchy level and may change the rename, edit and delete
' modes.
Imports System.IO, System.Reflection, BriroZo.Data
Imports DorraNex.Common.Enums, DorraNex.Common.Interfaces, DorraNex.Common.Exceptions

Namespace Objects

    Public MustInherit Class IVBaseItem
        Implements DorraNex.Common.Interfaces.IDataRowItem

#Region "Constructor(s):"

        ''' <summary>
        ''' The folder path is the collection folder combined with the key, so key "003" maps to a
        ''' subfolder named 003.
        ''' </summary>
        <Diagnostics.DebuggerHidden()> _
        Protected Sub New(ByVal ContainingCollection As IVBaseItemsCollection, ByVal Key As String)

            MyBase.New()

            Me.ContainingCollection = ContainingCollection
            Me.Key = Key

            ' A key with no row throws here, before a folder is made or a weak reference held.
            Me.DataRow = ContainingCollection.GetItemDataRow(Key)

            Me.Directory = ContainingCollection.GetChildItemDir(Key)

            ' Creating a folder that already exists does nothing, so rebuilding an item for a key
            ' already on disk keeps its files.
            Me.Directory.Create()

            'Hold a weakref to this class back in the collection object
            Me.ContainingCollection.ItemWeakRefs.HoldReference(Me, Key)

        End Sub

#End Region 'Constructor(s)

#Region "Public Fields:"

        Public ReadOnly ContainingCollection As IVBaseItemsCollection

        Public ReadOnly Key As String

        ''' <summary>
        ''' Name and ReadOnly read their columns from this row, and the Name setter writes into it.
        ''' </summary>
        Public ReadOnly DataRow As DataRow

        Public ReadOnly Directory As DirectoryInfo

        Public MustOverride ReadOnly Property HeirarchyLevel() As [Enum]

        ''' <summary>
        ''' When True, Save calls without Force do nothing, so a caller can batch several edits and
        ''' then call Save(True).
        ''' </summary>
        Protected _CacheUpdates As Boolean

        ''' <summary>
        ''' Stays Uninitialized until ChainType first reads it; the result is then kept for the
        ''' item's lifetime.
        ''' </summary>
        Protected _ChainType As Enums.ChainTypeEnum = Enums.ChainTypeEnum.Uninitialized

        ''' <summary>
        ''' These three modes are defaults that subclasses may overwrite; the public Supported*Mode
        ''' properties only report them.
        ''' </summary>
        Protected _SupportedRenameMode As Enums.SupportedRenameMode = Enums.SupportedRenameMode.Simple

        Protected _SupportedEditMode As Enums.SupportedEditMode = Enums.SupportedEditMode.UseRename

        Protected _SupportedDeleteMode As Enums.SupportedDeleteMode = Enums.SupportedDeleteMode.Simple

#End Region 'Public Fields

#Region "Public Properties:"

        Public Property CacheUpdates() As Boolean Implements IDataRowItem.CacheUpdates

            Get

                Return Me._CacheUpdates

            End Get
            Set(ByVal Value As Boolean)

                Me._CacheUpdates = Value

            End Set

        End Property

#End Region 'Public Properties

#Region "Interface Implementations:"

        Private ReadOnly Property IDataRowItem_DataRow() As System.Data.DataRow Implements IDataRowItem.DataRow

            Get

                Return Me.DataRow

            End Get

        End Property

        Public Sub IDataRowItem_Save(Optional ByVal Force As Boolean = True) Implements IDataRowItem.Save

            Me.Save(Force)

        End Sub

#End Region 'Interface Implementations

#Region "Public Properties:"

        Public ReadOnly Property SupportedRenameMode() As Enums.SupportedRenameMode

            Get

                Return Me._SupportedRenameMode

            End Get

        End Property

        Public ReadOnly Property SupportedEditMode() As Enums.SupportedEditMode

            Get

                Return Me._SupportedEditMode

            End Get

        End Property

        Public ReadOnly Property SupportedDeleteMode() As Enums.SupportedDeleteMode

            Get

                Return Me._SupportedDeleteMode

            End Get

        End Property

        Public Overridable Property Name() As String

            Get

                ' Concatenating with an empty string turns a DBNull value into "" before CStr, so
                ' an unset name reads as empty instead of throwing.
                Return CStr(Me.DataRow("Name") & "")

            End Get
            Set(ByVal Value As String)

                Me.DataRow("Name") = Value
                ' Saves with Force False, so while CacheUpdates is True the new name is not
                ' written until a forced save.
                Me.Save(False)

            End Set

        End Property

        Public ReadOnly Property Parent() As IVBaseItem

            Get

                Return Me.ParentWorker

            End Get

        End Property

        Public ReadOnly Property ChainType() As Enums.ChainTypeEnum

            Get

                If Me._ChainType = Enums.ChainTypeEnum.Uninitialized Then

                    ' The first matching prefix wins: a folder under the libraries folder is
                    ' Library, one under the inspections folder is Inspection, and any other
                    ' folder is Unknown.
                    Select Case True

                        Case Me.Directory.FullName.StartsWith(AppInfo.Dirs.LibrariesDir.FullName)

                            Me._ChainType = Enums.ChainTypeEnum.Library

                        Case Me.Directory.FullName.StartsWith(AppInfo.Dirs.InspectionsDir.FullName)

                            Me._ChainType = Enums.ChainTypeEnum.Inspection

                        Case Else

                            Me._ChainType = Enums.ChainTypeEnum.Unknown

                    End Select

                End If

                Return Me._ChainType

            End Get

        End Property

        Public ReadOnly Property [ReadOnly]() As Boolean

            Get

                Try

                    ' Any failure here, such as a missing read_only column or a DBNull value, is
                    ' caught and reported as False.
                    Return CBool(Me.DataRow("read_only"))

                Catch ex As Exception

                    Return False

                End Try

            End Get

        End Property

#End Region 'Public Properties

#Region "Public Methods:"

        Public Overridable Sub Save(Optional ByVal Force As Boolean = True)

            ' Skips only when caching is on and Force is False. Force True always saves, and with
            ' caching off every call saves.
            If Not Me._CacheUpdates Or Force Then

                ' Writes the collection's whole data set, not just this row.
                Me.ContainingCollection.Save()

            End If

        End Sub

        Public Sub Delete()

            'Pass the delete request back to the collection object because of the
            'existing bug in the .NET framework' DataRow.Delete() method.  It is
            'known to exibit undictable behavior when called from child classes,
            'but works properly when called from the parent class.

            Me.ContainingCollection.Delete(Me)

        End Sub

        Protected Sub ThrowReadOnlyException()

            ' The message uses the ownership form of the type name from the collection's
            ' IVTypeName.
            Throw New System.Data.ReadOnlyException("This " & Me.IVTypeName(IVTypeNameFormatEnum.Ownership) & " properties are marked as read-only.")

        End Sub

        Public Overridable Sub Initialize()

            'Do nothing here - implemented sub is for child classes.

        End Sub

        Public Function IVTypeName(Optional ByVal Format As IVTypeNameFormatEnum = IVTypeNameFormatEnum.Singular) As String

            ' The type name comes from the collection, so every item in one collection reports the
            ' same name.
            Return Me.ContainingCollection.IVTypeName(Format)

        End Function

        Public Function GetMatchingLibraryItem() As IVBaseItem

        End Function

#End Region 'Public Methods

#Region "Protected Methods:"

        Protected Function ParentWorker() As IVBaseItem

            'If the parent is nothing for IVBaseItemCollection, then this has no parent
            Return Me.ContainingCollection.Parent

        End Function

        Protected Overridable ReadOnly Property LibraryPath() As String

            Get

                ' Subclasses that have a library path override this; the base property always
                ' throws.
                Throw New Exception("'LibraryPath' property not supported for objects of type " & Me.IVTypeName(IVTypeNameFormatEnum.Singular))

            End Get

        End Property

#End Region 'Protected Methods

#Region "Overridings:"

        Public Overrides Function ToString() As String

            ' Items print as their Name. IVBaseItemsCollection.CopyItem relies on this text to
            ' find an existing item with the same name.
            Return Me.Name

        End Function

#End Region 'Overridings

    End Class


End Namespace 'DorraNex.Common.Objects
