' Shows a modal list of every inspection in MainInspectionsCollection and returns the one the user
' picks, or Nothing on Cancel. Display builds the form, OnLoad fills the list box, and a
' double-click on a selected row sets DialogResult to OK so Display can return SelectedInspection.
Option Explicit On
Option Strict On
Imports DorraNex.Commercial.Objects

Namespace Forms

   Public Class SelectInspectionDialog

      Public Shared Function Display(ByVal Caption As String, Optional ByVal [Parent] As Form = Nothing) As Inspection
         Dim DisplayWindow As New SelectInspectionDialog
         DisplayWindow.Text = Caption
         ' Any result other than Cancel returns the current selection, which can still be Nothing
         ' if no row is selected.
         If (BriroZo.Forms.Display(DisplayWindow, [Parent]) = DialogResult.Cancel) Then
            Return Nothing
         Else
            Return DisplayWindow.SelectedInspection
         End If
      End Function

      ''' <summary>
      ''' Private, so instances are created only through Display.
      ''' </summary>
      Private Sub New()
         MyBase.New()
         'This call is required by the Windows Form Designer.
         InitializeComponent()
      End Sub

#Region " Form: Event Overrides "

      Protected Overrides Sub OnLoad(ByVal E As System.EventArgs)
         MyBase.OnLoad(E)
         For Each tInspection As Inspection In MainInspectionsCollection
            lbInspections.Items.Add(tInspection)
         Next
      End Sub

      Private Sub lbInspections_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbInspections.SelectedIndexChanged
         btnSelect.Enabled = (Not (SelectedInspection Is Nothing))
      End Sub

      Private Sub SelectInspectionHandler(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbInspections.DoubleClick
         ' Double-clicking empty space in the list can fire this handler with no selection, so the
         ' user is told instead of the dialog accepting.
         If SelectedInspection Is Nothing Then
            MsgBox("There is no inspection selected", MsgBoxStyle.Information, "No Inspection Selected")
         Else
            DialogResult = DialogResult.OK
         End If
      End Sub

#End Region

#Region " Private Data "

      Public ReadOnly Property SelectedInspection() As Inspection
         Get
            If (lbInspections.SelectedItem Is Nothing) Then
               Return Nothing
            Else
               ' DirectCast holds because OnLoad adds only Inspection objects to the list.
               Return DirectCast(lbInspections.SelectedItem, Inspection)
            End If
         End Get
      End Property

#End Region

   End Class

End Namespace
