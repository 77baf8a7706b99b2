Option Compare Text

Imports System.ComponentModel
Imports DorraNex.Common.Controls.Columns
Imports System.Data

Namespace Controls
''' <summary>
''' Component that prepares a SmartList's grid and re-raises its cell clicks with the row, column,
''' cell and bound DataRow attached.
''' </summary>
Public Class SmartListView
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

#End Region

    Public Event CellClicked(ByVal sender As Object, ByVal e As ExtendedCellEventArgs)
    ''' <summary>
    ''' Overrides must call this base method, or CellClicked is never raised.
    ''' </summary>
    Protected Overridable Sub OnCellClicked(ByVal e As ExtendedCellEventArgs)
        RaiseEvent CellClicked(Me, e)
    End Sub

    Public Event CellDoubleClicked(ByVal sender As Object, ByVal e As ExtendedCellEventArgs)
    Protected Overridable Sub OnCellDoubleClicked(ByVal e As ExtendedCellEventArgs)
        RaiseEvent CellDoubleClicked(Me, e)
    End Sub

    ' -----------------------
    ' Classes
    ' -----------------------
    Public Class ExtendedCellEventArgs : Inherits DataGridViewCellEventArgs

        Public ReadOnly DataGridView As DataGridView
        Public ReadOnly Row As DataGridViewRow
        Public ReadOnly DataRow As DataRow
        Public ReadOnly Column As DataGridViewColumn
        Public ReadOnly Cell As DataGridViewCell

        ''' <summary>
        ''' Column and Cell stay Nothing for a row header click. A bound row's item must have a Row
        ''' member, such as a DataRowView, because that lookup is resolved at run time.
        ''' </summary>
        Public Sub New(ByVal DataGridView As DataGridView, ByVal e As DataGridViewCellEventArgs)
            MyBase.New(e.ColumnIndex, e.RowIndex)
            Me.DataGridView = DataGridView
            Row = DataGridView.Rows(e.RowIndex)
            If e.ColumnIndex >= 0 Then
                Column = DataGridView.Columns(e.ColumnIndex)
                Cell = DataGridView(e.ColumnIndex, e.RowIndex)
            End If
            If Row.DataBoundItem IsNot Nothing Then DataRow = Row.DataBoundItem.Row
        End Sub

    End Class

    ' -----------------------
    ' Methods
    ' -----------------------
    Public Overridable Sub InitSmartList(ByVal slThis As SmartList)

        ' Handlers are added on every call, so initialising the same list twice raises each click
        ' event twice.
        With slThis.DataGridView
            AddHandler .CellClick, AddressOf DataGridViewCellClick
            AddHandler .CellDoubleClick, AddressOf DataGridViewCellDoubleClick
        End With

        Dim IDCol As New Columns.IDColumn

        ' -----------------------
        ' Configure view
        ' -----------------------
        With slThis.DataGridView
            ' Rows grow to fit tall or wrapped content but never shrink below the 19 pixel
            ' template height (Mono draws no text in a bordered first row of 18 pixels).
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            ' Turned off so that binding a data source adds no columns beyond those set up here
            ' and in subclasses.
            .AutoGenerateColumns = False
            .ColumnHeadersVisible = False
            With .RowTemplate
                .MinimumHeight = 19
                .DefaultCellStyle.Padding = New Padding(0)
            End With
            With .Columns
                ' Subclasses add their columns after calling this, since this clear drops any
                ' column added earlier.
                .Clear()
            End With
        End With


    End Sub

    Protected Overridable Sub DataGridViewCellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim customArgs As New ExtendedCellEventArgs(CType(sender, DataGridView), e)

        OnCellClicked(customArgs)

    End Sub

    Protected Overridable Sub DataGridViewCellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim customArgs As New ExtendedCellEventArgs(CType(sender, DataGridView), e)
        OnCellDoubleClicked(customArgs)
    End Sub

    ''' <summary>
    ''' Shows only the Name column and attaches no click handlers, so this setup raises no
    ''' CellClicked events.
    ''' </summary>
    Public Shared Sub ApplyDefaultView(ByVal slThis As SmartList)
        Dim colID As New Columns.IDColumn
        Dim colName As New TextColumn("Name", Nothing)

        With slThis.DataGridView
            .ColumnHeadersVisible = False
            With .RowTemplate
                .MinimumHeight = 18
                .DefaultCellStyle.Padding = New Padding(0)
            End With
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            With .Columns
                .Clear()
                .Add(colName)
            End With
        End With
    End Sub

End Class
End Namespace
