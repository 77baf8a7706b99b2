Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class LibraryAccess
    Inherits Global.System.Data.DataSet
    
    Partial Public Class LibraryItemBranchDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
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
        Public ReadOnly Property Library_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLibrary_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Library_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLibrary_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LibrarySection_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLibrarySection_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LibrarySection_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLibrarySection_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LibraryCategory_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLibraryCategory_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LibraryCategory_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLibraryCategory_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LibraryComponent_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLibraryComponent_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LibraryComponent_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLibraryComponent_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LibraryNarrative_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLibraryNarrative_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LibraryNarrative_SummaryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLibraryNarrative_Summary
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As LibraryItemBranchRow
            Get
                Return CType(Me.Rows(index),LibraryItemBranchRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddLibraryItemBranchRow(ByVal row As LibraryItemBranchRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddLibraryItemBranchRow( _
                    ByVal Library_ID As Integer,  _
                    ByVal Library_Name As String,  _
                    ByVal LibrarySection_ID As Integer,  _
                    ByVal LibrarySection_Name As String,  _
                    ByVal LibraryCategory_ID As Integer,  _
                    ByVal LibraryCategory_Name As String,  _
                    ByVal LibraryComponent_ID As Integer,  _
                    ByVal LibraryComponent_Name As String,  _
                    ByVal LibraryNarrative_ID As Integer,  _
                    ByVal LibraryNarrative_Summary As String) As LibraryItemBranchRow
            Dim rowLibraryItemBranchRow As LibraryItemBranchRow = CType(Me.NewRow,LibraryItemBranchRow)
            Dim columnValuesArray() As Object = New Object() {Library_ID, Library_Name, LibrarySection_ID, LibrarySection_Name, LibraryCategory_ID, LibraryCategory_Name, LibraryComponent_ID, LibraryComponent_Name, LibraryNarrative_ID, LibraryNarrative_Summary}
            rowLibraryItemBranchRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowLibraryItemBranchRow)
            Return rowLibraryItemBranchRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As LibraryItemBranchDataTable = CType(MyBase.Clone,LibraryItemBranchDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New LibraryItemBranchDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnLibrary_ID = MyBase.Columns("Library_ID")
            Me.columnLibrary_Name = MyBase.Columns("Library_Name")
            Me.columnLibrarySection_ID = MyBase.Columns("LibrarySection_ID")
            Me.columnLibrarySection_Name = MyBase.Columns("LibrarySection_Name")
            Me.columnLibraryCategory_ID = MyBase.Columns("LibraryCategory_ID")
            Me.columnLibraryCategory_Name = MyBase.Columns("LibraryCategory_Name")
            Me.columnLibraryComponent_ID = MyBase.Columns("LibraryComponent_ID")
            Me.columnLibraryComponent_Name = MyBase.Columns("LibraryComponent_Name")
            Me.columnLibraryNarrative_ID = MyBase.Columns("LibraryNarrative_ID")
            Me.columnLibraryNarrative_Summary = MyBase.Columns("LibraryNarrative_Summary")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnLibrary_ID = New Global.System.Data.DataColumn("Library_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLibrary_ID)
            Me.columnLibrary_Name = New Global.System.Data.DataColumn("Library_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLibrary_Name)
            Me.columnLibrarySection_ID = New Global.System.Data.DataColumn("LibrarySection_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLibrarySection_ID)
            Me.columnLibrarySection_Name = New Global.System.Data.DataColumn("LibrarySection_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLibrarySection_Name)
            Me.columnLibraryCategory_ID = New Global.System.Data.DataColumn("LibraryCategory_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLibraryCategory_ID)
            Me.columnLibraryCategory_Name = New Global.System.Data.DataColumn("LibraryCategory_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLibraryCategory_Name)
            Me.columnLibraryComponent_ID = New Global.System.Data.DataColumn("LibraryComponent_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLibraryComponent_ID)
            Me.columnLibraryComponent_Name = New Global.System.Data.DataColumn("LibraryComponent_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLibraryComponent_Name)
            Me.columnLibraryNarrative_ID = New Global.System.Data.DataColumn("LibraryNarrative_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLibraryNarrative_ID)
            Me.columnLibraryNarrative_Summary = New Global.System.Data.DataColumn("LibraryNarrative_Summary", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLibraryNarrative_Summary)
            Me.columnLibrary_Name.DefaultValue = CType("",String)
            Me.columnLibrary_Name.MaxLength = 64
            Me.columnLibrarySection_Name.DefaultValue = CType("",String)
            Me.columnLibrarySection_Name.MaxLength = 64
            Me.columnLibraryCategory_Name.DefaultValue = CType("",String)
            Me.columnLibraryCategory_Name.MaxLength = 64
            Me.columnLibraryComponent_Name.DefaultValue = CType("",String)
            Me.columnLibraryComponent_Name.MaxLength = 64
            Me.columnLibraryNarrative_Summary.DefaultValue = CType("",String)
            Me.columnLibraryNarrative_Summary.MaxLength = 256
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewLibraryItemBranchRow() As LibraryItemBranchRow
            Return CType(Me.NewRow,LibraryItemBranchRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LibraryItemBranchRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LibraryItemBranchRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.LibraryItemBranchRowChangedEvent) Is Nothing) Then
                RaiseEvent LibraryItemBranchRowChanged(Me, New LibraryItemBranchRowChangeEvent(CType(e.Row,LibraryItemBranchRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.LibraryItemBranchRowChangingEvent) Is Nothing) Then
                RaiseEvent LibraryItemBranchRowChanging(Me, New LibraryItemBranchRowChangeEvent(CType(e.Row,LibraryItemBranchRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.LibraryItemBranchRowDeletedEvent) Is Nothing) Then
                RaiseEvent LibraryItemBranchRowDeleted(Me, New LibraryItemBranchRowChangeEvent(CType(e.Row,LibraryItemBranchRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.LibraryItemBranchRowDeletingEvent) Is Nothing) Then
                RaiseEvent LibraryItemBranchRowDeleting(Me, New LibraryItemBranchRowChangeEvent(CType(e.Row,LibraryItemBranchRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveLibraryItemBranchRow(ByVal row As LibraryItemBranchRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As LibraryAccess = New LibraryAccess()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "LibraryItemBranchDataTable"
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
        Public Overloads Function AddSelectedNarrativesRow( _
                    ByVal Section_Name As String,  _
                    ByVal Category_Name As String,  _
                    ByVal Component_Name As String,  _
                    ByVal Narrative_Summary As String,  _
                    ByVal Narrative_FullText As String,  _
                    ByVal Narrative_Type As String) As SelectedNarrativesRow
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
            Return New SelectedNarrativesDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSection_ID = MyBase.Columns("Section_ID")
            Me.columnSection_Name = MyBase.Columns("Section_Name")
            Me.columnCategory_ID = MyBase.Columns("Category_ID")
            Me.columnCategory_Name = MyBase.Columns("Category_Name")
            Me.columnComponent_ID = MyBase.Columns("Component_ID")
            Me.columnComponent_Name = MyBase.Columns("Component_Name")
            Me.columnNarrative_ID = MyBase.Columns("Narrative_ID")
            Me.columnNarrative_Summary = MyBase.Columns("Narrative_Summary")
            Me.columnNarrative_FullText = MyBase.Columns("Narrative_FullText")
            Me.columnNarrative_Type = MyBase.Columns("Narrative_Type")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnSection_ID = New Global.System.Data.DataColumn("Section_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSection_ID)
            Me.columnSection_Name = New Global.System.Data.DataColumn("Section_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSection_Name)
            Me.columnCategory_ID = New Global.System.Data.DataColumn("Category_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategory_ID)
            Me.columnCategory_Name = New Global.System.Data.DataColumn("Category_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategory_Name)
            Me.columnComponent_ID = New Global.System.Data.DataColumn("Component_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComponent_ID)
            Me.columnComponent_Name = New Global.System.Data.DataColumn("Component_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComponent_Name)
            Me.columnNarrative_ID = New Global.System.Data.DataColumn("Narrative_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNarrative_ID)
            Me.columnNarrative_Summary = New Global.System.Data.DataColumn("Narrative_Summary", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNarrative_Summary)
            Me.columnNarrative_FullText = New Global.System.Data.DataColumn("Narrative_FullText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNarrative_FullText)
            Me.columnNarrative_Type = New Global.System.Data.DataColumn("Narrative_Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNarrative_Type)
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
            If (Not (Me.SelectedNarrativesRowChangedEvent) Is Nothing) Then
                RaiseEvent SelectedNarrativesRowChanged(Me, New SelectedNarrativesRowChangeEvent(CType(e.Row,SelectedNarrativesRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
