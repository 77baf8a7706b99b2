' Builds a user control that shows a two-column grid of caption labels and text boxes, one pair
' per field mapping, and copies values between those text boxes and a DataRow.
' MappingInfoDataTable holds each pair's Label, TextBox and target column name as a
' MappingInfoRow. MultiFieldEditor fills that table from its FieldMappings strings and places the
' controls in tlpMain through UpdateUI. ReadFrom and WriteTo pass from the editor to the table and
' then to each row, which reads or writes the column named by its DataField. DirtyStateManager is
' paused while values load, cleared after a write or relayout, and set by typing in any text box.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
Imports BriroZo

''' <summary>
''' Typed table whose rows carry live WinForms controls rather than plain data, so each row's Label
''' and TextBox are owned by that row.
''' </summary>
Public Class MappingInfoDataTable
    Inherits DataTable
    Implements Interfaces.IReadWriteRowValues

    ' ====================
    '   Specialized Columns
    ' ====================
    Public ReadOnly LabelColumn As DataColumn = Columns.Add("Label", GetType(Label))
    ''' <summary>
    ''' Column values are added as field initializers, so every table gets these three columns in
    ''' this order before any row is built.
    ''' </summary>
    Public ReadOnly TextBoxColumn As DataColumn = Columns.Add("TextBox", GetType(TextBox))
    Public ReadOnly DataFieldColumn As DataColumn = Columns.Add("DataField", GetType(String))

    ''' <summary>
    ''' Overriding the builder makes NewRow return a MappingInfoRow, which the implicit conversion
    ''' when adding a row relies on.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
        Return New MappingInfoRow(builder)
    End Function

    ' ====================
    '   Specialized Properties
    ' ====================
    Public ReadOnly Property MappingInfoRows() As System.Collections.ObjectModel.Collection(Of MappingInfoRow)
        Get
            ' The Static local is created on the first Get and returned unchanged by later calls.
            Static typedRows As New System.Collections.ObjectModel.Collection(Of MappingInfoRow)(Rows)
            Return typedRows
        End Get
    End Property


    ' ====================
    '   Specialized Methods
    ' ====================
    Public Function AddMappingInfoRow(ByVal DataField As String) As MappingInfoRow
        ' A lone field name is used as both caption and column, e.g. "CityField" gives caption
        ' "CityField:".
        Return AddMappingInfoRow(DataField, DataField)
    End Function
    Public Function AddMappingInfoRow(ByVal MappingParts As String()) As MappingInfoRow
        ' Parts come from splitting on ':'; "Caption1:StateField" gives two parts, while "a:b:c"
        ' gives three and throws.
        Select Case MappingParts.Length
            Case 1
                Return AddMappingInfoRow(MappingParts(0), MappingParts(0))
            Case 2
                Return AddMappingInfoRow(MappingParts(0), MappingParts(1))
            Case Else
                Throw New ArgumentException("Incorrect number of MappingParts elements")
        End Select
    End Function
    Public Function AddMappingInfoRow(ByVal Caption As String, ByVal DataField As String) As MappingInfoRow
        Dim MIR As MappingInfoRow = NewRow()
        With MIR
            ' The colon is always appended here, so callers pass captions without it.
            .Caption = Caption & ":"
            .DataField = DataField
        End With
        Rows.Add(MIR)
        Return MIR
    End Function

    ''' <summary>
    ''' Linear search by reference identity; returns Nothing when no row owns the given control.
    ''' </summary>
    Public Function FindRow(ByVal Label As Label) As MappingInfoRow
        Dim MIR As MappingInfoRow
        For Each MIR In Rows
            If (MIR.Label Is Label) Then Return MIR
        Next
        Return Nothing
    End Function
    Public Function FindRow(ByVal Textbox As TextBox) As MappingInfoRow
        Dim MIR As MappingInfoRow
        For Each MIR In Rows
            If (MIR.TextBox Is Textbox) Then Return MIR
        Next
        Return Nothing
    End Function


    ' ====================
    '   Interface Support
    ' ====================
    Public Sub ReadFrom(ByVal SourceRow As System.Data.DataRow) Implements Interfaces.IReadWriteRowValues.ReadFrom
        Dim MIR As MappingInfoRow
        For Each MIR In Rows
            MIR.ReadFrom(SourceRow)
        Next
    End Sub
    ''' <summary>
    ''' Aggregates row results so one failure makes the whole write report False.
    ''' </summary>
    Public Function WriteTo(ByVal TargetRow As System.Data.DataRow) As Boolean Implements Interfaces.IReadWriteRowValues.WriteTo
        Dim Success As Boolean = True
        Dim MIR As MappingInfoRow
        For Each MIR In Rows
            ' VB's And does not short-circuit, so every row still writes even after an earlier row
            ' returns False.
            Success = Success And MIR.WriteTo(TargetRow)
        Next
        Return Success
    End Function
End Class

Public Class MappingInfoRow
    Inherits DataRow
    Implements IDisposable
    Implements BriroZo.Interfaces.IReadWriteRowValues

    ''' <summary>
    ''' Guards Dispose so the label and text box are disposed at most once.
    ''' </summary>
    Private HasBeenDisposed As Boolean = False

    Friend Sub New(ByVal builder As DataRowBuilder)
        MyBase.New(builder)
        ' Each row creates its own controls at construction and stores them in the row's columns,
        ' so the row is their owner.
        Label = New Label()
        TextBox = New TextBox()
    End Sub
    ''' <summary>
    ''' Shadows the base Table so column lookups below reach the typed columns without casting.
    ''' </summary>
    Public Shadows ReadOnly Property Table() As MappingInfoDataTable
        Get
            Return CType(MyBase.Table, MappingInfoDataTable)
        End Get
    End Property

    ' ====================
    '   Row Fields
    ' ====================
    Public Property Label() As Label
        Get
            Return CType(Me(Table.LabelColumn), Label)
        End Get
        Private Set(ByVal value As Label)
            Me(Table.LabelColumn) = value
        End Set
    End Property
    Public Property TextBox() As TextBox
        Get
            Return CType(Me(Table.TextBoxColumn), TextBox)
        End Get
        Private Set(ByVal value As TextBox)
            Me(Table.TextBoxColumn) = value
        End Set
    End Property
    ' ====================
    '   Proxy Properties
    ' ====================
    Public Property Caption() As String
        Get
            ' Caption and DataValue store nothing of their own; they read and write the control
            ' text directly.
            Return Label.Text
        End Get
        Set(ByVal value As String)
            Label.Text = value
        End Set
    End Property
    Public Property DataValue() As String
        Get
            Return TextBox.Text
        End Get
        Set(ByVal value As String)
            TextBox.Text = value
        End Set
    End Property
    ' ==========================================
    '   A field used to map to a particular field
    ' ==========================================
    Public Property DataField() As String
        Get
            Return CType(Me(Table.DataFieldColumn), String)
        End Get
        Set(ByVal value As String)
            Me(Table.DataFieldColumn) = value
        End Set
    End Property

    ' ==========================================
    '           Interface support
    ' ==========================================
    Public Sub ReadFrom(ByVal SourceRow As System.Data.DataRow) Implements BriroZo.Interfaces.IReadWriteRowValues.ReadFrom
        ' Cleared first so a null source value leaves the text box empty rather than showing a
        ' previous record.
        DataValue = String.Empty
        If Not SourceRow.IsNull(DataField) Then
            ' DataField is used as the source column name, so it must match a column in SourceRow.
            DataValue = CType(SourceRow(DataField), String)
        End If
    End Sub
    Public Function WriteTo(ByVal TargetRow As DataRow) As Boolean Implements BriroZo.Interfaces.IReadWriteRowValues.WriteTo
        ' Always reports success; the text is written as a string into the column named by
        ' DataField.
        TargetRow(DataField) = DataValue
        Return True
    End Function
    Protected Overridable Overloads Sub Dispose(ByVal CalledByApp As Boolean)
        ' -------------------------
        '   Free managed resources
        ' -------------------------
        If Not HasBeenDisposed Then
            ' Controls are disposed only on an explicit Dispose call, not during finalization.
            If CalledByApp Then
                Label.Dispose()
                TextBox.Dispose()
            End If
        End If
        HasBeenDisposed = True
    End Sub

    ''' <summary>
    ''' Standard dispose pattern: dispose managed controls, then skip finalization.
    ''' </summary>
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class

Public Class MultiFieldEditor
    Inherits UserControl
    Implements Interfaces.IReadWriteRowValues

    ' ====================================================================================
    '   Utilizes a grid pattern to control how a data field is associated with a database 
    '   field.  
    '
    '   Helps streamline the amount of code necessary to map a DB field to a textbox.
    '   Using this control:
    '       You define the appearance of the editor by setting the FieldMappings 
    '       property with a list of pairs (colon separated).
    '       
    '           Format  Caption:DataField  OR  DataField
    '
    '           If a single part is specified it is used as both the caption and
    ' the data field.
    '
    '   Example: The following code below will map "Caption1" to the database field "StateField"
    '            and map the field "CityField" to the database field "CityField"
    '      FieldMappings = { "Caption1:StateField", "CityField" }
    ' ===================================================================================

    Private _FieldMappings As String()
    ''' <summary>
    ''' Rebuilt whenever FieldMappings is assigned; the source of everything UpdateUI lays out.
    ''' </summary>
    Private MappingInfo As New MappingInfoDataTable()

    <Browsable(True), _
     Category("Appearance"), _
     EditorBrowsable(EditorBrowsableState.Always), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overrides Property Text() As String
        Get
            ' The editor's Text is forwarded to the group box caption, and the attributes make it
            ' visible and serialized in the designer.
            Return gbMain.Text
        End Get
        Set(ByVal value As String)
            gbMain.Text = Value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
        ' Field initializers run before this body, so both column styles already exist; because
        ' the same objects are added here, later DividerPos changes reach the layout.
        With tlpMain.ColumnStyles
            .Clear()
            .Add(LabelColumnStyle)
            .Add(TextBoxColumnStyle)
        End With
    End Sub

    Public Property FieldMappings() As String()
        Get
            Return _FieldMappings
        End Get
        Set(ByVal value As String())
            ' Replaces the whole layout: old rows' controls are disposed, the table is emptied,
            ' then one row is added per non-empty entry.
            _FieldMappings = Value
            Dim MIR As MappingInfoRow
            For Each MIR In MappingInfo.Rows
                MIR.Dispose()
            Next
            MappingInfo.Clear()
            For Each MappingNamePair As String In _FieldMappings
                ' A non-zero length converts to True, so empty strings are skipped rather than
                ' reaching AddMappingInfoRow.
                If (MappingNamePair.Length) Then
                    MappingInfo.AddMappingInfoRow(MappingNamePair.Split(":"c))
                End If
            Next
            UpdateUI()
        End Set
    End Property

    Private ReadOnly LabelColumnStyle As New ColumnStyle(SizeType.AutoSize)
    Private ReadOnly TextBoxColumnStyle As New ColumnStyle(SizeType.Percent, 100)
    Private _DividerPos As Integer = -1
    <DefaultValue(-1)> _
    Public Property DividerPos() As Integer
        Get
            Return _DividerPos
        End Get
        Set(ByVal value As Integer)
            ' Values below -1 are clamped to -1, which means auto-size; e.g. 120 gives a fixed
            ' 120-pixel label column.
            _DividerPos = System.Math.Max(value, -1)
            With LabelColumnStyle
                If (_DividerPos = -1) Then
                    .SizeType = SizeType.AutoSize
                Else
                    .SizeType = SizeType.Absolute
                    .Width = _DividerPos
                End If
            End With
        End Set
    End Property

    ''' <summary>
    ''' Clears only the text boxes; captions and mappings stay.
    ''' </summary>
    Public Overrides Sub ResetText()
        Dim MIR As MappingInfoRow
        For Each MIR In MappingInfo.Rows
            MIR.TextBox.Text = String.Empty
        Next
    End Sub


    Public Sub UpdateUI()
        Dim LastIndex As Integer = 0
        Dim MIR As MappingInfoRow
        With tlpMain
            ' One extra row is reserved as a filler; with two mappings RowCount is 3, rows 0 and 1
            ' hold controls and row 2 takes the rest.
            .RowCount = MappingInfo.Rows.Count + 1
            .RowStyles.Clear()
            For Each MIR In MappingInfo.Rows
                LastIndex += 1
                .RowStyles.Add(New RowStyle(SizeType.AutoSize))
                PrepLabel(MIR.Label)
                PrepTextBox(MIR.TextBox)
                ' LastIndex is incremented before use, so LastIndex - 1 is the zero-based row;
                ' labels go in column 0, text boxes in column 1.
                .SetCellPosition(MIR.Label, New TableLayoutPanelCellPosition(0, LastIndex - 1))
                .SetCellPosition(MIR.TextBox, New TableLayoutPanelCellPosition(1, LastIndex - 1))
            Next
            ' The 100% filler row absorbs spare height so the auto-sized field rows stay packed at
            ' the top.
            .RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        End With

        ' A fresh layout counts as unchanged.
        DirtyStateManager.IsDirty = False
    End Sub

    Public Sub UpdateDataFields(ByVal ParamArray DataFields As String())
        ' With zero rows nothing happens; otherwise the count must match exactly, and names are
        ' assigned in row order.
        If MappingInfo.Rows Is Nothing Then
            Exit Sub
        ElseIf MappingInfo.Rows.Count = 0 Then
        ElseIf MappingInfo.Rows.Count <> DataFields.Length Then
            Throw New ApplicationException("Invaild number of columns")
        Else
            Dim LastIndex As Integer = 0
            Dim MIR As MappingInfoRow
            For Each MIR In MappingInfo.Rows
                MIR.DataField = DataFields(LastIndex)
                LastIndex += 1
            Next
        End If
    End Sub

    Private Sub PrepLabel(ByVal L As Label)
        With L
            .AutoSize = True
            .Dock = DockStyle.Fill
            .Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
            ' Setting Parent adds the control to tlpMain, which SetCellPosition then places.
            .Parent = tlpMain
            .TextAlign = System.Drawing.ContentAlignment.MiddleRight
        End With
    End Sub
    Private Sub PrepTextBox(ByVal T As TextBox)
        With T
            .Dock = DockStyle.Fill
            .Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
            .Parent = tlpMain
        End With

        ' Text changes from typing mark the editor dirty.
        AddHandler T.TextChanged, AddressOf TextChangedHandler
    End Sub

    ' ====================
    '   Interface Support
    ' ====================
    Public Sub ReadFrom(ByVal SourceRow As System.Data.DataRow) Implements Interfaces.IReadWriteRowValues.ReadFrom
        ' Tracking is switched off while values load, so TextChanged events raised by the load do
        ' not mark the editor dirty.
        DirtyStateManager.Enabled = False
        MappingInfo.ReadFrom(SourceRow)
        DirtyStateManager.Enabled = True
    End Sub
    Public Function WriteTo(ByVal TargetRow As DataRow) As Boolean Implements Interfaces.IReadWriteRowValues.WriteTo
        Dim Success As Boolean = MappingInfo.WriteTo(TargetRow)
        ' Dirty is cleared after any write, even when a row reported failure.
        DirtyStateManager.IsDirty = False
        Return Success
    End Function

    Private Sub TextChangedHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        DirtyStateManager.IsDirty = True
    End Sub
End Class
