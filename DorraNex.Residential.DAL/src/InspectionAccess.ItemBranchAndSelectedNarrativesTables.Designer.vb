Option Compare Text

Partial Public Class InspectionAccess
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class InspectionItemBranchDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As InspectionItemBranchRow
            Get
                Return CType(Me.Rows(index),InspectionItemBranchRow)
            End Get
        End Property
        
        Public Event InspectionItemBranchRowChanging As InspectionItemBranchRowChangeEventHandler
        
        Public Event InspectionItemBranchRowChanged As InspectionItemBranchRowChangeEventHandler
        
        Public Event InspectionItemBranchRowDeleting As InspectionItemBranchRowChangeEventHandler
        
        Public Event InspectionItemBranchRowDeleted As InspectionItemBranchRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddInspectionItemBranchRow(ByVal row As InspectionItemBranchRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddInspectionItemBranchRow(ByVal Inspection_ID As Integer, ByVal Inspection_Name As String, ByVal InspectionSection_ID As Integer, ByVal InspectionSection_Name As String, ByVal InspectionCategory_ID As Integer, ByVal InspectionCategory_Name As String, ByVal InspectionComponent_ID As Integer, ByVal InspectionComponent_Name As String, ByVal InspectionNarrative_ID As Integer, ByVal InspectionNarrative_Summary As String) As InspectionItemBranchRow
            Dim rowInspectionItemBranchRow As InspectionItemBranchRow = CType(Me.NewRow,InspectionItemBranchRow)
            Dim columnValuesArray() As Object = New Object() {Inspection_ID, Inspection_Name, InspectionSection_ID, InspectionSection_Name, InspectionCategory_ID, InspectionCategory_Name, InspectionComponent_ID, InspectionComponent_Name, InspectionNarrative_ID, InspectionNarrative_Summary}
            rowInspectionItemBranchRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowInspectionItemBranchRow)
            Return rowInspectionItemBranchRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As InspectionItemBranchDataTable = CType(MyBase.Clone,InspectionItemBranchDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return CType(New InspectionItemBranchDataTable,Global.System.Data.DataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnInspection_ID = Me.Columns("Inspection_ID")
            Me.columnInspection_Name = Me.Columns("Inspection_Name")
            Me.columnInspectionSection_ID = Me.Columns("InspectionSection_ID")
            Me.columnInspectionSection_Name = Me.Columns("InspectionSection_Name")
            Me.columnInspectionCategory_ID = Me.Columns("InspectionCategory_ID")
            Me.columnInspectionCategory_Name = Me.Columns("InspectionCategory_Name")
            Me.columnInspectionComponent_ID = Me.Columns("InspectionComponent_ID")
            Me.columnInspectionComponent_Name = Me.Columns("InspectionComponent_Name")
            Me.columnInspectionNarrative_ID = Me.Columns("InspectionNarrative_ID")
            Me.columnInspectionNarrative_Summary = Me.Columns("InspectionNarrative_Summary")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnInspection_ID = New Global.System.Data.DataColumn("Inspection_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnInspection_ID)
            Me.columnInspection_Name = New Global.System.Data.DataColumn("Inspection_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnInspection_Name)
            Me.columnInspectionSection_ID = New Global.System.Data.DataColumn("InspectionSection_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnInspectionSection_ID)
            Me.columnInspectionSection_Name = New Global.System.Data.DataColumn("InspectionSection_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnInspectionSection_Name)
            Me.columnInspectionCategory_ID = New Global.System.Data.DataColumn("InspectionCategory_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnInspectionCategory_ID)
            Me.columnInspectionCategory_Name = New Global.System.Data.DataColumn("InspectionCategory_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnInspectionCategory_Name)
            Me.columnInspectionComponent_ID = New Global.System.Data.DataColumn("InspectionComponent_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnInspectionComponent_ID)
            Me.columnInspectionComponent_Name = New Global.System.Data.DataColumn("InspectionComponent_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnInspectionComponent_Name)
            Me.columnInspectionNarrative_ID = New Global.System.Data.DataColumn("InspectionNarrative_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnInspectionNarrative_ID)
            Me.columnInspectionNarrative_Summary = New Global.System.Data.DataColumn("InspectionNarrative_Summary", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnInspectionNarrative_Summary)
            Me.columnInspection_Name.MaxLength = 64
            Me.columnInspectionSection_Name.MaxLength = 64
            Me.columnInspectionCategory_Name.MaxLength = 64
            Me.columnInspectionComponent_Name.MaxLength = 64
            Me.columnInspectionNarrative_Summary.MaxLength = 256
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewInspectionItemBranchRow() As InspectionItemBranchRow
            Return CType(Me.NewRow,InspectionItemBranchRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InspectionItemBranchRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InspectionItemBranchRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent InspectionItemBranchRowChanged(Me, New InspectionItemBranchRowChangeEvent(CType(e.Row,InspectionItemBranchRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent InspectionItemBranchRowChanging(Me, New InspectionItemBranchRowChangeEvent(CType(e.Row,InspectionItemBranchRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent InspectionItemBranchRowDeleted(Me, New InspectionItemBranchRowChangeEvent(CType(e.Row,InspectionItemBranchRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent InspectionItemBranchRowDeleting(Me, New InspectionItemBranchRowChangeEvent(CType(e.Row,InspectionItemBranchRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveInspectionItemBranchRow(ByVal row As InspectionItemBranchRow)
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
            attribute2.FixedValue = "InspectionItemBranchDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class SelectedNarrativesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnSection_ID As Global.System.Data.DataColumn
        
        Private columnSection_Name As Global.System.Data.DataColumn
        
        Private columnCategory_ID As Global.System.Data.DataColumn
        
        Private columnCategory_Name As Global.System.Data.DataColumn
        
        Private columnComponent_ID As Global.System.Data.DataColumn
        
        Private columnComponent_Name As Global.System.Data.DataColumn
        
        Private columnNarrative_ID As Global.System.Data.DataColumn
        
        Private columnNarrative_Summary As Global.System.Data.DataColumn
        
        Private columnNarrative_FullText As Global.System.Data.DataColumn
        
        Private columnNarrative_Type As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SelectedNarratives"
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
        Public ReadOnly Property Section_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSection_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Section_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSection_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Category_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Category_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Component_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComponent_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Component_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComponent_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Narrative_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNarrative_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Narrative_SummaryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNarrative_Summary
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Narrative_FullTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNarrative_FullText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Narrative_TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNarrative_Type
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As SelectedNarrativesRow
            Get
                Return CType(Me.Rows(index),SelectedNarrativesRow)
            End Get
        End Property
        
        Public Event SelectedNarrativesRowChanging As SelectedNarrativesRowChangeEventHandler
        
        Public Event SelectedNarrativesRowChanged As SelectedNarrativesRowChangeEventHandler
        
        Public Event SelectedNarrativesRowDeleting As SelectedNarrativesRowChangeEventHandler
        
        Public Event SelectedNarrativesRowDeleted As SelectedNarrativesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSelectedNarrativesRow(ByVal row As SelectedNarrativesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSelectedNarrativesRow(ByVal Section_Name As String, ByVal Category_Name As String, ByVal Component_Name As String, ByVal Narrative_Summary As String, ByVal Narrative_FullText As String, ByVal Narrative_Type As String) As SelectedNarrativesRow
            Dim rowSelectedNarrativesRow As SelectedNarrativesRow = CType(Me.NewRow,SelectedNarrativesRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Section_Name, Nothing, Category_Name, Nothing, Component_Name, Nothing, Narrative_Summary, Narrative_FullText, Narrative_Type}
            rowSelectedNarrativesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSelectedNarrativesRow)
            Return rowSelectedNarrativesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindBySection_IDCategory_IDComponent_IDNarrative_ID(ByVal Section_ID As Integer, ByVal Category_ID As Integer, ByVal Component_ID As Integer, ByVal Narrative_ID As Integer) As SelectedNarrativesRow
            Return CType(Me.Rows.Find(New Object() {Section_ID, Category_ID, Component_ID, Narrative_ID}),SelectedNarrativesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SelectedNarrativesDataTable = CType(MyBase.Clone,SelectedNarrativesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return CType(New SelectedNarrativesDataTable,Global.System.Data.DataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSection_ID = Me.Columns("Section_ID")
            Me.columnSection_Name = Me.Columns("Section_Name")
            Me.columnCategory_ID = Me.Columns("Category_ID")
            Me.columnCategory_Name = Me.Columns("Category_Name")
            Me.columnComponent_ID = Me.Columns("Component_ID")
            Me.columnComponent_Name = Me.Columns("Component_Name")
            Me.columnNarrative_ID = Me.Columns("Narrative_ID")
            Me.columnNarrative_Summary = Me.Columns("Narrative_Summary")
            Me.columnNarrative_FullText = Me.Columns("Narrative_FullText")
            Me.columnNarrative_Type = Me.Columns("Narrative_Type")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnSection_ID = New Global.System.Data.DataColumn("Section_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnSection_ID)
            Me.columnSection_Name = New Global.System.Data.DataColumn("Section_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnSection_Name)
            Me.columnCategory_ID = New Global.System.Data.DataColumn("Category_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCategory_ID)
            Me.columnCategory_Name = New Global.System.Data.DataColumn("Category_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCategory_Name)
            Me.columnComponent_ID = New Global.System.Data.DataColumn("Component_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnComponent_ID)
            Me.columnComponent_Name = New Global.System.Data.DataColumn("Component_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnComponent_Name)
            Me.columnNarrative_ID = New Global.System.Data.DataColumn("Narrative_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnNarrative_ID)
            Me.columnNarrative_Summary = New Global.System.Data.DataColumn("Narrative_Summary", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnNarrative_Summary)
            Me.columnNarrative_FullText = New Global.System.Data.DataColumn("Narrative_FullText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnNarrative_FullText)
            Me.columnNarrative_Type = New Global.System.Data.DataColumn("Narrative_Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnNarrative_Type)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnSection_ID, Me.columnCategory_ID, Me.columnComponent_ID, Me.columnNarrative_ID}, true))
            Me.columnSection_ID.AutoIncrement = true
            Me.columnSection_ID.AllowDBNull = false
            Me.columnSection_ID.ReadOnly = true
            Me.columnSection_Name.AllowDBNull = false
            Me.columnSection_Name.MaxLength = 64
            Me.columnCategory_ID.AutoIncrement = true
            Me.columnCategory_ID.AllowDBNull = false
            Me.columnCategory_ID.ReadOnly = true
            Me.columnCategory_Name.AllowDBNull = false
            Me.columnCategory_Name.MaxLength = 64
            Me.columnComponent_ID.AutoIncrement = true
            Me.columnComponent_ID.AllowDBNull = false
            Me.columnComponent_ID.ReadOnly = true
            Me.columnComponent_Name.AllowDBNull = false
            Me.columnComponent_Name.MaxLength = 64
            Me.columnNarrative_ID.AutoIncrement = true
            Me.columnNarrative_ID.AllowDBNull = false
            Me.columnNarrative_ID.ReadOnly = true
            Me.columnNarrative_Summary.AllowDBNull = false
            Me.columnNarrative_Summary.MaxLength = 256
            Me.columnNarrative_FullText.AllowDBNull = false
            Me.columnNarrative_FullText.MaxLength = 2147483647
            Me.columnNarrative_Type.AllowDBNull = false
            Me.columnNarrative_Type.MaxLength = 64
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSelectedNarrativesRow() As SelectedNarrativesRow
            Return CType(Me.NewRow,SelectedNarrativesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SelectedNarrativesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SelectedNarrativesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SelectedNarrativesRowChanged(Me, New SelectedNarrativesRowChangeEvent(CType(e.Row,SelectedNarrativesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SelectedNarrativesRowChanging(Me, New SelectedNarrativesRowChangeEvent(CType(e.Row,SelectedNarrativesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SelectedNarrativesRowDeleted(Me, New SelectedNarrativesRowChangeEvent(CType(e.Row,SelectedNarrativesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SelectedNarrativesRowDeleting(Me, New SelectedNarrativesRowChangeEvent(CType(e.Row,SelectedNarrativesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSelectedNarrativesRow(ByVal row As SelectedNarrativesRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
