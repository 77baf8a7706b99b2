' Shows the global narrative types in a SmartList and handles its cell clicks and toolbar clicks.
' Clicking either of two flag columns toggles that value on the clicked row and saves it at once.
' The New and Edit tools open the define dialog, and the row it returns becomes the current row.
' With Option Compare Text, the Select Case matches on column and tool names ignore case.
Option Compare Text

Imports DorraNex.Common.DAL.NarrativeTypeAccess

Namespace Controls
Public Class NarrativeTypeList
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.slNarrativeTypes.SmartListView = New Controls.NarrativeTypesSmartListView
        ' The global collection is bound only at run time, which keeps the designer from touching
        ' the data.
        If BriroZo.Utils.Development.IsRunTime Then
            Me.slNarrativeTypes.Items = Globals.MainNarrativeTypes
        End If
    End Sub

    Public ReadOnly Property Items() As NarrativeTypesCollection
        Get
            Return Globals.MainNarrativeTypes
        End Get
    End Property

    Private Sub slNarrativeTypes_CellClicked(ByRef sender As Object, ByRef e As SmartList.SmartListCellEventArgs) Handles slNarrativeTypes.CellClicked
        With e
            Static Include As String = "IncludeInSummary"
            Static OverrideColor As String = "OverrideNarrativeColor"
            ' A row header click carries no column.
            If .DataGridViewColumn Is Nothing Then Exit Sub
            ' Column headers and other columns fall through without action. Only the two flag
            ' columns are toggled and saved.
            Select Case .DataGridViewColumn.DataPropertyName
                Case Include, OverrideColor
                    .DataRow(.DataGridViewColumn.DataPropertyName) = Not .DataRow(.DataGridViewColumn.DataPropertyName)
                    .SmartList.Items.Save(.DataRow)
            End Select

        End With
    End Sub


    Private Sub slNarrativeTypes_ToolClicked(ByRef sender As Object, ByRef e As SmartList.ToolClickedEventArgs) Handles slNarrativeTypes.ToolClicked
        ' The click is marked handled up front. Tools other than New and Edit reset Handled to
        ' False so the SmartList's own handling still runs.
        e.Handled = True
        Dim row As NarrativeTypesRow = Nothing
        Select Case e.Tool.Name
            Case "toolNew"
                row = Forms.DefineNarrativeTypeDialog.Display("", Color.Black, Nothing)
            Case "toolEdit"
                row = Forms.DefineNarrativeTypeDialog.Display(CType(slNarrativeTypes.Items.CurrentRow, NarrativeTypesRow), Nothing)
            Case Else
                e.Handled = False
                Return
        End Select
        ' A cancelled dialog returns Nothing, and in that case the current selection is left
        ' unchanged.
        If Not row Is Nothing Then
            Items.CurrentRow = row
        End If
    End Sub


    Public Property HeaderStyle() As BriroZo.Controls.HeaderStrip.HeaderStyleEnum
        Get
            Return slNarrativeTypes.HeaderStyle
        End Get
        Set(ByVal value As BriroZo.Controls.HeaderStrip.HeaderStyleEnum)
            slNarrativeTypes.HeaderStyle = value
        End Set
    End Property

    Public Property HeaderVisible() As Boolean
        Get
            Return slNarrativeTypes.HeaderVisible
        End Get
        Set(ByVal value As Boolean)
            slNarrativeTypes.HeaderVisible = value
        End Set
    End Property


End Class
End Namespace
