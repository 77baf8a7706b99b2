' A Windows Forms user control that shows the notes of one print format group row in a description
' label, refreshing the label whenever a row is assigned.
Imports DorraNex.Commercial.Printing.DataSets.PrintFormatsDataSet
Imports DorraNex.Commercial.Printing.DataSets
Namespace Controls
Public Class PrintFormatGroupEditor
    Inherits System.Windows.Forms.UserControl

    Private _CurrentPrintFormatGroup As PrintFormatGroupsRow

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent call

    End Sub


#End Region

    ''' <summary>
    ''' Hidden from the property grid and designer serialization, so the row is only assigned in
    ''' code at runtime.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
    System.ComponentModel.DesignerSerializationVisibility( _
    System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property CurrentPrintFormatGroup() As PrintFormatGroupsRow
        Get
            Return _CurrentPrintFormatGroup
        End Get
        Set(ByVal Value As PrintFormatGroupsRow)
            _CurrentPrintFormatGroup = Value
            ' The label updates only on assignment, so later edits to the row's Notes stay unseen
            ' until the property is set again.
            UpdateUI()
        End Set
    End Property

    Private Sub UpdateUI()
        ' Assigning Nothing clears the label so the previous group's notes don't linger.
        If _CurrentPrintFormatGroup Is Nothing Then
            lblDescription.Text = String.Empty
        Else
            lblDescription.Text = _CurrentPrintFormatGroup.Notes
        End If
    End Sub

End Class
End Namespace
