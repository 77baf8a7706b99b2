' Builds the narrative-type grid from four columns: a colour swatch, the name, and two checkboxes
' bound to OverrideNarrativeColor and IncludeInSummary. Column headers are switched on so the "Use
' Color" and "Summary" labels show above the checkboxes. No click handling is overridden here.
Imports DorraNex.Common.Controls.Columns

Namespace Controls
    Public Class NarrativeTypesSmartListView
        Inherits SmartListView

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Gives every checkbox column built here the same fixed 50-pixel width, a centred header
        ''' and a top-centred box. Only the bound field and the header label differ between calls.
        ''' </summary>
        Private Function MakeCheckBoxColumn(ByVal DataPropertyName As String, ByVal HeaderText As String) As System.Windows.Forms.DataGridViewCheckBoxColumn
            Dim checkBoxColumn As New System.Windows.Forms.DataGridViewCheckBoxColumn
            With checkBoxColumn
                .DataPropertyName = DataPropertyName
                .HeaderText = HeaderText

                'set column width
                .Width = 50

                'set header column alignment
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                'set check box alignment
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            End With

            Return checkBoxColumn
        End Function

        Public Overrides Sub InitSmartList(ByVal SmartList As SmartList)
            MyBase.InitSmartList(SmartList)
            SmartList.DataGridView.ColumnHeadersVisible = True

            Dim colorSwatchColumn As New ColorSwatchColumn("ColorString", String.Empty)
            Dim textColumn As New TextColumn("Name", Nothing)

            With SmartList.DataGridView.Columns
                .Add(colorSwatchColumn)
                .Add(textColumn)
                .Add(MakeCheckBoxColumn("OverrideNarrativeColor", "Use Color"))
                .Add(MakeCheckBoxColumn("IncludeInSummary", "Summary"))
            End With
        End Sub

    End Class
End Namespace
