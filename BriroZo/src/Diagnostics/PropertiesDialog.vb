' Shows one or more objects side by side in a dialog, each in its own column with a name label
' above an alphabetical PropertyGrid. The shared Display overloads fill in the defaults (no names,
' no parent form) and all end in the four-argument overload. That overload builds the dialog
' through the private constructor and passes it to the Forms helper along with the parent form.
' With UseNames the ParamArray is read as object/name pairs; otherwise a name is taken from each
' object itself.
Imports System.Drawing
Imports System.Windows.Forms
Imports BriroZo.Utils.UI.Forms

Namespace Diagnostics
Public Class PropertiesDialog

#Region "Public Shared Functions"

    Public Shared Function Display(ByVal ParamArray Objects() As Object) As DialogResult
        Return Display(False, DirectCast(Nothing, Form), Objects)
    End Function

    Public Shared Function Display(ByVal UseNames As Boolean, ByVal ParamArray Objects() As Object) As DialogResult
        Return Display(UseNames, DirectCast(Nothing, Form), Objects)
    End Function

    Public Shared Function Display(ByVal ParentForm As Form, ByVal ParamArray Objects() As Object) As DialogResult
        Return Display(False, ParentForm, Objects)
    End Function

    ''' <summary>
    ''' Objects holds bare objects, or object/name pairs when UseNames is True.
    ''' </summary>
    Public Shared Function Display(ByVal UseNames As Boolean, ByVal ParentForm As Form, ByVal ParamArray Objects() As Object) As DialogResult
        Dim Dialog As New PropertiesDialog(UseNames, Objects)
        Return BriroZo.Utils.UI.Forms.Display(Dialog, ParentForm)
    End Function

#End Region

#Region "Constructor"

    Private Sub New(ByVal UseNames As Boolean, ByVal Objects() As Object)
        InitializeComponent()
        With Me.tlpMain
            ' One column per object, so with names four arguments give two columns and each gets
            ' 100 / 2 = 50 percent.
            .ColumnCount = CInt(IIf(UseNames, Objects.Length / 2, Objects.Length))
            Dim ColumnPercentage As Single = 100 / .ColumnCount

            For i As Integer = 0 To CInt(IIf(UseNames, Objects.Length / 2, Objects.Length) - 1)
                Dim TargetObject As Object, TargetName As String
                If UseNames Then
                    TargetObject = Objects(i * 2)
                    TargetName = CStr(Objects(i * 2 + 1))
                Else
                    TargetObject = Objects(i)
                    Try
                        ' The object is late bound, so this tries a Name member, then a Text
                        ' member, and finally falls back to the type name when neither can be
                        ' read.
                        TargetName = TargetObject.Name
                    Catch
                        Try
                            TargetName = TargetObject.Text
                        Catch
                            TargetName = TargetObject.GetType.Name
                        End Try
                    End Try
                End If

                Dim PropGrid As New PropertyGrid, NameLabel As New Label
                ' Row 0 holds the label and row 1 holds the grid of the same column.
                .Controls.Add(NameLabel) : .SetRow(NameLabel, 0) : .SetColumn(NameLabel, i)
                .Controls.Add(PropGrid) : .SetRow(PropGrid, 1) : .SetColumn(PropGrid, i)
                ' The first column's existing style is adjusted rather than a new one being added,
                ' so the column count and the style count stay in step.
                If i = 0 Then
                    With .ColumnStyles(0)
                        .SizeType = SizeType.Percent : .Width = ColumnPercentage
                    End With
                Else
                    .ColumnStyles.Add(New ColumnStyle(SizeType.Percent, ColumnPercentage))
                End If
                With PropGrid
                    .PropertySort = PropertySort.Alphabetical
                    .SelectedObject = TargetObject
                    .Visible = True
                    .Dock = DockStyle.Fill
                End With
                With NameLabel
                    .Text = TargetName : .TextAlign = ContentAlignment.MiddleLeft : .Dock = DockStyle.Fill
                End With
            Next i
        End With
    End Sub

#End Region

End Class
End Namespace
