' Shows an AnnotatedPictureList's items in a separate form that can only be built through Display,
' because the constructor is private. Each selection change in the dialog's list is written back
' to the originating control's SelectedDataRowIndex.
Imports DorraNex

Partial Public Class PictureListDialog
    Inherits System.Windows.Forms.Form

    Private Sub New(ByVal PictureListControl As AnnotatedPictureList)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        m_ParentPictureList = PictureListControl

        Me.PictureList1.Items = m_ParentPictureList.Items

    End Sub

    Private Sub PictureListDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub PictureList1_SelectedDataRowChanged(ByVal sender As Object, ByVal e As AnnotatedPictureList.SelectedDataRowChangedEventArgs) Handles PictureList1.SelectedDataRowChanged

        m_ParentPictureList.SelectedDataRowIndex = e.SelectedDataRowIndex

    End Sub

    Private m_ParentPictureList As AnnotatedPictureList

    Public Shared Function Display(ByVal PictureListControl As AnnotatedPictureList) As DialogResult

        Dim dlg As New PictureListDialog(PictureListControl)
        ' Set after construction so the dialog opens on the control's current row; the constructor
        ' only passes along the items.
        dlg.PictureList1.SelectedDataRowIndex = PictureListControl.SelectedDataRowIndex
        Return BriroZo.Forms.Display(dlg, PictureListControl.ParentForm)

    End Function

End Class
