Option Strict Off
Option Explicit On

Partial Public Class LibraryAccess
    Inherits Global.System.Data.DataSet
    
    Public Delegate Sub LibrariesRowChangeEventHandler(ByVal sender As Object, ByVal e As LibrariesRowChangeEvent)
    
    Public Delegate Sub LibraryCategoriesRowChangeEventHandler(ByVal sender As Object, ByVal e As LibraryCategoriesRowChangeEvent)
    
    Public Delegate Sub LibraryComponentsRowChangeEventHandler(ByVal sender As Object, ByVal e As LibraryComponentsRowChangeEvent)
    
    Public Delegate Sub LibraryNarrativesRowChangeEventHandler(ByVal sender As Object, ByVal e As LibraryNarrativesRowChangeEvent)
    
    Public Delegate Sub LibraryNarrativePicturesRowChangeEventHandler(ByVal sender As Object, ByVal e As LibraryNarrativePicturesRowChangeEvent)
    
    Public Delegate Sub LibraryNarrativePictureThumbnailsRowChangeEventHandler(ByVal sender As Object, ByVal e As LibraryNarrativePictureThumbnailsRowChangeEvent)
    
    Public Delegate Sub LibrarySectionsRowChangeEventHandler(ByVal sender As Object, ByVal e As LibrarySectionsRowChangeEvent)
    
    Public Delegate Sub LibraryItemBranchRowChangeEventHandler(ByVal sender As Object, ByVal e As LibraryItemBranchRowChangeEvent)
    
    Public Delegate Sub SelectedNarrativesRowChangeEventHandler(ByVal sender As Object, ByVal e As SelectedNarrativesRowChangeEvent)
    
    Partial Public Class LibraryComponentsRowChangeEvent
        Inherits Global.System.EventArgs
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As LibraryComponentsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As LibraryComponentsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LibraryNarrativesRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As LibraryNarrativesRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As LibraryNarrativesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As LibraryNarrativesRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LibraryNarrativePicturesRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As LibraryNarrativePicturesRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As LibraryNarrativePicturesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As LibraryNarrativePicturesRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LibraryNarrativePictureThumbnailsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As LibraryNarrativePictureThumbnailsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As LibraryNarrativePictureThumbnailsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As LibraryNarrativePictureThumbnailsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LibraryItemBranchRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As LibraryItemBranchRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As LibraryItemBranchRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As LibraryItemBranchRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SelectedNarrativesRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As SelectedNarrativesRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As SelectedNarrativesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As SelectedNarrativesRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
