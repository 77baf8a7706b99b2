' Wraps one row of the affiliations table as an object with a name, an image file and a selected
' flag. The constructor registers the wrapper in the collection's weak-reference set under its
' lowercased name, and AffiliationsCollection.Item checks that set before it builds another
' wrapper. Setters write to the row and then call Save(False). Delete hands the work back to the
' collection.
Option Compare Text

Imports DorraNex.Common.Interfaces

Namespace Objects
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
Public Class Affiliation
    Implements IDataRowItem

    Public ReadOnly ContainingCollection As AffiliationsCollection
    Public ReadOnly DataRow As DataRow

    Public Sub New(ByVal ContainingCollection As AffiliationsCollection, _
                   ByVal ItemDataRow As DataRow)
        Me.ContainingCollection = ContainingCollection
        ' The row must be assigned before the registration below, because the registration key is
        ' read from Name, which reads this row.
        Me.DataRow = ItemDataRow
        'ADDED 7/10/10, to ensure each item is absolutely unique
        ContainingCollection.ItemWeakRefs.HoldReference(Me, Name.ToLower)
    End Sub

    Public Property Name() As String
        Get
            Return DataRow("name")
        End Get
        Set(ByVal Value As String)
            DataRow("name") = Value
            Save(False)
        End Set
    End Property

    Public ReadOnly Property ShortFileName() As String
        Get
            Return DataRow("file_name")
        End Get
    End Property

    Public ReadOnly Property FileName() As String
        Get
            ' Resolves ShortFileName inside the "Affiliations" subfolder of the images directory.
            Return AppInfo.Dirs.ImagesDir("Affiliations\" & ShortFileName, False).FullName
        End Get
    End Property

    Public ReadOnly Property Image() As Drawing.Image
        Get
            ' A Static local in an instance property is kept per instance, so each Affiliation
            ' loads its bitmap on first access and reuses it after that; later changes to the file
            ' on disk are not picked up.
            Static ToReturn As New Drawing.Bitmap(FileName)
            Return ToReturn
        End Get
    End Property


    Public Property Selected() As Boolean
        Get
            Return CBool(DataRow("selected"))
        End Get
        Set(ByVal Value As Boolean)
            DataRow("selected") = Value
            Save(False)
        End Set
    End Property


    Public Overrides Function ToString() As String
        Return Name
    End Function

    Public Sub Delete()
        ' Passes False, so the image file stays on disk and only the row is removed.
        ContainingCollection.Delete(Me, False)
    End Sub

#Region "IDataRowItem"
    ''' <summary>
    ''' Starts False, so each setter saves immediately until a caller turns caching on.
    ''' </summary>
    Private _CacheUpdates As Boolean

    Public Property CacheUpdates() As Boolean Implements IDataRowItem.CacheUpdates
        Get
            Return _CacheUpdates
        End Get
        Set(ByVal Value As Boolean)
            _CacheUpdates = Value
        End Set
    End Property

    Private ReadOnly Property IDataRowItem_DataRow() As DataRow Implements IDataRowItem.DataRow
        Get
            Return DataRow
        End Get
    End Property

    Public Sub Save(Optional ByVal Force As Boolean = True) Implements IDataRowItem.Save
        ' Same rule as AddressableItem.Save: an unforced save is skipped while updates are cached.
        If Not CacheUpdates OrElse Force Then ContainingCollection.Save()
    End Sub
#End Region

End Class
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
End Namespace
