' Shows an image bound to the given property, centered, sized to fit all cells.
Option Compare Text

Namespace Controls.Columns

  Public Class ThumbnailColumn
      Inherits ColumnBase

    Public Sub New(ByVal DataPropertyName As String, Optional ByVal HeaderText As String = Nothing)
      MyBase.New(New DataGridViewImageCell)
      If HeaderText Is Nothing Then HeaderText = DataPropertyName
      Me.HeaderText = HeaderText
      Me.DataPropertyName = DataPropertyName
      Me.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
      With Me.DefaultCellStyle
        .Alignment = DataGridViewContentAlignment.MiddleCenter
        ' The 4 px padding applies on every side, so autosized width is the widest image plus 8
        ' px.
        .Padding = New Padding(4)
      End With
    End Sub
  End Class
End Namespace
