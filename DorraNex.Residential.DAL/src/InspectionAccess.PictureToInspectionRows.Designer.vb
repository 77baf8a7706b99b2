Option Explicit On
Option Strict On

Imports System
Imports System.Data


Partial Public Class InspectionAccess
    Inherits DataSet

    Partial Public Class InspectionNarrativePicturesRow
        Inherits DataRow


        Public Property AnnotationData() As Byte()
            Get
                Try
                    Return CType(Me(Me.tableInspectionNarrativePictures.AnnotationDataColumn), Byte())
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'AnnotationData' in table 'InspectionNarrativePictures' is DBNull.", e)
                End Try
            End Get
            Set(Value As Byte())
                Me(Me.tableInspectionNarrativePictures.AnnotationDataColumn) = Value
            End Set
        End Property

        Public Property CompositeImageData() As Byte()
            Get
                Try
                    Return CType(Me(Me.tableInspectionNarrativePictures.CompositeImageDataColumn), Byte())
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'CompositeImageData' in table 'InspectionNarrativePictures' is DBNull.", e)
                End Try
            End Get
            Set(Value As Byte())
                Me(Me.tableInspectionNarrativePictures.CompositeImageDataColumn) = Value
            End Set
        End Property

        Public Property CompositeThumbnailData() As Byte()
            Get
                Return CType(Me(Me.tableInspectionNarrativePictures.CompositeThumbnailDataColumn), Byte())
            End Get
            Set(Value As Byte())
                Me(Me.tableInspectionNarrativePictures.CompositeThumbnailDataColumn) = Value
            End Set
        End Property

        Public Property SyncLibrary() As Boolean
            Get
                Return CType(Me(Me.tableInspectionNarrativePictures.SyncLibraryColumn), Boolean)
            End Get
            Set(Value As Boolean)
                Me(Me.tableInspectionNarrativePictures.SyncLibraryColumn) = Value
            End Set
        End Property

        Public Property VirtualColumnsXML() As String
            Get
                Try
                    Return CType(Me(Me.tableInspectionNarrativePictures.VirtualColumnsXMLColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'VirtualColumnsXML' in table 'InspectionNarrativePictures' is DBNull.", e)
                End Try
            End Get
            Set(Value As String)
                Me(Me.tableInspectionNarrativePictures.VirtualColumnsXMLColumn) = Value
            End Set
        End Property

        Public Property PlacementType() As Integer
            Get
                Try
                    Return CType(Me(Me.tableInspectionNarrativePictures.PlacementTypeColumn), Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'PlacementType' in table 'InspectionNarrativePictures' is DBNull.", e)
                End Try
            End Get
            Set(Value As Integer)
                Me(Me.tableInspectionNarrativePictures.PlacementTypeColumn) = Value
            End Set
        End Property

        Public Function IsLibraryItem_IDNull() As Boolean
            Return Me.IsNull(Me.tableInspectionNarrativePictures.LibraryItem_IDColumn)
        End Function

        Public Sub SetLibraryItem_IDNull()
            Me(Me.tableInspectionNarrativePictures.LibraryItem_IDColumn) = Convert.DBNull
        End Sub

        Public Function IsAnnotationDataNull() As Boolean
            Return Me.IsNull(Me.tableInspectionNarrativePictures.AnnotationDataColumn)
        End Function

        Public Sub SetAnnotationDataNull()
            Me(Me.tableInspectionNarrativePictures.AnnotationDataColumn) = Convert.DBNull
        End Sub

        Public Function IsCompositeImageDataNull() As Boolean
            Return Me.IsNull(Me.tableInspectionNarrativePictures.CompositeImageDataColumn)
        End Function

        Public Sub SetCompositeImageDataNull()
            Me(Me.tableInspectionNarrativePictures.CompositeImageDataColumn) = Convert.DBNull
        End Sub

        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableInspectionNarrativePictures.VirtualColumnsXMLColumn)
        End Function

        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableInspectionNarrativePictures.VirtualColumnsXMLColumn) = Convert.DBNull
        End Sub

        Public Function IsPlacementTypeNull() As Boolean
            Return Me.IsNull(Me.tableInspectionNarrativePictures.PlacementTypeColumn)
        End Function

        Public Sub SetPlacementTypeNull()
            Me(Me.tableInspectionNarrativePictures.PlacementTypeColumn) = Convert.DBNull
        End Sub

        Public Overrides Function ToString() As String
            Return Caption
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class InspectionNarrativePictureThumbnailsRow
        Inherits DataRow

        Private tableInspectionNarrativePictureThumbnails As InspectionNarrativePictureThumbnailsDataTable

        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableInspectionNarrativePictureThumbnails = CType(Me.Table, InspectionNarrativePictureThumbnailsDataTable)
        End Sub

        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionNarrativePictureThumbnails.IDColumn), Integer)
            End Get
            Set(Value As Integer)
                Me(Me.tableInspectionNarrativePictureThumbnails.IDColumn) = Value
            End Set
        End Property

        Public Property LibraryItem_ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableInspectionNarrativePictureThumbnails.LibraryItem_IDColumn), Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'LibraryItem_ID' in table 'InspectionNarrativePictureThumbnails"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set(Value As Integer)
                Me(Me.tableInspectionNarrativePictureThumbnails.LibraryItem_IDColumn) = Value
            End Set
        End Property

        Public Property Parent_ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionNarrativePictureThumbnails.Parent_IDColumn), Integer)
            End Get
            Set(Value As Integer)
                Me(Me.tableInspectionNarrativePictureThumbnails.Parent_IDColumn) = Value
            End Set
        End Property

        Public Property Caption() As String
            Get
                Return CType(Me(Me.tableInspectionNarrativePictureThumbnails.CaptionColumn), String)
            End Get
            Set(Value As String)
                Me(Me.tableInspectionNarrativePictureThumbnails.CaptionColumn) = Value
            End Set
        End Property

        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableInspectionNarrativePictureThumbnails.SortColumn), Integer)
            End Get
            Set(Value As Integer)
                Me(Me.tableInspectionNarrativePictureThumbnails.SortColumn) = Value
            End Set
        End Property

        Public Property CompositeThumbnailData() As Byte()
            Get
                Return CType(Me(Me.tableInspectionNarrativePictureThumbnails.CompositeThumbnailDataColumn), Byte())
            End Get
            Set(Value As Byte())
                Me(Me.tableInspectionNarrativePictureThumbnails.CompositeThumbnailDataColumn) = Value
            End Set
        End Property

        Public Property PlacementType() As Integer
            Get
                Try
                    Return CType(Me(Me.tableInspectionNarrativePictureThumbnails.PlacementTypeColumn), Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'PlacementType' in table 'InspectionNarrativePictureThumbnails' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set(Value As Integer)
                Me(Me.tableInspectionNarrativePictureThumbnails.PlacementTypeColumn) = Value
            End Set
        End Property

        Public Property VirtualColumnsXML() As String
            Get
                Try
                    Return CType(Me(Me.tableInspectionNarrativePictureThumbnails.VirtualColumnsXMLColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'VirtualColumnsXML' in table 'InspectionNarrativePictureThumbna"& _ 
                            "ils' is DBNull.", e)
                End Try
            End Get
            Set(Value As String)
                Me(Me.tableInspectionNarrativePictureThumbnails.VirtualColumnsXMLColumn) = Value
            End Set
        End Property

        Public Function IsLibraryItem_IDNull() As Boolean
            Return Me.IsNull(Me.tableInspectionNarrativePictureThumbnails.LibraryItem_IDColumn)
        End Function

        Public Sub SetLibraryItem_IDNull()
            Me(Me.tableInspectionNarrativePictureThumbnails.LibraryItem_IDColumn) = Convert.DBNull
        End Sub

        Public Function IsPlacementTypeNull() As Boolean
            Return Me.IsNull(Me.tableInspectionNarrativePictureThumbnails.PlacementTypeColumn)
        End Function

        Public Sub SetPlacementTypeNull()
            Me(Me.tableInspectionNarrativePictureThumbnails.PlacementTypeColumn) = Convert.DBNull
        End Sub

        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableInspectionNarrativePictureThumbnails.VirtualColumnsXMLColumn)
        End Function

        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableInspectionNarrativePictureThumbnails.VirtualColumnsXMLColumn) = Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <CLSCompliant(True)> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class InspectionsRow
        Inherits DataRow
        Implements DorraNex.Common.Interfaces.IInspection

        Private tableInspections As InspectionsDataTable
        Friend _CoverImage As System.Drawing.Image
        Friend _CoverImageThumbnail As System.Drawing.Image
        Public ReadOnly InspectionAddress As BriroZo.Objects.Address
        Public ReadOnly InspectionCost As DorraNex.Common.Objects.CostInfo

        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
            Me.InspectionAddress = New BriroZo.Objects.Address(Me, "AddressStreet", "AddressCity", "AddressState", "AddressZip")
            Me.InspectionCost = New DorraNex.Common.Objects.CostInfo(Me)
            Me.tableInspections = CType(Me.Table, InspectionsDataTable)
        End Sub

        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableInspections.IDColumn), Integer)
            End Get
            Set(Value As Integer)
                Me(Me.tableInspections.IDColumn) = Value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return CType(Me(Me.tableInspections.NameColumn), String)
            End Get
            Set(Value As String)
                Me(Me.tableInspections.NameColumn) = Value
            End Set
        End Property

        Public Property Library_ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableInspections.Library_IDColumn), Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Library_ID' in table 'Inspections' is DBNull.", e)
                End Try
            End Get
            Set(Value As Integer)
                Me(Me.tableInspections.Library_IDColumn) = Value
            End Set
        End Property

        Public Property Invoice_ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableInspections.Invoice_IDColumn), Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Invoice_ID' in table 'Inspections' is DBNull.", e)
                End Try
            End Get
            Set(Value As Integer)
                Me(Me.tableInspections.Invoice_IDColumn) = Value
            End Set
        End Property

        Public Property Sort() As Integer
            Get
                Try
                    Return CType(Me(Me.tableInspections.SortColumn), Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Sort' in table 'Inspections' is DBNull.", e)
                End Try
            End Get
            Set(Value As Integer)
                Me(Me.tableInspections.SortColumn) = Value
            End Set
        End Property

        Public Property CoverImageData() As Byte()
            Get
                Try
                    Return CType(Me(Me.tableInspections.CoverImageDataColumn), Byte())
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'CoverImageData' in table 'Inspections' is DBNull.", e)
                End Try
            End Get
            Set(Value As Byte())
                Me(Me.tableInspections.CoverImageDataColumn) = Value
            End Set
        End Property

        Public Property CoverImageThumbnailData() As Byte()
            Get
                Try
                    Return CType(Me(Me.tableInspections.CoverImageThumbnailDataColumn), Byte())
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'CoverImageThumbnailData' in table 'Inspections' is DBNull.", e)
                End Try
            End Get
            Set(Value As Byte())
                Me(Me.tableInspections.CoverImageThumbnailDataColumn) = Value
            End Set
        End Property

        Public Property PrintOptionsXML() As String
            Get
                If Me.IsPrintOptionsXMLNull() Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tableInspections.PrintOptionsXMLColumn), String)
                End If
            End Get
            Set(Value As String)
                Me(Me.tableInspections.PrintOptionsXMLColumn) = Value
            End Set
        End Property

        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull() Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspections.VirtualColumnsXMLColumn), String)
                End If
            End Get
            Set(Value As String)
                Me(Me.tableInspections.VirtualColumnsXMLColumn) = Value
            End Set
        End Property

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableInspections.DateCreatedColumn), Date)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'DateCreated' in table 'Inspections' is DBNull.", e)
                End Try
            End Get
            Set(Value As Date)
                Me(Me.tableInspections.DateCreatedColumn) = Value
            End Set
        End Property

        Public Property DateOfInspection() As Date
            Get
                Try
                    Return CType(Me(Me.tableInspections.DateOfInspectionColumn), Date)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'DateOfInspection' in table 'Inspections' is DBNull.", e)
                End Try
            End Get
            Set(Value As Date)
                Me(Me.tableInspections.DateOfInspectionColumn) = Value
            End Set
        End Property

        Public Property DateLastOpened() As Date
            Get
                Try
                    Return CType(Me(Me.tableInspections.DateLastOpenedColumn), Date)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'DateLastOpened' in table 'Inspections' is DBNull.", e)
                End Try
            End Get
            Set(Value As Date)
                Me(Me.tableInspections.DateLastOpenedColumn) = Value
            End Set
        End Property

        Public Property AddressStreet() As String
            Get
                If Me.IsAddressStreetNull() Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspections.AddressStreetColumn), String)
                End If
            End Get
            Set(Value As String)
                Me(Me.tableInspections.AddressStreetColumn) = Value
            End Set
        End Property

        Public Property AddressCity() As String
            Get
                If Me.IsAddressCityNull() Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspections.AddressCityColumn), String)
                End If
            End Get
            Set(Value As String)
                Me(Me.tableInspections.AddressCityColumn) = Value
            End Set
        End Property

        Public Property AddressState() As String
            Get
                If Me.IsAddressStateNull() Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspections.AddressStateColumn), String)
                End If
            End Get
            Set(Value As String)
                Me(Me.tableInspections.AddressStateColumn) = Value
            End Set
        End Property

        Public Property AddressZip() As String
            Get
                If Me.IsAddressZipNull() Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspections.AddressZipColumn), String)
                End If
            End Get
            Set(Value As String)
                Me(Me.tableInspections.AddressZipColumn) = Value
            End Set
        End Property

        Public Property Distance() As Single
            Get
                Try
                    Return CType(Me(Me.tableInspections.DistanceColumn), Single)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Distance' in table 'Inspections' is DBNull.", e)
                End Try
            End Get
            Set(Value As Single)
                Me(Me.tableInspections.DistanceColumn) = Value
            End Set
        End Property

        Public Property Inspectors() As String
            Get
                If Me.IsInspectorsNull() Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspections.InspectorsColumn), String)
                End If
            End Get
            Set(Value As String)
                Me(Me.tableInspections.InspectorsColumn) = Value
            End Set
        End Property

        Public Property PersonsPresent() As String
            Get
                If Me.IsPersonsPresentNull() Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspections.PersonsPresentColumn), String)
                End If
            End Get
            Set(Value As String)
                Me(Me.tableInspections.PersonsPresentColumn) = Value
            End Set
        End Property

        Public Property Notes() As String
            Get
                If Me.IsNotesNull() Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspections.NotesColumn), String)
                End If
            End Get
            Set(Value As String)
                Me(Me.tableInspections.NotesColumn) = Value
            End Set
        End Property

        Public Property ChildSectionsLoaded() As Boolean
            Get
                Return CType(Me(Me.tableInspections.ChildSectionsLoadedColumn), Boolean)
            End Get
            Set(Value As Boolean)
                Me(Me.tableInspections.ChildSectionsLoadedColumn) = Value
            End Set
        End Property

        Public Property ChildDocumentsLoaded() As Boolean
            Get
                Return CType(Me(Me.tableInspections.ChildDocumentsLoadedColumn), Boolean)
            End Get
            Set(Value As Boolean)
                Me(Me.tableInspections.ChildDocumentsLoadedColumn) = Value
            End Set
        End Property

        Public Property ChildGeneralCommentsLoaded() As Boolean
            Get
                Return CType(Me(Me.tableInspections.ChildGeneralCommentsLoadedColumn), Boolean)
            End Get
            Set(Value As Boolean)
                Me(Me.tableInspections.ChildGeneralCommentsLoadedColumn) = Value
            End Set
        End Property

        Public Property TaxRate() As Double
            Get
                Try
                    Return CType(Me(Me.tableInspections.TaxRateColumn), Double)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'TaxRate' in table 'Inspections' is DBNull.", e)
                End Try
            End Get
            Set(Value As Double)
                Me(Me.tableInspections.TaxRateColumn) = Value
            End Set
        End Property

        Public Property PreTaxAmount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableInspections.PreTaxAmountColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'PreTaxAmount' in table 'Inspections' is DBNull.", e)
                End Try
            End Get
            Set(Value As Decimal)
                Me(Me.tableInspections.PreTaxAmountColumn) = Value
            End Set
        End Property

        Public Property UntaxedAmount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableInspections.UntaxedAmountColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'UntaxedAmount' in table 'Inspections' is DBNull.", e)
                End Try
            End Get
            Set(Value As Decimal)
                Me(Me.tableInspections.UntaxedAmountColumn) = Value
            End Set
        End Property

        Public Property DatePaid() As Date
            Get
                Try
                    Return CType(Me(Me.tableInspections.DatePaidColumn), Date)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'DatePaid' in table 'Inspections' is DBNull.", e)
                End Try
            End Get
            Set(Value As Date)
                Me(Me.tableInspections.DatePaidColumn) = Value
            End Set
        End Property

        Public Property PaidBy() As String
            Get
                If Me.IsPaidByNull() Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspections.PaidByColumn), String)
                End If
            End Get
            Set(Value As String)
                Me(Me.tableInspections.PaidByColumn) = Value
            End Set
        End Property

        Public Property InvoiceNumber() As String
            Get
                If Me.IsInvoiceNumberNull() Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspections.InvoiceNumberColumn), String)
                End If
            End Get
            Set(Value As String)
                Me(Me.tableInspections.InvoiceNumberColumn) = Value
            End Set
        End Property

        Public Property ConstructionType() As String
            Get
                If Me.IsConstructionTypeNull() Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspections.ConstructionTypeColumn), String)
                End If
            End Get
            Set(Value As String)
                Me(Me.tableInspections.ConstructionTypeColumn) = Value
            End Set
        End Property

        Public Property ConstructionApproxYearBuilt() As String
            Get
                If Me.IsConstructionApproxYearBuiltNull() Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspections.ConstructionApproxYearBuiltColumn), String)
                End If
            End Get
            Set(Value As String)
                Me(Me.tableInspections.ConstructionApproxYearBuiltColumn) = Value
            End Set
        End Property

        Public Property ConstructionApproxArea() As String
            Get
                If Me.IsConstructionApproxAreaNull() Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspections.ConstructionApproxAreaColumn), String)
                End If
            End Get
            Set(Value As String)
                Me(Me.tableInspections.ConstructionApproxAreaColumn) = Value
            End Set
        End Property

        Public Property StructureBuildingStyle() As String
            Get
                If Me.IsStructureBuildingStyleNull() Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableInspections.StructureBuildingStyleColumn), String)
                End If
            End Get
            Set(Value As String)
                Me(Me.tableInspections.StructureBuildingStyleColumn) = value
            End Set
        End Property

        Public Property StructureStories() As String
            Get
                If Me.IsStructureStoriesNull() Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableInspections.StructureStoriesColumn), String)
                End If
            End Get
            Set(Value As String)
                Me(Me.tableInspections.StructureStoriesColumn) = value
            End Set
        End Property

        Public Property StructureOrientation() As String
            Get
                If Me.IsStructureOrientationNull() Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableInspections.StructureOrientationColumn), String)
                End If
            End Get
            Set(Value As String)
                Me(Me.tableInspections.StructureOrientationColumn) = value
            End Set
        End Property
    End Class

End Class
