Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class LibraryAccess
    Inherits Global.System.Data.DataSet
    
    Partial Public Class LibraryNarrativePicturesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnParent_ID = New Global.System.Data.DataColumn("Parent_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParent_ID)
            Me.columnCaption = New Global.System.Data.DataColumn("Caption", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaption)
            Me.columnSort = New Global.System.Data.DataColumn("Sort", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSort)
            Me.columnOriginalImageData = New Global.System.Data.DataColumn("OriginalImageData", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOriginalImageData)
            Me.columnAnnotationData = New Global.System.Data.DataColumn("AnnotationData", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnnotationData)
            Me.columnCompositeImageData = New Global.System.Data.DataColumn("CompositeImageData", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompositeImageData)
            Me.columnCompositeThumbnailData = New Global.System.Data.DataColumn("CompositeThumbnailData", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompositeThumbnailData)
            Me.columnVirtualColumnsXML = New Global.System.Data.DataColumn("VirtualColumnsXML", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVirtualColumnsXML)
            Me.columnPlacementType = New Global.System.Data.DataColumn("PlacementType", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlacementType)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            Me.columnParent_ID.AllowDBNull = false
            Me.columnCaption.AllowDBNull = false
            Me.columnCaption.DefaultValue = CType("",String)
            Me.columnCaption.MaxLength = 64
            Me.columnSort.AllowDBNull = false
            Me.columnOriginalImageData.AllowDBNull = false
            Me.columnCompositeThumbnailData.AllowDBNull = false
            Me.columnVirtualColumnsXML.DefaultValue = CType("",String)
            Me.columnVirtualColumnsXML.MaxLength = 2147483647
            Me.columnPlacementType.DefaultValue = CType(-1,Integer)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewLibraryNarrativePicturesRow() As LibraryNarrativePicturesRow
            Return CType(Me.NewRow,LibraryNarrativePicturesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LibraryNarrativePicturesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LibraryNarrativePicturesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.LibraryNarrativePicturesRowChangedEvent) Is Nothing) Then
                RaiseEvent LibraryNarrativePicturesRowChanged(Me, New LibraryNarrativePicturesRowChangeEvent(CType(e.Row,LibraryNarrativePicturesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.LibraryNarrativePicturesRowChangingEvent) Is Nothing) Then
                RaiseEvent LibraryNarrativePicturesRowChanging(Me, New LibraryNarrativePicturesRowChangeEvent(CType(e.Row,LibraryNarrativePicturesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.LibraryNarrativePicturesRowDeletedEvent) Is Nothing) Then
                RaiseEvent LibraryNarrativePicturesRowDeleted(Me, New LibraryNarrativePicturesRowChangeEvent(CType(e.Row,LibraryNarrativePicturesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.LibraryNarrativePicturesRowDeletingEvent) Is Nothing) Then
                RaiseEvent LibraryNarrativePicturesRowDeleting(Me, New LibraryNarrativePicturesRowChangeEvent(CType(e.Row,LibraryNarrativePicturesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveLibraryNarrativePicturesRow(ByVal row As LibraryNarrativePicturesRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As LibraryAccess = New LibraryAccess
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
            attribute2.FixedValue = "LibraryNarrativePicturesDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
        
        Public Overrides Sub EndInit()
            MyBase.EndInit
            Me.VirtualColumnManager = New BriroZo.DAL.VirtualColumns.VirtualColumnManager(Me, Me.VirtualColumnsXMLColumn, New Global.System.Data.DataColumn() {Me.PlacementTypeColumn})
        End Sub
        
        Private Sub Me_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            
            Dim rowLibraryNarrativePicturesRow As LibraryNarrativePicturesRow = CType((e.Row),LibraryNarrativePicturesRow)
            
            Dim columnName As String = e.Column.ColumnName
            If (columnName = OriginalImageDataColumn.ColumnName) Then
                rowLibraryNarrativePicturesRow._OriginalImage = Nothing
            ElseIf (columnName = CompositeThumbnailDataColumn.ColumnName) Then
                rowLibraryNarrativePicturesRow._CompositeThumbnail = Nothing
            ElseIf (columnName = CompositeImageDataColumn.ColumnName) Then
                rowLibraryNarrativePicturesRow._CompositeImage = Nothing
            End If
            rowLibraryNarrativePicturesRow = Nothing
            End Sub
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class LibraryNarrativePictureThumbnailsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnCaption As Global.System.Data.DataColumn
        
        Private columnSort As Global.System.Data.DataColumn
        
        Private columnCompositeThumbnailData As Global.System.Data.DataColumn
        
        Private columnParent_ID As Global.System.Data.DataColumn
        
        Private columnVirtualColumnsXML As Global.System.Data.DataColumn
        
        Private columnPlacementType As Global.System.Data.DataColumn
        
        Protected VirtualColumnManager As BriroZo.DAL.VirtualColumns.VirtualColumnManager
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "LibraryNarrativePictureThumbnails"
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
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CaptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCaption
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSort
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompositeThumbnailDataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompositeThumbnailData
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Parent_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParent_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VirtualColumnsXMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVirtualColumnsXML
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PlacementTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPlacementType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As LibraryNarrativePictureThumbnailsRow
            Get
                Return CType(Me.Rows(index),LibraryNarrativePictureThumbnailsRow)
            End Get
        End Property
        
        Public Event LibraryNarrativePictureThumbnailsRowChanging As LibraryNarrativePictureThumbnailsRowChangeEventHandler
        
        Public Event LibraryNarrativePictureThumbnailsRowChanged As LibraryNarrativePictureThumbnailsRowChangeEventHandler
        
        Public Event LibraryNarrativePictureThumbnailsRowDeleting As LibraryNarrativePictureThumbnailsRowChangeEventHandler
        
        Public Event LibraryNarrativePictureThumbnailsRowDeleted As LibraryNarrativePictureThumbnailsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddLibraryNarrativePictureThumbnailsRow(ByVal row As LibraryNarrativePictureThumbnailsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddLibraryNarrativePictureThumbnailsRow(ByVal Caption As String, ByVal Sort As Integer, ByVal CompositeThumbnailData() As Byte, ByVal Parent_ID As Integer, ByVal VirtualColumnsXML As String, ByVal PlacementType As Integer) As LibraryNarrativePictureThumbnailsRow
            Dim rowLibraryNarrativePictureThumbnailsRow As LibraryNarrativePictureThumbnailsRow = CType(Me.NewRow,LibraryNarrativePictureThumbnailsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Caption, Sort, CompositeThumbnailData, Parent_ID, VirtualColumnsXML, PlacementType}
            rowLibraryNarrativePictureThumbnailsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowLibraryNarrativePictureThumbnailsRow)
            Return rowLibraryNarrativePictureThumbnailsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As LibraryNarrativePictureThumbnailsRow
            Return CType(Me.Rows.Find(New Object() {ID}),LibraryNarrativePictureThumbnailsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As LibraryNarrativePictureThumbnailsDataTable = CType(MyBase.Clone,LibraryNarrativePictureThumbnailsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New LibraryNarrativePictureThumbnailsDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnCaption = MyBase.Columns("Caption")
            Me.columnSort = MyBase.Columns("Sort")
            Me.columnCompositeThumbnailData = MyBase.Columns("CompositeThumbnailData")
            Me.columnParent_ID = MyBase.Columns("Parent_ID")
            Me.columnVirtualColumnsXML = MyBase.Columns("VirtualColumnsXML")
            Me.columnPlacementType = MyBase.Columns("PlacementType")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnCaption = New Global.System.Data.DataColumn("Caption", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaption)
            Me.columnSort = New Global.System.Data.DataColumn("Sort", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSort)
            Me.columnCompositeThumbnailData = New Global.System.Data.DataColumn("CompositeThumbnailData", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompositeThumbnailData)
            Me.columnParent_ID = New Global.System.Data.DataColumn("Parent_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParent_ID)
            Me.columnVirtualColumnsXML = New Global.System.Data.DataColumn("VirtualColumnsXML", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVirtualColumnsXML)
            Me.columnPlacementType = New Global.System.Data.DataColumn("PlacementType", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlacementType)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            Me.columnCaption.AllowDBNull = false
            Me.columnCaption.DefaultValue = CType("",String)
            Me.columnCaption.MaxLength = 64
            Me.columnSort.AllowDBNull = false
            Me.columnCompositeThumbnailData.AllowDBNull = false
            Me.columnParent_ID.AllowDBNull = false
            Me.columnVirtualColumnsXML.DefaultValue = CType("",String)
            Me.columnPlacementType.DefaultValue = CType(-1,Integer)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewLibraryNarrativePictureThumbnailsRow() As LibraryNarrativePictureThumbnailsRow
            Return CType(Me.NewRow,LibraryNarrativePictureThumbnailsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LibraryNarrativePictureThumbnailsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LibraryNarrativePictureThumbnailsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.LibraryNarrativePictureThumbnailsRowChangedEvent) Is Nothing) Then
                RaiseEvent LibraryNarrativePictureThumbnailsRowChanged(Me, New LibraryNarrativePictureThumbnailsRowChangeEvent(CType(e.Row,LibraryNarrativePictureThumbnailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.LibraryNarrativePictureThumbnailsRowChangingEvent) Is Nothing) Then
                RaiseEvent LibraryNarrativePictureThumbnailsRowChanging(Me, New LibraryNarrativePictureThumbnailsRowChangeEvent(CType(e.Row,LibraryNarrativePictureThumbnailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.LibraryNarrativePictureThumbnailsRowDeletedEvent) Is Nothing) Then
                RaiseEvent LibraryNarrativePictureThumbnailsRowDeleted(Me, New LibraryNarrativePictureThumbnailsRowChangeEvent(CType(e.Row,LibraryNarrativePictureThumbnailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.LibraryNarrativePictureThumbnailsRowDeletingEvent) Is Nothing) Then
                RaiseEvent LibraryNarrativePictureThumbnailsRowDeleting(Me, New LibraryNarrativePictureThumbnailsRowChangeEvent(CType(e.Row,LibraryNarrativePictureThumbnailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveLibraryNarrativePictureThumbnailsRow(ByVal row As LibraryNarrativePictureThumbnailsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As LibraryAccess = New LibraryAccess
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
            attribute2.FixedValue = "LibraryNarrativePictureThumbnailsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
        
        Public Overrides Sub EndInit()
            MyBase.EndInit
            Me.VirtualColumnManager = New BriroZo.DAL.VirtualColumns.VirtualColumnManager(Me, Me.VirtualColumnsXMLColumn, New Global.System.Data.DataColumn() {Me.PlacementTypeColumn})
        End Sub
        
        Private Sub Me_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            
            Dim rowLibraryNarrativePictureThumbnailsRow As LibraryNarrativePictureThumbnailsRow = CType((e.Row),LibraryNarrativePictureThumbnailsRow)
            
            Dim columnName As String = e.Column.ColumnName
            If (columnName = CompositeThumbnailDataColumn.ColumnName) Then
                rowLibraryNarrativePictureThumbnailsRow._CompositeThumbnail = Nothing
            End If
            rowLibraryNarrativePictureThumbnailsRow = Nothing
            End Sub
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class LibraryItemBranchDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnLibrary_ID As Global.System.Data.DataColumn
        
        Private columnLibrary_Name As Global.System.Data.DataColumn
        
        Private columnLibrarySection_ID As Global.System.Data.DataColumn
        
        Private columnLibrarySection_Name As Global.System.Data.DataColumn
        
        Private columnLibraryCategory_ID As Global.System.Data.DataColumn
        
        Private columnLibraryCategory_Name As Global.System.Data.DataColumn
        
        Private columnLibraryComponent_ID As Global.System.Data.DataColumn
        
        Private columnLibraryComponent_Name As Global.System.Data.DataColumn
        
        Private columnLibraryNarrative_ID As Global.System.Data.DataColumn
        
        Private columnLibraryNarrative_Summary As Global.System.Data.DataColumn
        
        Public Event LibraryItemBranchRowChanging As LibraryItemBranchRowChangeEventHandler
        
        Public Event LibraryItemBranchRowChanged As LibraryItemBranchRowChangeEventHandler
        
        Public Event LibraryItemBranchRowDeleting As LibraryItemBranchRowChangeEventHandler
        
        Public Event LibraryItemBranchRowDeleted As LibraryItemBranchRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "LibraryItemBranch"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
    End Class
    
End Class
