' A text column bound to "Summary" that fills leftover grid width and wraps long text,
' left-aligned.
Option Compare Text

Namespace Controls.Columns

  Public Class NarrativeSummaryColumn
    Inherits ColumnBase

    Public Sub New()
      MyBase.New(New DataGridViewTextBoxCell)
      Me.DataPropertyName = "Summary"
      Me.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

      'Set Column style
      With Me.DefaultCellStyle

        .WrapMode = DataGridViewTriState.True
        .Alignment = DataGridViewContentAlignment.MiddleLeft
      End With
    End Sub

  End Class
End Namespace
