Imports DataDynamics.ActiveReports.Document
Imports BriroZo.ActiveReports.Exporters

Namespace Documents

	''' <summary>
	''' A document assembled from the pages of several report runs, which can then be printed or
	''' exported as one.
	''' </summary>
	Public Class EnhancedDocument
		Inherits DataDynamics.ActiveReports.Document.Document

		Public Sub New()
		End Sub

		Public Sub New(ByVal Name As String)
			Me.Name = Name
		End Sub

		''' <summary>Adds the pages of D, with their bookmarks, after the pages already here.</summary>
		Public Sub AppendDocument(ByVal D As DataDynamics.ActiveReports.Document.Document)
			Pages.AddRange(D.Pages)
		End Sub

		''' <summary>
		''' Asks for a file name and writes the pages as PDF. OpenAfterExport says whether the file is
		''' then opened, or whether the user is asked. Returns the file name, or Nothing when cancelled.
		''' </summary>
		Public Function ExportToPDF(ByVal Owner As IWin32Window, ByVal OpenAfterExport As TrueFalsePromptEnum) As String
			Dim FileName As String = PDFExporter.AskFileName(Owner, Name)
			If FileName Is Nothing Then
				Return Nothing
			End If
			PDFExporter.Export(Me, FileName)
			Dim Open As Boolean = (OpenAfterExport = TrueFalsePromptEnum.True)
			If OpenAfterExport = TrueFalsePromptEnum.Prompt Then
				Open = MessageBox.Show(Owner, "The PDF file was saved. Open it now?", "Export to PDF", _
				  MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes
			End If
			If Open Then
				Try
					DorraNex.Common.Globals.OpenWithShell(FileName)
				Catch ex As System.ComponentModel.Win32Exception
					' No program here opens PDF files; the file stays saved.
				End Try
			End If
			Return FileName
		End Function

	End Class

End Namespace
