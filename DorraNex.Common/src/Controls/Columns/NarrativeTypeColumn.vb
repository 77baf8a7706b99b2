' Draws each row's narrative type as text colored according to that type. The column binds to
' "NarrativeType" at 120 px, top-left aligned.
Option Compare Text

Namespace Controls.Columns

  Public Class NarrativeTypeColumn
    Inherits ColumnBase


    Public Sub New()
      MyBase.New(New NarrativeTypeCell())


      Me.DataPropertyName = "NarrativeType"
      Me.Width = 120
      Me.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft

    End Sub


    ''' <summary>
    ''' Unlike the other cells here, this one is public, so code outside the column can create it.
    ''' </summary>
    Public Class NarrativeTypeCell
      Inherits DataGridViewTextBoxCell

      Public Sub New()

      End Sub


      Protected Overrides Sub Paint(ByVal graphics As System.Drawing.Graphics, _
          ByVal clipBounds As System.Drawing.Rectangle, _
          ByVal cellBounds As System.Drawing.Rectangle, _
          ByVal rowIndex As Integer, _
          ByVal cellState As System.Windows.Forms.DataGridViewElementStates, _
          ByVal value As Object, _
          ByVal formattedValue As Object, _
          ByVal errorText As String, _
          ByVal cellStyle As System.Windows.Forms.DataGridViewCellStyle, _
          ByVal advBorderStyle As System.Windows.Forms.DataGridViewAdvancedBorderStyle, _
          ByVal paintParts As System.Windows.Forms.DataGridViewPaintParts)


        ' The color is looked up by the cell's string value and written into the style before the
        ' base call. The base then draws the text in that color. A different value gives a
        ' different color on each paint.
        cellStyle.ForeColor = MainNarrativeTypes.DataTable.FindColorByName(CStr(value))

        MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, _
        cellState, value, formattedValue, errorText, _
        cellStyle, advBorderStyle, paintParts)


      End Sub


    End Class

  End Class
End Namespace
