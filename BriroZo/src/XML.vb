' Creates or prepares an XmlDocument so that it holds a processing instruction with target "xml"
' followed by an empty root element. The root is named "xml" unless another name is given, and a
' document that already has a root is left unchanged.
Option Explicit On
Option Strict On

Imports System.Xml

Public Class XML
	Private Sub New()
	End Sub

	Const DEFAULT_DOCUMENTELEMENT_NAME As String = "xml"

	Public Shared Function CreateAndInitXMLDocument() As XmlDocument
		Return (CreateAndInitXMLDocument(Nothing))
	End Function

	Public Shared Function CreateAndInitXMLDocument(ByVal DocumentElementName As String) As XmlDocument
		Dim XmlDoc As New XmlDocument()
		PrepXMLDocument(XmlDoc, DocumentElementName)
		Return XmlDoc
	End Function

	Public Shared Sub PrepXMLDocument(ByVal XmlDoc As XmlDocument)
		PrepXMLDocument(XmlDoc, Nothing)
	End Sub

	Public Shared Sub PrepXMLDocument(ByVal XmlDoc As XmlDocument, ByVal DocumentElementName As String)
		' Nothing selects the default root name.
		If (DocumentElementName Is Nothing) Then DocumentElementName = DEFAULT_DOCUMENTELEMENT_NAME

		With XmlDoc
			Dim pi As XmlProcessingInstruction

			' Only a document without a root element is changed, so a second call, or a call on a
			' loaded document, adds nothing.
			If .DocumentElement Is Nothing Then
				' The instruction target always comes from the same constant, whatever root name
				' was chosen.
				pi = .CreateProcessingInstruction(DEFAULT_DOCUMENTELEMENT_NAME, "version=""1.0"" encoding=""utf-8""")
				Dim DocRoot As XmlElement = .CreateElement(DocumentElementName)
				' The instruction is appended before the root so that it comes first in the
				' document.
				.AppendChild(pi)
				.AppendChild(DocRoot)
			End If
		End With
	End Sub
End Class
