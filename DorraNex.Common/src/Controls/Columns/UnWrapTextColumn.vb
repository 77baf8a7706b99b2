' Shows multi-line text on a single line by joining its lines with commas. Only display changes;
' the bound value stays as it is.
Option Compare Text

Namespace Controls.Columns

  Public Class UnWrapTextColumn
    Inherits ColumnBase

    ''' <summary>
    ''' This overload sets no DataPropertyName, so the caller must set one before the column shows
    ''' bound data.
    ''' </summary>
    Public Sub New()
      MyBase.New(New UnWrapTextCell())
    End Sub

    Public Sub New(ByVal DataPropertyName As String)
      MyBase.New(New UnWrapTextCell())
      Me.DataPropertyName = DataPropertyName
    End Sub

    Private Class UnWrapTextCell
      Inherits DataGridViewTextBoxCell

      Public Sub New()

      End Sub

      Protected Overrides Function GetFormattedValue(ByVal value As Object, ByVal rowIndex As Integer, ByRef cellStyle As System.Windows.Forms.DataGridViewCellStyle, ByVal valueTypeConverter As System.ComponentModel.TypeConverter, ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, ByVal context As System.Windows.Forms.DataGridViewDataErrorContexts) As Object
        ' Both an unset value and a database null show as an empty cell rather than failing the
        ' string cast.
        If value Is Nothing OrElse value Is DBNull.Value Then
          Return String.Empty
        End If
        ' "Line1" & vbCrLf & "Line2" becomes "Line1, Line2"; only the CR-LF pair is matched, so a
        ' lone line feed stays.
        Return CStr(value).Replace(vbCrLf, ", ")
      End Function

    End Class

  End Class
End Namespace
