' Shows an icon for each row's ItemState flags instead of a value. The column binds to "ItemState"
' and stays 16 px wide with no autosizing.
Option Compare Text

Imports DorraNex.Common.Enums

Namespace Controls.Columns
  Public Class ItemStateColumn
      Inherits ColumnBase

    Public Sub New()
      MyBase.New(New ItemStateCell())
      Me.DataPropertyName = "ItemState"

      'Set ColumnWidth:  too large squishes other cells.  Default is 100.  Should be square
      Me.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
      Me.Width = 16

      'Set Column style
      With Me.DefaultCellStyle
        .WrapMode = DataGridViewTriState.[False]
        .Alignment = DataGridViewContentAlignment.MiddleCenter
      End With
    End Sub

    Private Class ItemStateCell
      Inherits DataGridViewImageCell
      Public Sub New()

      End Sub


      ''' <summary>
      ''' Returns an image resource rather than formatted text, which the image cell then draws.
      ''' </summary>
      Protected Overrides Function GetFormattedValue(ByVal value As Object, ByVal rowIndex As Integer, ByRef cellStyle As System.Windows.Forms.DataGridViewCellStyle, ByVal valueTypeConverter As System.ComponentModel.TypeConverter, ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, ByVal context As System.Windows.Forms.DataGridViewDataErrorContexts) As Object
        Dim retVal As Boolean = True

        ' retVal is always True, so each branch is a plain flag test. Completed is tested first: a
        ' value holding both Completed and Visited shows the Completed icon. Any value with
        ' neither flag, including zero, falls to NotVisited.
        If retVal = ((value And ItemState.Completed) = ItemState.Completed) Then
          Return My.Resources.Resources.ItemState_Completed
        ElseIf retVal = ((value And ItemState.Visited) = ItemState.Visited) Then
          Return My.Resources.Resources.ItemState_Visited
        Else
          Return My.Resources.Resources.ItemState_NotVisited
        End If

      End Function

    End Class
  End Class
End Namespace
