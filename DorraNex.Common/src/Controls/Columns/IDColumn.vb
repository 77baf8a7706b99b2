' A text column bound to "ID" under the header "ID", sized to fit all cell contents and
' left-aligned on one line.
Option Compare Text

Namespace Controls.Columns

  Public Class IDColumn
      Inherits ColumnBase


    Public Sub New()
      MyBase.New(New DataGridViewTextBoxCell)
      Me.HeaderText = "ID"
      Me.DataPropertyName = "ID"

      Me.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

      With Me.DefaultCellStyle
        .WrapMode = DataGridViewTriState.[False]
        .Alignment = DataGridViewContentAlignment.MiddleLeft
      End With
    End Sub

  End Class
End Namespace
