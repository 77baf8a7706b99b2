Option Strict On
Option Explicit On

Imports System.Xml

Namespace Objects

Public Class UserOptionsBase

#Region "Events"

	Public Event OptionChanged(ByVal sender As Object, ByVal e As OptionEventArgs)

	Protected Overridable Sub OnOptionChanged(ByVal e As OptionEventArgs)

		' Modify as needed to alter behavior when an option is changed

		RaiseEvent OptionChanged(Me, e)

	End Sub

#End Region

#Region "Objects"

	Public ReadOnly OptionsFile As System.IO.FileInfo

	Private xdocMain As XmlDocument

#End Region

#Region "Properties"

	Public AutoSave As Boolean = True

#End Region

#Region "Constructors"

	''' <summary>
	''' Loads at once. A missing file gives a new in-memory document that reaches disk only on Save.
	''' </summary>
	Public Sub New(ByVal OptionsFile As System.IO.FileInfo)
		Me.OptionsFile = OptionsFile
		Reload()
	End Sub

#End Region

#Region "Methods"

	Public Sub Reload()

		With OptionsFile

			.Refresh()

			' Check if the current options file 
			' exists before attempting to load it
			If .Exists Then
				' Load user options XML document
				xdocMain = New XmlDocument
				' Stops external DTDs and entities from being fetched while loading.
				xdocMain.XmlResolver = Nothing
				xdocMain.Load(.FullName)
			Else
				' Create a new options file
				xdocMain = XML.CreateAndInitXMLDocument("options")
			End If

		End With

	End Sub

	Public Sub Save()
		XmlDocument.Save(OptionsFile.FullName)
	End Sub

	Public Sub Reset()
		' Deletes the file and clears the options in memory without raising OptionChanged.
		' RemoveAll also drops the root element's attributes.
		With OptionsFile
			.Refresh()
			If .Exists Then .Delete()
		End With
		xdocMain.DocumentElement.RemoveAll()
	End Sub

	Public Function GetOption(ByVal OptionName As String) As Object
		' Return a specified user option from XmlDocument or return [Null] if it does not exist
		Return GetOption(OptionName, Nothing)
	End Function

	''' <summary>
	''' Returns InnerXml, so any markup is returned as it is stored.
	''' </summary>
	Public Function GetOption(ByVal OptionName As String, ByVal DefaultValue As String) As String
		' Return a specified user option from XmlDocument or return DefaultValue if it does not exist
		Dim opt As XmlNode = FindOptionElement(OptionName)

		If opt Is Nothing Then
			Return DefaultValue
		Else
			Return opt.InnerXml
		End If
	End Function

	Public Sub SetOption(ByVal OptionName As String, ByVal Value As String)

		Dim optX As XmlElement = FindOptionElement(OptionName)
		Dim tmpChangeType As ChangeTypeEnum

		' Check if the specified option exists...
		If optX Is Nothing Then
			tmpChangeType = ChangeTypeEnum.Added
			optX = CreateOptionElement(OptionName)
		Else
			' An unchanged value returns here without saving or raising the event.
			If optX.InnerXml = Value Then Exit Sub
			tmpChangeType = ChangeTypeEnum.Changed
		End If

		' Value is parsed as XML, so "<" or "&" must form well-formed markup or XmlException is
		' thrown.
		optX.InnerXml = Value

		' Saves before raising the event, so handlers see the file already written.
		If AutoSave Then Save()
		OnOptionChanged(New OptionEventArgs(OptionName, Value, tmpChangeType))

	End Sub

	Public Function RemoveOption(ByVal OptionName As String) As Boolean

		Dim optX As XmlElement = FindOptionElement(OptionName)

		If optX Is Nothing Then Return False
		xdocMain.DocumentElement.RemoveChild(optX)
		If AutoSave Then Save()

		OnOptionChanged(New OptionEventArgs(OptionName, Nothing, ChangeTypeEnum.Removed))
		Return True

	End Function

#End Region

#Region "InternalMethods"

	Public ReadOnly Property XmlDocument() As XmlDocument
		Get
			Return xdocMain
		End Get
	End Property

	Public ReadOnly Property OptionElements() As XmlNodeList
		Get
			Return xdocMain.DocumentElement.ChildNodes
		End Get
	End Property

	Public Function FindOptionElement(ByVal OptionName As String) As XmlElement
		Return FindOptionElement(OptionName, False)
	End Function

	Public Function FindOptionElement(ByVal OptionName As String, ByVal CreateIfNotExist As Boolean) As XmlElement

		' Enumerate the UserOptions collection and find the specified option
		' Create the specified option first if it doesn't exist (if requested)

		Dim optX As XmlElement

		' Every child of the root is cast to XmlElement, so a comment or text node there throws
		' InvalidCastException.
		For Each optX In OptionElements
			' Names match regardless of case and the first match wins. OptionName becomes an
			' element name, so it must be a valid XML name.
			If optX.Name.ToLower = OptionName.ToLower Then Return optX
		Next

		If CreateIfNotExist Then Return CreateOptionElement(OptionName)

		Return Nothing

	End Function

	Private Function CreateOptionElement(ByVal OptionName As String) As XmlElement

		' Create option node and append it to the XmlDocument

		With xdocMain
			CreateOptionElement = .CreateElement(OptionName)
			.DocumentElement.AppendChild(CreateOptionElement)
		End With

	End Function

#End Region

#Region "ENUMS"

	Public Enum ChangeTypeEnum
		Added
		Changed
		Removed
	End Enum

#End Region

#Region "SUBCLASSES"

	Public Class OptionEventArgs

		Public ReadOnly OptionName As String
		Public ReadOnly OptionValue As String
		Public ReadOnly ChangeType As ChangeTypeEnum

		Public Sub New(ByVal OptionName As String, ByVal OptionValue As String, ByVal ChangeType As ChangeTypeEnum)
			Me.OptionName = OptionName
			Me.OptionValue = OptionValue
			Me.ChangeType = ChangeType
		End Sub

	End Class

#End Region

End Class

End Namespace
