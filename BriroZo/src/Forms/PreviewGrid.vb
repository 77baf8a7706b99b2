Option Compare Text
Namespace Forms
Public Class PreviewGrid
    Public Shared Function Display(ByVal DataSource As Object, Optional ByVal ParentForm As Form = Nothing) As DialogResult
        Dim F As New PreviewGrid(DataSource)
        Return Utils.UI.Forms.Display(F, ParentForm)
    End Function

    ''' <summary>
    ''' The constructor is private, so instances are created only through Display.
    ''' </summary>
    Private Sub New(ByVal DataSource As Object)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MainDataGridView.DataSource = DataSource
    End Sub

End Class
End Namespace
