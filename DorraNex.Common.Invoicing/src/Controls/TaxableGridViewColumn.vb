' A grid column shows each cell's value as one of two images, taxable or nontaxable, instead of as
' text.
Imports System.Windows.Forms

Namespace Controls
Public Class TaxableGridViewColumn
    Inherits DataGridViewColumn
    Public Sub New()
        MyBase.New(New TaxableGridViewCell)
    End Sub
End Class

Public Class TaxableGridViewCell
    Inherits DataGridViewImageCell
    ''' <summary>
    ''' Both images are loaded once and shared by every cell.
    ''' </summary>
    Private Shared ReadOnly TaxableImage As Object = My.Resources.Taxable
    Private Shared ReadOnly NontaxableImage As Object = My.Resources.Nontaxable
    Public Sub New()

    End Sub
    Protected Overrides Function GetFormattedValue(ByVal value As Object, ByVal rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle, ByVal valueTypeConverter As System.ComponentModel.TypeConverter, ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, ByVal context As DataGridViewDataErrorContexts) As Object
        ' The value is used as a Boolean: True shows the taxable image and False shows the
        ' nontaxable one.
        Return IIf(value, TaxableImage, NontaxableImage)
    End Function
End Class
End Namespace
