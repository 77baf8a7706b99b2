Option Strict Off
Option Explicit On

Partial Public Class TransportInspectionDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class InspectionContactsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PhotoData() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableInspectionContacts.PhotoDataColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhotoData' in table 'InspectionContacts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionContacts.PhotoDataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsClientRepresentative() As Boolean
            Get
                Return CType(Me(Me.tableInspectionContacts.IsClientRepresentativeColumn),Boolean)
            End Get
            Set
                Me(Me.tableInspectionContacts.IsClientRepresentativeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableInspectionContacts.SortColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionContacts.SortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionContacts.VirtualColumnsXMLColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionContacts.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InspectionsRow() As InspectionsRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_Inspections_InspectionContacts")),InspectionsRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_Inspections_InspectionContacts"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableInspectionContacts.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tableInspectionContacts.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompanyNull() As Boolean
            Return Me.IsNull(Me.tableInspectionContacts.CompanyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompanyNull()
            Me(Me.tableInspectionContacts.CompanyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhotoDataNull() As Boolean
            Return Me.IsNull(Me.tableInspectionContacts.PhotoDataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhotoDataNull()
            Me(Me.tableInspectionContacts.PhotoDataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableInspectionContacts.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableInspectionContacts.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class VersionRow
        Inherits Global.System.Data.DataRow
        
        Private tableVersion As VersionDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVersion = CType(Me.Table,VersionDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableVersion.VirtualColumnsXMLColumn),String)
                End If
            End Get
            Set
                Me(Me.tableVersion.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableVersion.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableVersion.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class InspectionsRow
        Inherits Global.System.Data.DataRow
        
        Private tableInspections As InspectionsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInspections = CType(Me.Table,InspectionsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableInspections.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspections.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Return CType(Me(Me.tableInspections.NameColumn),String)
            End Get
            Set
                Me(Me.tableInspections.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Library_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInspections.Library_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Library_ID' in table 'Inspections' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspections.Library_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Invoice_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInspections.Invoice_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ID' in table 'Inspections' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspections.Invoice_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CoverImageData() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableInspections.CoverImageDataColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoverImageData' in table 'Inspections' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspections.CoverImageDataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CoverImageThumbnailData() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableInspections.CoverImageThumbnailDataColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoverImageThumbnailData' in table 'Inspections' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspections.CoverImageThumbnailDataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChildSectionsLoaded() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableInspections.ChildSectionsLoadedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChildSectionsLoaded' in table 'Inspections' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspections.ChildSectionsLoadedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChildDocumentsLoaded() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableInspections.ChildDocumentsLoadedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChildDocumentsLoaded' in table 'Inspections' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspections.ChildDocumentsLoadedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChildGeneralCommentsLoaded() As Boolean
            Get
                Return CType(Me(Me.tableInspections.ChildGeneralCommentsLoadedColumn),Boolean)
            End Get
            Set
                Me(Me.tableInspections.ChildGeneralCommentsLoadedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sort() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInspections.SortColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sort' in table 'Inspections' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspections.SortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PrintOptionsXML() As String
            Get
                If Me.IsPrintOptionsXMLNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspections.PrintOptionsXMLColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspections.PrintOptionsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspections.VirtualColumnsXMLColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspections.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Library_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableInspections.Library_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Library_Name' in table 'Inspections' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspections.Library_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLibrary_IDNull() As Boolean
            Return Me.IsNull(Me.tableInspections.Library_IDColumn)
        End Function
        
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
        Public Function IsCoverImageDataNull() As Boolean
            Return Me.IsNull(Me.tableInspections.CoverImageDataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoverImageDataNull()
            Me(Me.tableInspections.CoverImageDataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoverImageThumbnailDataNull() As Boolean
            Return Me.IsNull(Me.tableInspections.CoverImageThumbnailDataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoverImageThumbnailDataNull()
            Me(Me.tableInspections.CoverImageThumbnailDataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChildSectionsLoadedNull() As Boolean
            Return Me.IsNull(Me.tableInspections.ChildSectionsLoadedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChildSectionsLoadedNull()
            Me(Me.tableInspections.ChildSectionsLoadedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChildDocumentsLoadedNull() As Boolean
            Return Me.IsNull(Me.tableInspections.ChildDocumentsLoadedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChildDocumentsLoadedNull()
            Me(Me.tableInspections.ChildDocumentsLoadedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSortNull() As Boolean
            Return Me.IsNull(Me.tableInspections.SortColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSortNull()
            Me(Me.tableInspections.SortColumn) = Global.System.Convert.DBNull
        End Sub
        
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLibrary_NameNull() As Boolean
            Return Me.IsNull(Me.tableInspections.Library_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLibrary_NameNull()
            Me(Me.tableInspections.Library_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetInspectionContactsRows() As InspectionContactsRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("FK_Inspections_InspectionContacts")),InspectionContactsRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetInspectionDocumentsRows() As InspectionDocumentsRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("FK_Inspections_InspectionDocuments")),InspectionDocumentsRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class InspectionGeneralCommentsRow
        Inherits Global.System.Data.DataRow
        
        Private tableInspectionGeneralComments As InspectionGeneralCommentsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInspectionGeneralComments = CType(Me.Table,InspectionGeneralCommentsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionGeneralComments.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionGeneralComments.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parent_ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionGeneralComments.Parent_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionGeneralComments.Parent_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LibraryItem_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInspectionGeneralComments.LibraryItem_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LibraryItem_ID' in table 'InspectionGeneralComments' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionGeneralComments.LibraryItem_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableInspectionGeneralComments.SortColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionGeneralComments.SortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Selected() As Boolean
            Get
                Return CType(Me(Me.tableInspectionGeneralComments.SelectedColumn),Boolean)
            End Get
            Set
                Me(Me.tableInspectionGeneralComments.SelectedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Summary() As String
            Get
                Return CType(Me(Me.tableInspectionGeneralComments.SummaryColumn),String)
            End Get
            Set
                Me(Me.tableInspectionGeneralComments.SummaryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FullText() As String
            Get
                Return CType(Me(Me.tableInspectionGeneralComments.FullTextColumn),String)
            End Get
            Set
                Me(Me.tableInspectionGeneralComments.FullTextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                Try 
                    Return CType(Me(Me.tableInspectionGeneralComments.VirtualColumnsXMLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VirtualColumnsXML' in table 'InspectionGeneralComments' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionGeneralComments.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LibraryItem_Summary() As String
            Get
                Try 
                    Return CType(Me(Me.tableInspectionGeneralComments.LibraryItem_SummaryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LibraryItem_Summary' in table 'InspectionGeneralComments"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionGeneralComments.LibraryItem_SummaryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLibraryItem_IDNull() As Boolean
            Return Me.IsNull(Me.tableInspectionGeneralComments.LibraryItem_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLibraryItem_IDNull()
            Me(Me.tableInspectionGeneralComments.LibraryItem_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableInspectionGeneralComments.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableInspectionGeneralComments.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLibraryItem_SummaryNull() As Boolean
            Return Me.IsNull(Me.tableInspectionGeneralComments.LibraryItem_SummaryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLibraryItem_SummaryNull()
            Me(Me.tableInspectionGeneralComments.LibraryItem_SummaryColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class InvoicesRow
        Inherits Global.System.Data.DataRow
        
        Private tableInvoices As InvoicesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInvoices = CType(Me.Table,InvoicesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableInvoices.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInvoices.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactPhotoData() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableInvoices.ContactPhotoDataColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContactPhotoData' in table 'Invoices' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoices.ContactPhotoDataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInvoices.VirtualColumnsXMLColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInvoices.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Inspection_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInvoices.Inspection_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Inspection_ID' in table 'Invoices' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoices.Inspection_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactPhotoDataNull() As Boolean
            Return Me.IsNull(Me.tableInvoices.ContactPhotoDataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactPhotoDataNull()
            Me(Me.tableInvoices.ContactPhotoDataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableInvoices.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableInvoices.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInspection_IDNull() As Boolean
            Return Me.IsNull(Me.tableInvoices.Inspection_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInspection_IDNull()
            Me(Me.tableInvoices.Inspection_IDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class InvoiceLineItemsRow
        Inherits Global.System.Data.DataRow
        
        Private tableInvoiceLineItems As InvoiceLineItemsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInvoiceLineItems = CType(Me.Table,InvoiceLineItemsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableInvoiceLineItems.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInvoiceLineItems.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Invoice_ID() As Integer
            Get
                Return CType(Me(Me.tableInvoiceLineItems.Invoice_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInvoiceLineItems.Invoice_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Quantity() As Integer
            Get
                Return CType(Me(Me.tableInvoiceLineItems.QuantityColumn),Integer)
            End Get
            Set
                Me(Me.tableInvoiceLineItems.QuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Return CType(Me(Me.tableInvoiceLineItems.DescriptionColumn),String)
            End Get
            Set
                Me(Me.tableInvoiceLineItems.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cost() As Decimal
            Get
                Return CType(Me(Me.tableInvoiceLineItems.CostColumn),Decimal)
            End Get
            Set
                Me(Me.tableInvoiceLineItems.CostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsTaxable() As Boolean
            Get
                Return CType(Me(Me.tableInvoiceLineItems.IsTaxableColumn),Boolean)
            End Get
            Set
                Me(Me.tableInvoiceLineItems.IsTaxableColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
