''' <summary>
''' Form around a print button strip whose close button also answers the Escape key.
''' </summary>
Public Class PrintSummaryDialog

    Public Sub New()

        InitializeComponent()

        Me.CancelButton = Me.pbsMain.CloseButton

    End Sub

    Private Sub pbsMain_RequestAction(ByVal Sender As Object, ByVal e As DorraNex.Common.Printing.PrintButtonStrip.ActionEventArgs) Handles pbsMain.RequestAction

    End Sub

End Class
