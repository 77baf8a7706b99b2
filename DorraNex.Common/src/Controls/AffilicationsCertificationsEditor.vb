' Edits the application's certifications rich text and shows the main affiliation thumbnails in a
' smart list. At run time OnLoad fills the editor from ApplicationTextManager and binds the list
' to the global thumbnails collection. The list's New, Edit and Delete tools are intercepted: New
' opens a file dialog and imports pictures into the global affiliations collection, then reloads
' the thumbnails. Save writes only the certifications text back and reports failure by message box
' and a False result.
Option Compare Text

Imports Microsoft.VisualBasic
Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Imports BriroZo.DAL
Imports BriroZo.DAL.VirtualColumns
Imports BriroZo.Utils

Namespace Controls
Public Class AffilicationsCertificationsEditor
	Inherits System.Windows.Forms.UserControl

#Region " Constructor "

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
        InitializeComponent()

	End Sub

#End Region

#Region " Load / Unload Methods "

	'----------------------------------------------------------------------
	'	OnLoad
	'----------------------------------------------------------------------
	Protected Overrides Sub OnLoad(ByVal e As EventArgs)
		MyBase.OnLoad(e)

    ' Guarded so the designer never reaches the application text or global collections.
    If BriroZo.Utils.Development.IsRunTime() Then
      ebCertifications.RichText = _
        DorraNex.Common.Objects.ApplicationTextManager.Item(DorraNex.Common.Objects.ApplicationTextKey.Certifications)

      slAffiliations.Items = Globals.MainAffiliationThumbnailsCollection

    End If
  End Sub

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Asks for picture files and adds each as an affiliation, then reloads the list.
    ''' </summary>
    Private Sub ImportPictures()
      ' The Using block disposes the dialog on every path, including the early exit on cancel.
      Using ofd As New OpenFileDialog
        ofd.Title = "Import Affiliation and Certification Pictures"
        ofd.Filter = "Pictures (*.bmp;*.gif;*.jpg;*.jpeg;*.png)|*.bmp;*.gif;*.jpg;*.jpeg;*.png|All Files (*.*)|*.*"
        ofd.Multiselect = True
        ' Any result other than OK ends here without importing anything.
        If ofd.ShowDialog(Me.ParentForm) <> DialogResult.OK Then Exit Sub
        Globals.MainAffiliationsCollection.ImportPictures(ofd.FileNames)
        ' Reloads the thumbnails so pictures just imported into the affiliations collection appear
        ' in the list.
        Globals.MainAffiliationThumbnailsCollection.Load(False)
      End Using
    End Sub

    Private Sub slAffiliations_ToolClicked(ByRef Sender As Object, ByRef E As SmartList.ToolClickedEventArgs) Handles slAffiliations.ToolClicked
      ' Marked handled up front and cleared only in Case Else, so just the three known tools are
      ' reported as handled; Option Compare Text makes the name match case-insensitive.
      E.Handled = True
      Select Case E.Tool.Name
        Case "toolNew"
          Me.ImportPictures()
        Case "toolEdit"
          DorraNex.Common.Forms.SimpleItemDialog.Display(E.SmartList.Items, BriroZo.Enums.EditModeEnum.Edit, "Caption", Me.ParentForm)
        Case "toolDelete"
          DorraNex.Common.Forms.ConfirmDeleteDialog.Prompt(E.SmartList.Items, "Caption", Me.ParentForm)
        Case Else
          E.Handled = False
      End Select
    End Sub

#End Region

#Region " Public Methods "

  Public Function Save() As Boolean
    Try
      DorraNex.Common.Objects.ApplicationTextManager.Item(DorraNex.Common.Objects.ApplicationTextKey.Certifications) = _
        ebCertifications.RichText


      ' True only when the assignment above completed without throwing.
      Return True
    Catch ex As Exception
      ' The exception's own message is shown to the user, and False tells the caller the text was
      ' not stored.
      MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Unable to Save Changes")
      Return False
    End Try
  End Function

	#End Region

End Class
End Namespace
