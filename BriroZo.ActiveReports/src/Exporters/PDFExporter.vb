Imports System.IO
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Export.Pdf

Namespace Exporters

	''' <summary>Writes a finished document or report to a PDF file.</summary>
	Public Class PDFExporter
		Private Sub New()
		End Sub

		''' <summary>Asks for a file name, then writes the PDF. Returns the file name, or Nothing when cancelled.</summary>
		Public Shared Function Export(ByVal Document As DataDynamics.ActiveReports.Document.Document) As String
			Dim FileName As String = AskFileName(Nothing, Document.Name)
			If FileName IsNot Nothing Then
				Export(Document, FileName)
			End If
			Return FileName
		End Function

		Public Shared Function Export(ByVal Report As ActiveReport3) As String
			Return Export(Report.Document)
		End Function

		Public Shared Sub Export(ByVal Document As DataDynamics.ActiveReports.Document.Document, ByVal FileName As String)
			Dim Exporter As New PdfExport()
			Exporter.Export(Document, FileName)
		End Sub

		Friend Shared Function AskFileName(ByVal Owner As IWin32Window, ByVal DocumentName As String) As String
			Using Dialog As New SaveFileDialog()
				Dialog.Filter = "PDF files (*.pdf)|*.pdf"
				Dialog.DefaultExt = "pdf"
				Dialog.AddExtension = True
				If DocumentName IsNot Nothing Then
					Dialog.FileName = String.Join("_", DocumentName.Split(Path.GetInvalidFileNameChars())) & ".pdf"
				End If
				If Dialog.ShowDialog(Owner) = DialogResult.OK Then
					Return Dialog.FileName
				End If
			End Using
			Return Nothing
		End Function
	End Class

End Namespace
