' A checkbox column bound to "Selected", 22 px wide, with its header centered and the checkbox
' aligned top-right.
Option Compare Text

Namespace Controls.Columns

  Public Class SelectedColumn
      Inherits ColumnBase

    Public Sub New()
      MyBase.New(New DataGridViewCheckBoxCell())
      Me.DataPropertyName = "Selected"
      Me.Width = 22
      Me.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
      Me.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
    End Sub
  End Class
End Namespace
