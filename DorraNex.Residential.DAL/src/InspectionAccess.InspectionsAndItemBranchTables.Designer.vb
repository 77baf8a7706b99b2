Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class InspectionAccess
    Inherits Global.System.Data.DataSet
    
    Partial Public Class InspectionsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Public Event InspectionsRowDeleting As InspectionsRowChangeEventHandler
        
        Public Event InspectionsRowDeleted As InspectionsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddInspectionsRow(ByVal row As InspectionsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddInspectionsRow( _
                    ByVal Name As String,  _
                    ByVal Library_ID As Integer,  _
                    ByVal Invoice_ID As Integer,  _
                    ByVal Sort As Integer,  _
                    ByVal CoverImageData() As Byte,  _
                    ByVal CoverImageThumbnailData() As Byte,  _
                    ByVal PrintOptionsXML As String,  _
                    ByVal VirtualColumnsXML As String,  _
                    ByVal DateCreated As Date,  _
                    ByVal DateOfInspection As Date,  _
                    ByVal DateLastOpened As Date,  _
                    ByVal AddressStreet As String,  _
                    ByVal AddressCity As String,  _
                    ByVal AddressState As String,  _
                    ByVal AddressZip As String,  _
                    ByVal Distance As Single,  _
                    ByVal Inspectors As String,  _
                    ByVal PersonsPresent As String,  _
                    ByVal Notes As String,  _
                    ByVal ChildSectionsLoaded As Boolean,  _
                    ByVal ChildDocumentsLoaded As Boolean,  _
                    ByVal ChildGeneralCommentsLoaded As Boolean,  _
                    ByVal TaxRate As Double,  _
                    ByVal PreTaxAmount As Decimal,  _
                    ByVal UntaxedAmount As Decimal,  _
                    ByVal DatePaid As Date,  _
                    ByVal PaidBy As String,  _
                    ByVal InvoiceNumber As String,  _
                    ByVal ConstructionType As String,  _
                    ByVal ConstructionApproxYearBuilt As String,  _
                    ByVal ConstructionApproxArea As String,  _
                    ByVal StructureBuildingStyle As String,  _
                    ByVal StructureStories As String,  _
                    ByVal StructureOrientation As String,  _
                    ByVal StructureFurnished As String,  _
                    ByVal StructureFoundation As String,  _
                    ByVal Climate As String,  _
                    ByVal Temperature As String,  _
                    ByVal Humidity As String,  _
                    ByVal Status As String,  _
                    ByVal Library_Name As String) As InspectionsRow
            Dim rowInspectionsRow As InspectionsRow = CType(Me.NewRow,InspectionsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Name, Library_ID, Invoice_ID, Sort, CoverImageData, CoverImageThumbnailData, PrintOptionsXML, VirtualColumnsXML, DateCreated, DateOfInspection, DateLastOpened, AddressStreet, AddressCity, AddressState, AddressZip, Distance, Inspectors, PersonsPresent, Notes, ChildSectionsLoaded, ChildDocumentsLoaded, ChildGeneralCommentsLoaded, TaxRate, PreTaxAmount, UntaxedAmount, DatePaid, PaidBy, InvoiceNumber, ConstructionType, ConstructionApproxYearBuilt, ConstructionApproxArea, StructureBuildingStyle, StructureStories, StructureOrientation, StructureFurnished, StructureFoundation, Climate, Temperature, Humidity, Status, Library_Name}
            rowInspectionsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowInspectionsRow)
            Return rowInspectionsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As InspectionsRow
            Return CType(Me.Rows.Find(New Object() {ID}),InspectionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As InspectionsDataTable = CType(MyBase.Clone,InspectionsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InspectionsDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnLibrary_ID = MyBase.Columns("Library_ID")
            Me.columnInvoice_ID = MyBase.Columns("Invoice_ID")
            Me.columnSort = MyBase.Columns("Sort")
            Me.columnCoverImageData = MyBase.Columns("CoverImageData")
            Me.columnCoverImageThumbnailData = MyBase.Columns("CoverImageThumbnailData")
            Me.columnPrintOptionsXML = MyBase.Columns("PrintOptionsXML")
            Me.columnVirtualColumnsXML = MyBase.Columns("VirtualColumnsXML")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateOfInspection = MyBase.Columns("DateOfInspection")
            Me.columnDateLastOpened = MyBase.Columns("DateLastOpened")
            Me.columnAddressStreet = MyBase.Columns("AddressStreet")
            Me.columnAddressCity = MyBase.Columns("AddressCity")
            Me.columnAddressState = MyBase.Columns("AddressState")
            Me.columnAddressZip = MyBase.Columns("AddressZip")
            Me.columnDistance = MyBase.Columns("Distance")
            Me.columnInspectors = MyBase.Columns("Inspectors")
            Me.columnPersonsPresent = MyBase.Columns("PersonsPresent")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnChildSectionsLoaded = MyBase.Columns("ChildSectionsLoaded")
            Me.columnChildDocumentsLoaded = MyBase.Columns("ChildDocumentsLoaded")
            Me.columnChildGeneralCommentsLoaded = MyBase.Columns("ChildGeneralCommentsLoaded")
            Me.columnTaxRate = MyBase.Columns("TaxRate")
            Me.columnPreTaxAmount = MyBase.Columns("PreTaxAmount")
            Me.columnUntaxedAmount = MyBase.Columns("UntaxedAmount")
            Me.columnDatePaid = MyBase.Columns("DatePaid")
            Me.columnPaidBy = MyBase.Columns("PaidBy")
            Me.columnInvoiceNumber = MyBase.Columns("InvoiceNumber")
            Me.columnConstructionType = MyBase.Columns("ConstructionType")
            Me.columnConstructionApproxYearBuilt = MyBase.Columns("ConstructionApproxYearBuilt")
            Me.columnConstructionApproxArea = MyBase.Columns("ConstructionApproxArea")
            Me.columnStructureBuildingStyle = MyBase.Columns("StructureBuildingStyle")
            Me.columnStructureStories = MyBase.Columns("StructureStories")
            Me.columnStructureOrientation = MyBase.Columns("StructureOrientation")
            Me.columnStructureFurnished = MyBase.Columns("StructureFurnished")
            Me.columnStructureFoundation = MyBase.Columns("StructureFoundation")
            Me.columnClimate = MyBase.Columns("Climate")
            Me.columnTemperature = MyBase.Columns("Temperature")
            Me.columnHumidity = MyBase.Columns("Humidity")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnLibrary_Name = MyBase.Columns("Library_Name")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnLibrary_ID = New Global.System.Data.DataColumn("Library_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLibrary_ID)
            Me.columnInvoice_ID = New Global.System.Data.DataColumn("Invoice_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_ID)
            Me.columnSort = New Global.System.Data.DataColumn("Sort", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSort)
            Me.columnCoverImageData = New Global.System.Data.DataColumn("CoverImageData", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCoverImageData)
            Me.columnCoverImageThumbnailData = New Global.System.Data.DataColumn("CoverImageThumbnailData", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCoverImageThumbnailData)
            Me.columnPrintOptionsXML = New Global.System.Data.DataColumn("PrintOptionsXML", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrintOptionsXML)
            Me.columnVirtualColumnsXML = New Global.System.Data.DataColumn("VirtualColumnsXML", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVirtualColumnsXML)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateOfInspection = New Global.System.Data.DataColumn("DateOfInspection", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateOfInspection)
            Me.columnDateLastOpened = New Global.System.Data.DataColumn("DateLastOpened", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateLastOpened)
            Me.columnAddressStreet = New Global.System.Data.DataColumn("AddressStreet", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressStreet)
            Me.columnAddressCity = New Global.System.Data.DataColumn("AddressCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressCity)
            Me.columnAddressState = New Global.System.Data.DataColumn("AddressState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressState)
            Me.columnAddressZip = New Global.System.Data.DataColumn("AddressZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressZip)
            Me.columnDistance = New Global.System.Data.DataColumn("Distance", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistance)
            Me.columnInspectors = New Global.System.Data.DataColumn("Inspectors", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInspectors)
            Me.columnPersonsPresent = New Global.System.Data.DataColumn("PersonsPresent", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPersonsPresent)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnChildSectionsLoaded = New Global.System.Data.DataColumn("ChildSectionsLoaded", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChildSectionsLoaded)
            Me.columnChildDocumentsLoaded = New Global.System.Data.DataColumn("ChildDocumentsLoaded", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChildDocumentsLoaded)
            Me.columnChildGeneralCommentsLoaded = New Global.System.Data.DataColumn("ChildGeneralCommentsLoaded", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChildGeneralCommentsLoaded)
            Me.columnTaxRate = New Global.System.Data.DataColumn("TaxRate", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxRate)
            Me.columnPreTaxAmount = New Global.System.Data.DataColumn("PreTaxAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreTaxAmount)
            Me.columnUntaxedAmount = New Global.System.Data.DataColumn("UntaxedAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUntaxedAmount)
            Me.columnDatePaid = New Global.System.Data.DataColumn("DatePaid", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatePaid)
            Me.columnPaidBy = New Global.System.Data.DataColumn("PaidBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaidBy)
            Me.columnInvoiceNumber = New Global.System.Data.DataColumn("InvoiceNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceNumber)
            Me.columnConstructionType = New Global.System.Data.DataColumn("ConstructionType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConstructionType)
            Me.columnConstructionApproxYearBuilt = New Global.System.Data.DataColumn("ConstructionApproxYearBuilt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConstructionApproxYearBuilt)
            Me.columnConstructionApproxArea = New Global.System.Data.DataColumn("ConstructionApproxArea", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConstructionApproxArea)
            Me.columnStructureBuildingStyle = New Global.System.Data.DataColumn("StructureBuildingStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStructureBuildingStyle)
            Me.columnStructureStories = New Global.System.Data.DataColumn("StructureStories", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStructureStories)
            Me.columnStructureOrientation = New Global.System.Data.DataColumn("StructureOrientation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStructureOrientation)
            Me.columnStructureFurnished = New Global.System.Data.DataColumn("StructureFurnished", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStructureFurnished)
            Me.columnStructureFoundation = New Global.System.Data.DataColumn("StructureFoundation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStructureFoundation)
            Me.columnClimate = New Global.System.Data.DataColumn("Climate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClimate)
            Me.columnTemperature = New Global.System.Data.DataColumn("Temperature", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTemperature)
            Me.columnHumidity = New Global.System.Data.DataColumn("Humidity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHumidity)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnLibrary_Name = New Global.System.Data.DataColumn("Library_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLibrary_Name)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            Me.columnName.AllowDBNull = false
            Me.columnName.DefaultValue = CType("",String)
            Me.columnName.MaxLength = 128
            Me.columnPrintOptionsXML.MaxLength = 2147483647
            Me.columnVirtualColumnsXML.MaxLength = 2147483647
            Me.columnDateCreated.DefaultValue = CType(InspectionsDataTable.columnDateCreated_defaultValue,Date)
            Me.columnDateOfInspection.DefaultValue = CType(InspectionsDataTable.columnDateOfInspection_defaultValue,Date)
            Me.columnDateLastOpened.DefaultValue = CType(InspectionsDataTable.columnDateLastOpened_defaultValue,Date)
            Me.columnAddressStreet.DefaultValue = CType("",String)
            Me.columnAddressStreet.MaxLength = 128
            Me.columnAddressCity.DefaultValue = CType("",String)
            Me.columnAddressCity.MaxLength = 64
            Me.columnAddressState.DefaultValue = CType("",String)
            Me.columnAddressState.MaxLength = 32
            Me.columnAddressZip.DefaultValue = CType("",String)
            Me.columnAddressZip.MaxLength = 16
            Me.columnDistance.DefaultValue = CType(0,Single)
            Me.columnInspectors.DefaultValue = CType("",String)
            Me.columnInspectors.MaxLength = 2147483647
            Me.columnPersonsPresent.DefaultValue = CType("",String)
            Me.columnPersonsPresent.MaxLength = 2147483647
            Me.columnNotes.DefaultValue = CType("",String)
            Me.columnNotes.MaxLength = 2147483647
            Me.columnChildSectionsLoaded.AllowDBNull = false
            Me.columnChildSectionsLoaded.DefaultValue = CType(false,Boolean)
            Me.columnChildDocumentsLoaded.AllowDBNull = false
            Me.columnChildDocumentsLoaded.DefaultValue = CType(false,Boolean)
            Me.columnChildGeneralCommentsLoaded.AllowDBNull = false
            Me.columnChildGeneralCommentsLoaded.DefaultValue = CType(false,Boolean)
            Me.columnTaxRate.DefaultValue = CType(0,Double)
            Me.columnPreTaxAmount.DefaultValue = CType(0D,Decimal)
            Me.columnUntaxedAmount.DefaultValue = CType(0D,Decimal)
            Me.columnPaidBy.DefaultValue = CType("",String)
            Me.columnPaidBy.MaxLength = 128
            Me.columnInvoiceNumber.DefaultValue = CType("",String)
            Me.columnInvoiceNumber.MaxLength = 64
            Me.columnConstructionType.DefaultValue = CType("",String)
            Me.columnConstructionType.MaxLength = 64
            Me.columnConstructionApproxYearBuilt.DefaultValue = CType("",String)
            Me.columnConstructionApproxYearBuilt.MaxLength = 64
            Me.columnConstructionApproxArea.DefaultValue = CType("",String)
            Me.columnConstructionApproxArea.MaxLength = 64
            Me.columnStructureBuildingStyle.DefaultValue = CType("",String)
            Me.columnStructureBuildingStyle.MaxLength = 64
            Me.columnStructureStories.DefaultValue = CType("",String)
            Me.columnStructureStories.MaxLength = 64
            Me.columnStructureOrientation.DefaultValue = CType("",String)
            Me.columnStructureOrientation.MaxLength = 64
            Me.columnStructureFurnished.DefaultValue = CType("",String)
            Me.columnStructureFurnished.MaxLength = 64
            Me.columnStructureFoundation.DefaultValue = CType("",String)
            Me.columnStructureFoundation.MaxLength = 64
            Me.columnClimate.DefaultValue = CType("",String)
            Me.columnClimate.MaxLength = 64
            Me.columnTemperature.DefaultValue = CType("",String)
            Me.columnTemperature.MaxLength = 64
            Me.columnHumidity.DefaultValue = CType("",String)
            Me.columnHumidity.MaxLength = 64
            Me.columnLibrary_Name.DefaultValue = CType("",String)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewInspectionsRow() As InspectionsRow
            Return CType(Me.NewRow,InspectionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InspectionsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InspectionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.InspectionsRowChangedEvent) Is Nothing) Then
                RaiseEvent InspectionsRowChanged(Me, New InspectionsRowChangeEvent(CType(e.Row,InspectionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.InspectionsRowChangingEvent) Is Nothing) Then
                RaiseEvent InspectionsRowChanging(Me, New InspectionsRowChangeEvent(CType(e.Row,InspectionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.InspectionsRowDeletedEvent) Is Nothing) Then
                RaiseEvent InspectionsRowDeleted(Me, New InspectionsRowChangeEvent(CType(e.Row,InspectionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.InspectionsRowDeletingEvent) Is Nothing) Then
                RaiseEvent InspectionsRowDeleting(Me, New InspectionsRowChangeEvent(CType(e.Row,InspectionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveInspectionsRow(ByVal row As InspectionsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As InspectionAccess = New InspectionAccess
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "InspectionsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
        
        Public Overrides Sub EndInit()
            MyBase.EndInit
            Me.VirtualColumnManager = New Global.BriroZo.DAL.VirtualColumns.VirtualColumnManager(Me, Me.VirtualColumnsXMLColumn, New Global.System.Data.DataColumn() {Me.Library_NameColumn, Me.StatusColumn, Me.DateLastOpenedColumn, Me.DateCreatedColumn, Me.DateOfInspectionColumn, Me.AddressStreetColumn, Me.AddressCityColumn, Me.AddressStateColumn, Me.AddressStateColumn, Me.AddressZipColumn, Me.DistanceColumn, Me.InspectorsColumn, Me.PersonsPresentColumn, Me.NotesColumn, Me.TaxRateColumn, Me.PreTaxAmountColumn, Me.UntaxedAmountColumn, Me.DatePaidColumn, Me.PaidByColumn, Me.InvoiceNumberColumn, Me.ConstructionTypeColumn, Me.ConstructionApproxYearBuiltColumn, Me.ConstructionApproxAreaColumn, Me.StructureFurnishedColumn, Me.StructureStoriesColumn, Me.StructureBuildingStyleColumn, Me.StructureOrientationColumn, Me.StructureFoundationColumn, Me.ClimateColumn, Me.TemperatureColumn, Me.HumidityColumn})
        End Sub
        
        Private Sub Me_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            Dim row As InspectionsRow = CType(e.Row, InspectionsRow)
            If (e.Column Is Me.CoverImageDataColumn) Then
                row._CoverImage = Nothing
            End If
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class InspectionItemBranchDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnInspection_ID As Global.System.Data.DataColumn
        
        Private columnInspection_Name As Global.System.Data.DataColumn
        
        Private columnInspectionSection_ID As Global.System.Data.DataColumn
        
        Private columnInspectionSection_Name As Global.System.Data.DataColumn
        
        Private columnInspectionCategory_ID As Global.System.Data.DataColumn
        
        Private columnInspectionCategory_Name As Global.System.Data.DataColumn
        
        Private columnInspectionComponent_ID As Global.System.Data.DataColumn
        
        Private columnInspectionComponent_Name As Global.System.Data.DataColumn
        
        Private columnInspectionNarrative_ID As Global.System.Data.DataColumn
        
        Private columnInspectionNarrative_Summary As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "InspectionItemBranch"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Inspection_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInspection_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Inspection_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInspection_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InspectionSection_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInspectionSection_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InspectionSection_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInspectionSection_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InspectionCategory_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInspectionCategory_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InspectionCategory_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInspectionCategory_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InspectionComponent_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInspectionComponent_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InspectionComponent_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInspectionComponent_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InspectionNarrative_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInspectionNarrative_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InspectionNarrative_SummaryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInspectionNarrative_Summary
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
    End Class
    
End Class
