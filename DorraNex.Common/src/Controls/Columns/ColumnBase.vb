' Abstract base shared by every column type here: each subclass hands in its own cell template.
' Alignment and WrapMode read and write the column's DefaultCellStyle, so callers can set them
' without reaching into the style object.
Option Compare Text

Namespace Controls.Columns

  Public MustInherit Class ColumnBase
    Inherits DataGridViewColumn

    Public Sub New(ByVal CellTemplate As DataGridViewCell)
      MyBase.New(CellTemplate)
    End Sub

    Property Alignment() As DataGridViewContentAlignment
      Get
        Return Me.DefaultCellStyle.Alignment
      End Get
      Set(ByVal value As DataGridViewContentAlignment)
        Me.DefaultCellStyle.Alignment = value
      End Set
    End Property

    Property WrapMode() As DataGridViewTriState
      Get
        Return Me.DefaultCellStyle.WrapMode
      End Get
      Set(ByVal value As DataGridViewTriState)
        Me.DefaultCellStyle.WrapMode = value
      End Set
    End Property
  End Class
End Namespace
