Imports System.ComponentModel
Imports C1.Win.C1FlexGrid

''' <summary>
''' C1FlexGrid with a spring column: the column named SpringColName takes the width that the
''' other visible columns leave in the client area, never less than SpringColMinWidth.
''' </summary>
Public Class FlexGridEx
    Inherits C1FlexGrid

    Private _SpringColName As String = Nothing
    Private _SpringColMinWidth As Integer = 20

    <DefaultValue(CStr(Nothing))> _
    Public Property SpringColName() As String
        Get
            Return _SpringColName
        End Get
        Set(ByVal Value As String)
            _SpringColName = Value
            UpdateSpringColWidth()
        End Set
    End Property

    Public Property SpringColMinWidth() As Integer
        Get
            Return _SpringColMinWidth
        End Get
        Set(ByVal Value As Integer)
            _SpringColMinWidth = Value
            UpdateSpringColWidth()
        End Set
    End Property

    ''' <summary>
    ''' Sets the spring column's width from the client width less the widths of the other
    ''' columns. Does nothing without a spring column, or while it is missing or hidden.
    ''' </summary>
    Public Sub UpdateSpringColWidth()
        If String.IsNullOrEmpty(_SpringColName) Then Exit Sub
        Dim Spring As Column = Cols(_SpringColName)
        If Spring Is Nothing OrElse Not Spring.Visible Then Exit Sub

        Dim OtherWidths As Integer = 0
        For Each c As Column In Cols
            If c IsNot Spring Then OtherWidths += c.WidthDisplay
        Next
        Spring.Width = System.Math.Max(_SpringColMinWidth, ClientSize.Width - OtherWidths)
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        UpdateSpringColWidth()
    End Sub

    Private Sub FlexGridEx_AfterDataRefresh(ByVal sender As Object, ByVal e As ListChangedEventArgs) Handles Me.AfterDataRefresh
        UpdateSpringColWidth()
    End Sub

End Class
