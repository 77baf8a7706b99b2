' Displays one print format object for inspection. Assigning CurrentPrintFormatObject stores the
' object and redraws straight away: a text box gets the object's debug string, and a label
' previews the object's font and colour when the object carries a font format.
Option Explicit On
Option Strict On

Imports DorraNex.Common.Controls
Imports DorraNex.Commercial.Common
Imports DorraNex.Commercial.Printing.Objects
Imports DorraNex.Commercial.Printing.Common

Namespace Controls

#Region " Class 'PrintFormatObjectEditor' "

  Partial Public Class PrintFormatObjectEditor
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    Public Sub New()
      InitializeComponent()
    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' The property is hidden from the property grid and the designer does not write it to
    ''' generated code, so it is only set from code at run time.
    ''' </summary>
    <ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always), _
      ComponentModel.Browsable(False), _
      ComponentModel.DesignerSerializationVisibilityAttribute(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Property CurrentPrintFormatObject() As Objects.PrintFormatObject
      Get
        Return _CurrentPrintFormatObject
      End Get
      Set(ByVal Value As Objects.PrintFormatObject)
        _CurrentPrintFormatObject = Value
        ' Every assignment redraws, including Nothing or the same object. Changes made to the
        ' object afterwards show only when the property is assigned again.
        UpdateUI()
      End Set
    End Property
    Private _CurrentPrintFormatObject As Objects.PrintFormatObject

#End Region

#Region " Methods "

    ''' <summary>
    ''' When no object is set, only the debug text is cleared. The preview label keeps its previous
    ''' text, font and colours.
    ''' </summary>
    Private Sub UpdateUI()
      If _CurrentPrintFormatObject Is Nothing Then
        tbDebug.Text = String.Empty
      Else
        With _CurrentPrintFormatObject
          tbDebug.Text = .DebugString
          With lblFontPreview
            If _CurrentPrintFormatObject.HasFormat(PrintFormatObject.PrintFormatMaskEnum.FontMask) Then
              .Text = "Example"
              .Font = _CurrentPrintFormatObject.Font
              .ForeColor = _CurrentPrintFormatObject.ForeColor
              .BackColor = SystemColors.Window
            Else
              ' With no font format the label shows no text on the control background colour. Its
              ' Font and ForeColor stay as the previous object left them.
              .Text = String.Empty
              .BackColor = SystemColors.Control
            End If
          End With
        End With
      End If
    End Sub

#End Region

  End Class

#End Region

End Namespace
