' A general text column, left-aligned without wrapping, that fills available width.
Option Compare Text

Namespace Controls.Columns

  Public Class TextColumn
      Inherits ColumnBase

    Public Sub New(ByVal DataPropertyName As String, Optional ByVal HeaderText As String = Nothing)
      MyBase.New(New DataGridViewTextBoxCell)

      ' The header defaults to the property name, so TextColumn("Title") shows "Title".
      If HeaderText Is Nothing Then HeaderText = DataPropertyName
      Me.HeaderText = HeaderText

      Me.DataPropertyName = DataPropertyName

      Me.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

      'Set Column style
      Alignment = DataGridViewContentAlignment.MiddleLeft
      WrapMode = DataGridViewTriState.False
    End Sub

  End Class
End Namespace
