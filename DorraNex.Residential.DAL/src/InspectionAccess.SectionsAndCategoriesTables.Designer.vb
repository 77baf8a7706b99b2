Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class InspectionAccess
    Inherits Global.System.Data.DataSet
    
    Partial Public Class InspectionSectionsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SyncLibraryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyncLibrary
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VirtualColumnsXMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVirtualColumnsXML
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As InspectionSectionsRow
            Get
                Return CType(Me.Rows(index),InspectionSectionsRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddInspectionSectionsRow(ByVal row As InspectionSectionsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddInspectionSectionsRow(ByVal LibraryItem_ID As Integer, ByVal Parent_ID As Integer, ByVal Name As String, ByVal Sort As Integer, ByVal Notes As String, ByVal ItemState As Integer, ByVal SyncLibrary As Boolean, ByVal VirtualColumnsXML As String) As InspectionSectionsRow
            Dim rowInspectionSectionsRow As InspectionSectionsRow = CType(Me.NewRow,InspectionSectionsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, LibraryItem_ID, Parent_ID, Name, Sort, Notes, ItemState, SyncLibrary, VirtualColumnsXML}
            rowInspectionSectionsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowInspectionSectionsRow)
            Return rowInspectionSectionsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As InspectionSectionsRow
            Return CType(Me.Rows.Find(New Object() {ID}),InspectionSectionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As InspectionSectionsDataTable = CType(MyBase.Clone,InspectionSectionsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InspectionSectionsDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnLibraryItem_ID = MyBase.Columns("LibraryItem_ID")
            Me.columnParent_ID = MyBase.Columns("Parent_ID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnSort = MyBase.Columns("Sort")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnItemState = MyBase.Columns("ItemState")
            Me.columnSyncLibrary = MyBase.Columns("SyncLibrary")
            Me.columnVirtualColumnsXML = MyBase.Columns("VirtualColumnsXML")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnLibraryItem_ID = New Global.System.Data.DataColumn("LibraryItem_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLibraryItem_ID)
            Me.columnParent_ID = New Global.System.Data.DataColumn("Parent_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParent_ID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnSort = New Global.System.Data.DataColumn("Sort", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSort)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnItemState = New Global.System.Data.DataColumn("ItemState", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemState)
            Me.columnSyncLibrary = New Global.System.Data.DataColumn("SyncLibrary", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyncLibrary)
            Me.columnVirtualColumnsXML = New Global.System.Data.DataColumn("VirtualColumnsXML", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVirtualColumnsXML)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            Me.columnParent_ID.AllowDBNull = false
            Me.columnName.AllowDBNull = false
            Me.columnName.DefaultValue = CType("",String)
            Me.columnName.MaxLength = 64
            Me.columnSort.AllowDBNull = false
            Me.columnNotes.DefaultValue = CType("",String)
            Me.columnNotes.MaxLength = 2147483647
            Me.columnItemState.AllowDBNull = false
            Me.columnItemState.DefaultValue = CType(0,Integer)
            Me.columnSyncLibrary.AllowDBNull = false
            Me.columnSyncLibrary.DefaultValue = CType(false,Boolean)
            Me.columnVirtualColumnsXML.MaxLength = 2147483647
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewInspectionSectionsRow() As InspectionSectionsRow
            Return CType(Me.NewRow,InspectionSectionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InspectionSectionsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InspectionSectionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.InspectionSectionsRowChangedEvent) Is Nothing) Then
                RaiseEvent InspectionSectionsRowChanged(Me, New InspectionSectionsRowChangeEvent(CType(e.Row,InspectionSectionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.InspectionSectionsRowChangingEvent) Is Nothing) Then
                RaiseEvent InspectionSectionsRowChanging(Me, New InspectionSectionsRowChangeEvent(CType(e.Row,InspectionSectionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.InspectionSectionsRowDeletedEvent) Is Nothing) Then
                RaiseEvent InspectionSectionsRowDeleted(Me, New InspectionSectionsRowChangeEvent(CType(e.Row,InspectionSectionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.InspectionSectionsRowDeletingEvent) Is Nothing) Then
                RaiseEvent InspectionSectionsRowDeleting(Me, New InspectionSectionsRowChangeEvent(CType(e.Row,InspectionSectionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveInspectionSectionsRow(ByVal row As InspectionSectionsRow)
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
            attribute2.FixedValue = "InspectionSectionsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
        
        Public Overrides Sub EndInit()
            MyBase.EndInit
            Me.VirtualColumnManager = New BriroZo.DAL.VirtualColumns.VirtualColumnManager(CType(Me,Global.System.Data.DataTable), Me.VirtualColumnsXMLColumn, New Global.System.Data.DataColumn() {Me.NotesColumn})
        End Sub
        
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class InspectionCategoriesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnParent_ID As Global.System.Data.DataColumn
        
        Private columnLibraryItem_ID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnSort As Global.System.Data.DataColumn
        
        Private columnItemState As Global.System.Data.DataColumn
        
        Private columnSyncLibrary As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
        Private columnVirtualColumnsXML As Global.System.Data.DataColumn
        
        Public Event InspectionCategoriesRowChanging As InspectionCategoriesRowChangeEventHandler
        
        Public Event InspectionCategoriesRowChanged As InspectionCategoriesRowChangeEventHandler
        
        Public Event InspectionCategoriesRowDeleting As InspectionCategoriesRowChangeEventHandler
        
        Public Event InspectionCategoriesRowDeleted As InspectionCategoriesRowChangeEventHandler
        
        Private VirtualColumnManager As BriroZo.DAL.VirtualColumns.VirtualColumnManager
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "InspectionCategories"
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
        Public ReadOnly Property Parent_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParent_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LibraryItem_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLibraryItem_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSort
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SyncLibraryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyncLibrary
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VirtualColumnsXMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVirtualColumnsXML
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As InspectionCategoriesRow
            Get
                Return CType(Me.Rows(index),InspectionCategoriesRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddInspectionCategoriesRow(ByVal row As InspectionCategoriesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddInspectionCategoriesRow(ByVal Parent_ID As Integer, ByVal LibraryItem_ID As Integer, ByVal Name As String, ByVal Sort As Integer, ByVal ItemState As Integer, ByVal SyncLibrary As Boolean, ByVal Notes As String, ByVal VirtualColumnsXML As String) As InspectionCategoriesRow
            Dim rowInspectionCategoriesRow As InspectionCategoriesRow = CType(Me.NewRow,InspectionCategoriesRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Parent_ID, LibraryItem_ID, Name, Sort, ItemState, SyncLibrary, Notes, VirtualColumnsXML}
            rowInspectionCategoriesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowInspectionCategoriesRow)
            Return rowInspectionCategoriesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As InspectionCategoriesRow
            Return CType(Me.Rows.Find(New Object() {ID}),InspectionCategoriesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As InspectionCategoriesDataTable = CType(MyBase.Clone,InspectionCategoriesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InspectionCategoriesDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnParent_ID = MyBase.Columns("Parent_ID")
            Me.columnLibraryItem_ID = MyBase.Columns("LibraryItem_ID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnSort = MyBase.Columns("Sort")
            Me.columnItemState = MyBase.Columns("ItemState")
            Me.columnSyncLibrary = MyBase.Columns("SyncLibrary")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnVirtualColumnsXML = MyBase.Columns("VirtualColumnsXML")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnParent_ID = New Global.System.Data.DataColumn("Parent_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParent_ID)
            Me.columnLibraryItem_ID = New Global.System.Data.DataColumn("LibraryItem_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLibraryItem_ID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnSort = New Global.System.Data.DataColumn("Sort", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSort)
            Me.columnItemState = New Global.System.Data.DataColumn("ItemState", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemState)
            Me.columnSyncLibrary = New Global.System.Data.DataColumn("SyncLibrary", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyncLibrary)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnVirtualColumnsXML = New Global.System.Data.DataColumn("VirtualColumnsXML", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVirtualColumnsXML)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            Me.columnParent_ID.AllowDBNull = false
            Me.columnName.AllowDBNull = false
            Me.columnName.DefaultValue = CType("",String)
            Me.columnName.MaxLength = 64
            Me.columnSort.AllowDBNull = false
            Me.columnItemState.AllowDBNull = false
            Me.columnItemState.DefaultValue = CType(0,Integer)
            Me.columnSyncLibrary.AllowDBNull = false
            Me.columnSyncLibrary.DefaultValue = CType(false,Boolean)
            Me.columnNotes.DefaultValue = CType("",String)
            Me.columnNotes.MaxLength = 2147483647
            Me.columnVirtualColumnsXML.MaxLength = 2147483647
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewInspectionCategoriesRow() As InspectionCategoriesRow
            Return CType(Me.NewRow,InspectionCategoriesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InspectionCategoriesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InspectionCategoriesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.InspectionCategoriesRowChangedEvent) Is Nothing) Then
                RaiseEvent InspectionCategoriesRowChanged(Me, New InspectionCategoriesRowChangeEvent(CType(e.Row,InspectionCategoriesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.InspectionCategoriesRowChangingEvent) Is Nothing) Then
                RaiseEvent InspectionCategoriesRowChanging(Me, New InspectionCategoriesRowChangeEvent(CType(e.Row,InspectionCategoriesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.InspectionCategoriesRowDeletedEvent) Is Nothing) Then
                RaiseEvent InspectionCategoriesRowDeleted(Me, New InspectionCategoriesRowChangeEvent(CType(e.Row,InspectionCategoriesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.InspectionCategoriesRowDeletingEvent) Is Nothing) Then
                RaiseEvent InspectionCategoriesRowDeleting(Me, New InspectionCategoriesRowChangeEvent(CType(e.Row,InspectionCategoriesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveInspectionCategoriesRow(ByVal row As InspectionCategoriesRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
