' Extends the Inspections data row with null-aware column accessors, cover-image caching, contact
' and library lookups, and interface members, so that one row can act as an IInspection and an
' IRowBasedItem. Every column value is read and written through the column objects of the owning
' table held in tableInspections, and each nullable column shown here has an Is…Null test paired
' with a Set…Null writer that stores DBNull. Cover images are decoded from byte columns on first
' read and kept on the row, while Client, ClientRepresentative and Library run a new query on
' every read. SetLastOpenedTime and Save both persist through IVCollectionBase.SaveItem.
' InspectionItemBranchRow is a second row type whose typed getters throw StrongTypingException
' when the stored value is DBNull.
Imports System.Text
Imports BriroZo.SystemEx.IO
Imports BriroZo.Utils
Imports DorraNex.Common.Interfaces

Partial Public Class InspectionAccess
    Inherits Global.System.Data.DataSet

    Partial Public Class InspectionsRow
        Inherits Global.System.Data.DataRow
        Implements IInspection

        ''' <summary>
        ''' Reading a DBNull column gives String.Empty rather than throwing. Writing that value back
        ''' stores an empty string, not DBNull, so call SetStructureFurnishedNull when the column
        ''' must become null again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StructureFurnished() As String
            Get
                If Me.IsStructureFurnishedNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspections.StructureFurnishedColumn), String)
                End If
            End Get
            Set
                Me(Me.tableInspections.StructureFurnishedColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same pattern as StructureFurnished: a null column reads as String.Empty, and
        ''' SetStructureFoundationNull is the only shown way to store DBNull again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StructureFoundation() As String
            Get
                If Me.IsStructureFoundationNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspections.StructureFoundationColumn), String)
                End If
            End Get
            Set
                Me(Me.tableInspections.StructureFoundationColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the structure fields, a null Climate reads as the literal text "(Empty)".
        ''' Assigning that text back stores it as real column data, and IsClimateNull then returns
        ''' False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Climate() As String
            Get
                If Me.IsClimateNull Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableInspections.ClimateColumn), String)
                End If
            End Get
            Set
                Me(Me.tableInspections.ClimateColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A null Temperature also reads as "(Empty)". Callers that need to tell a missing value
        ''' from stored text must test IsTemperatureNull, not compare the returned string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Temperature() As String
            Get
                If Me.IsTemperatureNull Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableInspections.TemperatureColumn), String)
                End If
            End Get
            Set
                Me(Me.tableInspections.TemperatureColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Humidity uses the same "(Empty)" placeholder as Climate and Temperature. Writing the
        ''' placeholder back turns a null column into stored text.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Humidity() As String
            Get
                If Me.IsHumidityNull Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableInspections.HumidityColumn), String)
                End If
            End Get
            Set
                Me(Me.tableInspections.HumidityColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A null Status reads as String.Empty, so an empty status and a missing one look the same
        ''' unless IsStatusNull is checked.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Status() As String
            Get
                If Me.IsStatusNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspections.StatusColumn), String)
                End If
            End Get
            Set
                Me(Me.tableInspections.StatusColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A null Library_Name reads as String.Empty. The name is held in its own column on this
        ''' row and is not looked up from the Library property.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Library_Name() As String
            Get
                If Me.IsLibrary_NameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspections.Library_NameColumn), String)
                End If
            End Get
            Set
                Me(Me.tableInspections.Library_NameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Library_ID is the key that the Library property passes to GetDataByID, so test it here
        ''' before reading Library on a row whose library may be unset.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLibrary_IDNull() As Boolean
            Return Me.IsNull(Me.tableInspections.Library_IDColumn)
        End Function
        
        ''' <summary>
        ''' Storing Convert.DBNull is how a column is marked null; after this call IsLibrary_IDNull
        ''' returns True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLibrary_IDNull()
            Me(Me.tableInspections.Library_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInvoice_IDNull() As Boolean
            Return Me.IsNull(Me.tableInspections.Invoice_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInvoice_IDNull()
            Me(Me.tableInspections.Invoice_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSortNull() As Boolean
            Return Me.IsNull(Me.tableInspections.SortColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSortNull()
            Me(Me.tableInspections.SortColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The CoverImage getter checks this before decoding, so a row with null image bytes yields
        ''' Nothing instead of calling the decoder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoverImageDataNull() As Boolean
            Return Me.IsNull(Me.tableInspections.CoverImageDataColumn)
        End Function
        
        ''' <summary>
        ''' Clears only the stored bytes; the cached image behind CoverImage is left as it is. The
        ''' CoverImage setter clears both when given Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoverImageDataNull()
            Me(Me.tableInspections.CoverImageDataColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The CoverImageThumbnail getter guards its decode with this test, just as CoverImage does
        ''' for the full image.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoverImageThumbnailDataNull() As Boolean
            Return Me.IsNull(Me.tableInspections.CoverImageThumbnailDataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoverImageThumbnailDataNull()
            Me(Me.tableInspections.CoverImageThumbnailDataColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' PrintOptionsXML and VirtualColumnsXML, below, follow the same pattern: DataRow.IsNull on
        ''' the column, with a paired writer that stores DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPrintOptionsXMLNull() As Boolean
            Return Me.IsNull(Me.tableInspections.PrintOptionsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPrintOptionsXMLNull()
            Me(Me.tableInspections.PrintOptionsXMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableInspections.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableInspections.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' DateCreated, DateOfInspection and DateLastOpened each have their own null test.
        ''' SetLastOpenedTime writes DateLastOpened, so that column stops being null once it has
        ''' run.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableInspections.DateCreatedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateCreatedNull()
            Me(Me.tableInspections.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' FormattedDateOfInspection checks this first and returns String.Empty instead of reading
        ''' a null date.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateOfInspectionNull() As Boolean
            Return Me.IsNull(Me.tableInspections.DateOfInspectionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateOfInspectionNull()
            Me(Me.tableInspections.DateOfInspectionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateLastOpenedNull() As Boolean
            Return Me.IsNull(Me.tableInspections.DateLastOpenedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateLastOpenedNull()
            Me(Me.tableInspections.DateLastOpenedColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The four address parts (street, city, state, zip) are nullable one by one, so any mix of
        ''' them can be missing on a row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddressStreetNull() As Boolean
            Return Me.IsNull(Me.tableInspections.AddressStreetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddressStreetNull()
            Me(Me.tableInspections.AddressStreetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddressCityNull() As Boolean
            Return Me.IsNull(Me.tableInspections.AddressCityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddressCityNull()
            Me(Me.tableInspections.AddressCityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddressStateNull() As Boolean
            Return Me.IsNull(Me.tableInspections.AddressStateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddressStateNull()
            Me(Me.tableInspections.AddressStateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddressZipNull() As Boolean
            Return Me.IsNull(Me.tableInspections.AddressZipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddressZipNull()
            Me(Me.tableInspections.AddressZipColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Distance, Inspectors, PersonsPresent and Notes follow the same Is…Null and Set…Null
        ''' pattern. The IInspection Notes member forwards to the typed Notes property.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDistanceNull() As Boolean
            Return Me.IsNull(Me.tableInspections.DistanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDistanceNull()
            Me(Me.tableInspections.DistanceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInspectorsNull() As Boolean
            Return Me.IsNull(Me.tableInspections.InspectorsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInspectorsNull()
            Me(Me.tableInspections.InspectorsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPersonsPresentNull() As Boolean
            Return Me.IsNull(Me.tableInspections.PersonsPresentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPersonsPresentNull()
            Me(Me.tableInspections.PersonsPresentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableInspections.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotesNull()
            Me(Me.tableInspections.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' TaxRate, PreTaxAmount and UntaxedAmount can each be null on its own, so code that
        ''' combines them must check every one it reads.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTaxRateNull() As Boolean
            Return Me.IsNull(Me.tableInspections.TaxRateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTaxRateNull()
            Me(Me.tableInspections.TaxRateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreTaxAmountNull() As Boolean
            Return Me.IsNull(Me.tableInspections.PreTaxAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreTaxAmountNull()
            Me(Me.tableInspections.PreTaxAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUntaxedAmountNull() As Boolean
            Return Me.IsNull(Me.tableInspections.UntaxedAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUntaxedAmountNull()
            Me(Me.tableInspections.UntaxedAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' DatePaid, PaidBy and InvoiceNumber are separate nullable columns, so the code shown here
        ''' does not require them to be set together.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDatePaidNull() As Boolean
            Return Me.IsNull(Me.tableInspections.DatePaidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDatePaidNull()
            Me(Me.tableInspections.DatePaidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaidByNull() As Boolean
            Return Me.IsNull(Me.tableInspections.PaidByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaidByNull()
            Me(Me.tableInspections.PaidByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInvoiceNumberNull() As Boolean
            Return Me.IsNull(Me.tableInspections.InvoiceNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInvoiceNumberNull()
            Me(Me.tableInspections.InvoiceNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsConstructionTypeNull() As Boolean
            Return Me.IsNull(Me.tableInspections.ConstructionTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetConstructionTypeNull()
            Me(Me.tableInspections.ConstructionTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The construction and structure description columns that follow are all nullable the same
        ''' way, each with its own test and DBNull writer.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsConstructionApproxYearBuiltNull() As Boolean
            Return Me.IsNull(Me.tableInspections.ConstructionApproxYearBuiltColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetConstructionApproxYearBuiltNull()
            Me(Me.tableInspections.ConstructionApproxYearBuiltColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsConstructionApproxAreaNull() As Boolean
            Return Me.IsNull(Me.tableInspections.ConstructionApproxAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetConstructionApproxAreaNull()
            Me(Me.tableInspections.ConstructionApproxAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStructureBuildingStyleNull() As Boolean
            Return Me.IsNull(Me.tableInspections.StructureBuildingStyleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStructureBuildingStyleNull()
            Me(Me.tableInspections.StructureBuildingStyleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStructureStoriesNull() As Boolean
            Return Me.IsNull(Me.tableInspections.StructureStoriesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStructureStoriesNull()
            Me(Me.tableInspections.StructureStoriesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStructureOrientationNull() As Boolean
            Return Me.IsNull(Me.tableInspections.StructureOrientationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStructureOrientationNull()
            Me(Me.tableInspections.StructureOrientationColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' StructureFurnished, StructureFoundation, Climate, Temperature, Humidity, Status and
        ''' Library_Name from here on back the getters above, which use these tests to choose their
        ''' fallback text.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStructureFurnishedNull() As Boolean
            Return Me.IsNull(Me.tableInspections.StructureFurnishedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStructureFurnishedNull()
            Me(Me.tableInspections.StructureFurnishedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStructureFoundationNull() As Boolean
            Return Me.IsNull(Me.tableInspections.StructureFoundationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStructureFoundationNull()
            Me(Me.tableInspections.StructureFoundationColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The Climate getter returns "(Empty)" when this is True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClimateNull() As Boolean
            Return Me.IsNull(Me.tableInspections.ClimateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClimateNull()
            Me(Me.tableInspections.ClimateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTemperatureNull() As Boolean
            Return Me.IsNull(Me.tableInspections.TemperatureColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTemperatureNull()
            Me(Me.tableInspections.TemperatureColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHumidityNull() As Boolean
            Return Me.IsNull(Me.tableInspections.HumidityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHumidityNull()
            Me(Me.tableInspections.HumidityColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The Status getter returns String.Empty when this is True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me.tableInspections.StatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusNull()
            Me(Me.tableInspections.StatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLibrary_NameNull() As Boolean
            Return Me.IsNull(Me.tableInspections.Library_NameColumn)
        End Function
        
        ''' <summary>
        ''' Last of the null-writer pairs; it leaves Library_ID unchanged, so the Library lookup
        ''' does not depend on this column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLibrary_NameNull()
            Me(Me.tableInspections.Library_NameColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Shared by all rows of this class, so every Client and ClientRepresentative read from any
        ''' inspection goes through this one adapter instance.
        ''' </summary>
        Private Shared ReadOnly InspectionContactsAdapter As New DorraNex.Common.DAL.InspectionAccessTableAdapters.InspectionContactsTableAdapter

        ''' <summary>
        ''' Exposes CoverImageData as an Image and keeps the decoded result in _CoverImage so the
        ''' bytes are decoded at most once per cached value.
        ''' </summary>
        Public Property CoverImage() As System.Drawing.Image
            Get
                ' Decoding happens only when nothing is cached and bytes exist. Once an image is
                ' cached, later changes made straight to CoverImageData are not picked up here;
                ' set images through this property to keep cache and column in step.
                If _CoverImage Is Nothing AndAlso Not IsCoverImageDataNull() Then
                    _CoverImage = GDI.CreateImageFromByteArray(CoverImageData)
                End If
                Return _CoverImage
            End Get
            Set(ByVal value As System.Drawing.Image)
                ' Nothing clears the cache and writes DBNull to the byte column, so the next get
                ' finds null data and returns Nothing.
                If value Is Nothing Then
                    _CoverImage = Nothing
                    SetCoverImageDataNull()
                Else
                    _CoverImage = value
                    ' The new image is cached as given, and a JPEG encoding of it is stored. Later
                    ' decodes of the stored bytes therefore return the JPEG form, not the caller's
                    ' original object.
                    CoverImageData = GDI.CreateByteArrayFromImage(value, System.Drawing.Imaging.ImageFormat.Jpeg)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Works like CoverImage, but on the thumbnail byte column, with its own
        ''' _CoverImageThumbnail cache.
        ''' </summary>
        Public Property CoverImageThumbnail() As System.Drawing.Image
            Get
                ' Decodes only when the cache is empty and thumbnail bytes are present; otherwise
                ' it returns the cached value or Nothing.
                If _CoverImageThumbnail Is Nothing AndAlso Not IsCoverImageThumbnailDataNull() Then
                    _CoverImageThumbnail = GDI.CreateImageFromByteArray(CoverImageThumbnailData)
                End If
                Return _CoverImageThumbnail
            End Get
            Set(ByVal value As System.Drawing.Image)
                ' Clearing the thumbnail leaves the full cover image alone, and the reverse also
                ' holds, so the two can be set or cleared independently.
                If value Is Nothing Then
                    _CoverImageThumbnail = Nothing
                    SetCoverImageThumbnailDataNull()
                Else
                    _CoverImageThumbnail = value
                    CoverImageThumbnailData = GDI.CreateByteArrayFromImage(value, System.Drawing.Imaging.ImageFormat.Jpeg)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Produces a long date using the current culture: full weekday name, full month name, day
        ''' without a leading zero, and a four-digit year, separated by commas.
        ''' </summary>
        Public ReadOnly Property FormattedDateOfInspection() As String
            Get
                ' Guards the read of DateOfInspection, so a row without an inspection date yields
                ' an empty string instead of reaching the typed getter.
                If Me.IsDateOfInspectionNull Then Return String.Empty
                Return Format(DateOfInspection, "dddd, MMMM d, yyyy")
            End Get
        End Property

        ''' <summary>
        ''' Runs GetClient for this row's ID on every read; nothing is cached, so repeated reads
        ''' query the data source again.
        ''' </summary>
        Public ReadOnly Property Client() As DorraNex.Common.DAL.InspectionAccess.InspectionContactsRow Implements IInspection.Client
            Get
                ' Only the first returned row is used; any further rows the query returns are
                ' ignored.
                Dim R As DorraNex.Common.DAL.InspectionAccess.InspectionContactsRow = Me.GetFirstRow(InspectionContactsAdapter.GetClient(ID))
                ' A contact whose Name and Company are both empty counts as absent, so callers get
                ' Nothing just as if no row existed.
                If R Is Nothing OrElse Not Me.IsValidContact(R) Then Return Nothing
                Return R
            End Get
        End Property

        ''' <summary>
        ''' Works like Client, but through GetClientRepresentative, with the same first-row rule and
        ''' the same empty-contact check.
        ''' </summary>
        Public ReadOnly Property ClientRepresentative() As DorraNex.Common.DAL.InspectionAccess.InspectionContactsRow Implements IInspection.ClientRepresentative
            Get
                Dim R As DorraNex.Common.DAL.InspectionAccess.InspectionContactsRow = Me.GetFirstRow(InspectionContactsAdapter.GetClientRepresentative(ID))
                If R Is Nothing OrElse Not Me.IsValidContact(R) Then Return Nothing
                Return R
            End Get
        End Property

        ''' <summary>
        ''' Looks up the library row for Library_ID each time it is read, using a new adapter per
        ''' call instead of a shared one.
        ''' </summary>
        Public ReadOnly Property Library() As LibraryAccess.LibrariesRow
            Get
                ' A local adapter here, unlike the shared InspectionContactsAdapter, so no adapter
                ' state carries over between reads.
                Dim T As New DorraNex.Residential.DAL.LibraryAccessTableAdapters.LibrariesTableAdapter
                Dim D As LibraryAccess.LibrariesDataTable = T.GetDataByID(Library_ID)
                ' No matching library yields Nothing. Otherwise the first row is returned, so if
                ' the ID matched several rows only one would be used.
                If D.Rows.Count = 0 Then Return Nothing
                Return D.Rows(0)
            End Get
        End Property

        ''' <summary>
        ''' Stamps the current local time and saves at once. Each call writes to storage, not just
        ''' to the row.
        ''' </summary>
        Public Sub SetLastOpenedTime()
            Me.SetLastOpenedTime(Now())
        End Sub

        ''' <summary>
        ''' Sets DateLastOpened and then persists the whole row, so any other pending edits on the
        ''' row are saved together with it.
        ''' </summary>
        Public Sub SetLastOpenedTime(ByVal value As Date)
            Me.DateLastOpened = value
            ' The same persistence path that Save uses.
            Common.DAL.Collections.IVCollectionBase.SaveItem(Me)
        End Sub

        ''' <summary>
        ''' True when the contact has a Name or a Company. A value made only of spaces still counts,
        ''' because only null and empty strings are rejected.
        ''' </summary>
        Private Function IsValidContact(ByVal R As DorraNex.Common.DAL.InspectionAccess.InspectionContactsRow) As Boolean
            ' Both fields null or empty: for example, Name = "" and Company = Nothing gives False.
            If String.IsNullOrEmpty(R.Name) AndAlso String.IsNullOrEmpty(R.Company) Then Return False
            Return True
        End Function

        ''' <summary>
        ''' Returns Nothing for a null table or one with zero rows; otherwise row 0. It never throws
        ''' on empty results.
        ''' </summary>
        Private Function GetFirstRow(ByVal T As DataTable) As DataRow
            If T Is Nothing OrElse T.Rows.Count = 0 Then Return Nothing
            Return T.Rows(0)
        End Function

        ''' <summary>
        ''' Used for display in lists and as the IRowBasedItem ToString member, it returns the Name
        ''' column unchanged.
        ''' </summary>
        Public Overrides Function ToString() As String Implements IRowBasedItem.ToString
            Return Me.Name
        End Function

#Region "IInspection Members"

        ''' <summary>
        ''' Private explicit implementation that forwards IInspection.Notes to the typed Notes
        ''' column property in both directions.
        ''' </summary>
        Private Property IInspection_Notes() As String Implements Common.Interfaces.IInspection.Notes
            Get
                Return Notes
            End Get
            Set(ByVal value As String)
                Notes = value
            End Set
        End Property

        ''' <summary>
        ''' Presents the typed Library row as an ILibrary, so it repeats the query and returns
        ''' Nothing when no library matches.
        ''' </summary>
        Private ReadOnly Property IInspection_Library() As Common.Interfaces.ILibrary Implements Common.Interfaces.IInspection.Library
            Get
                Return Library
            End Get
        End Property

#End Region

#Region "IVCollectionItem Members"

        ''' <summary>
        ''' Exposes the row's ID column as IRowBasedItem.ID.
        ''' </summary>
        Private ReadOnly Property IRowBasedItem_ID() As Integer Implements IRowBasedItem.ID
            Get
                Return Me.ID
            End Get
        End Property

        ''' <summary>
        ''' Forwards IRowBasedItem.Name reads and writes to the Name column.
        ''' </summary>
        Private Property IRowBasedItem_Name() As String Implements IRowBasedItem.Name
            Get
                Return Name
            End Get
            Set(ByVal value As String)
                Name = value
            End Set
        End Property

        ''' <summary>
        ''' Returns this row itself, so collection code that takes Row works on the same object and
        ''' not on a copy.
        ''' </summary>
        Private ReadOnly Property IRowBasedItem_Row() As System.Data.DataRow Implements IRowBasedItem.Row
            Get
                Return Me
            End Get
        End Property

        ''' <summary>
        ''' Persists this row through the shared collection helper, the same call SetLastOpenedTime
        ''' makes after changing DateLastOpened.
        ''' </summary>
        Public Sub Save() Implements IRowBasedItem.Save
            Common.DAL.Collections.IVCollectionBase.SaveItem(Me)
        End Sub

#End Region

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class InspectionItemBranchRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Typed reference to the owning table, set once in the constructor, so the accessors can
        ''' reach its column objects without casting each time.
        ''' </summary>
        Private tableInspectionItemBranch As InspectionItemBranchDataTable

        ''' <summary>
        ''' Friend so that rows are made by the table through a DataRowBuilder, not built directly
        ''' by callers.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Casts Me.Table once here; the accessors below rely on this field being set.
            Me.tableInspectionItemBranch = CType(Me.Table, InspectionItemBranchDataTable)
        End Sub

        ''' <summary>
        ''' A DBNull in the column makes the Integer cast throw InvalidCastException, which is
        ''' rethrown as StrongTypingException naming the column and table, with the original error
        ''' kept as the inner exception.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Inspection_ID() As Integer
            Get
                ' No null fallback is offered here, unlike the Inspections string properties, so
                ' callers must know the column holds a value before reading it.
                Try
                    Return CType(Me(Me.tableInspectionItemBranch.Inspection_IDColumn), Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Inspection_ID' in table 'InspectionItemBranch' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableInspectionItemBranch.Inspection_IDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' String columns fail the same way: CType of DBNull to String throws, so a null name
        ''' raises StrongTypingException and does not return an empty string.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Inspection_Name() As String
            Get
                Try
                    Return CType(Me(Me.tableInspectionItemBranch.Inspection_NameColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Inspection_Name' in table 'InspectionItemBranch' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInspectionItemBranch.Inspection_NameColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The section, category, component and narrative ID and name accessors below repeat this
        ''' pattern: a typed read that is wrapped to throw StrongTypingException on DBNull, and a
        ''' plain write to the column.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property InspectionSection_ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableInspectionItemBranch.InspectionSection_IDColumn), Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'InspectionSection_ID' in table 'InspectionItemBranch' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableInspectionItemBranch.InspectionSection_IDColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property InspectionSection_Name() As String
            Get
                Try
                    Return CType(Me(Me.tableInspectionItemBranch.InspectionSection_NameColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'InspectionSection_Name' in table 'InspectionItemBranch' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInspectionItemBranch.InspectionSection_NameColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property InspectionCategory_ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableInspectionItemBranch.InspectionCategory_IDColumn), Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'InspectionCategory_ID' in table 'InspectionItemBranch' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableInspectionItemBranch.InspectionCategory_IDColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property InspectionCategory_Name() As String
            Get
                Try
                    Return CType(Me(Me.tableInspectionItemBranch.InspectionCategory_NameColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'InspectionCategory_Name' in table 'InspectionItemBranch' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInspectionItemBranch.InspectionCategory_NameColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property InspectionComponent_ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableInspectionItemBranch.InspectionComponent_IDColumn), Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'InspectionComponent_ID' in table 'InspectionItemBranch' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableInspectionItemBranch.InspectionComponent_IDColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property InspectionComponent_Name() As String
            Get
                Try
                    Return CType(Me(Me.tableInspectionItemBranch.InspectionComponent_NameColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'InspectionComponent_Name' in table 'InspectionItemBranch' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInspectionItemBranch.InspectionComponent_NameColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The last accessor. Like the others on this row type it has no paired null test, so a
        ''' DBNull here can only be found by catching the exception.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property InspectionNarrative_ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableInspectionItemBranch.InspectionNarrative_IDColumn), Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'InspectionNarrative_ID' in table 'InspectionItemBranch' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableInspectionItemBranch.InspectionNarrative_IDColumn) = value
            End Set
        End Property

    End Class
End Class
