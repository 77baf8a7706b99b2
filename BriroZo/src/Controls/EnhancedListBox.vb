' Exposes ListBox's protected RefreshItem and RefreshItems publicly, as overridable methods.
Option Compare Text

Namespace Controls
Public Class EnhancedListBox
	Inherits ListBox

	Public Overridable Overloads Sub RefreshItem(ByVal index As Integer)
		MyBase.RefreshItem(index)
	End Sub

	Public Overridable Overloads Sub RefreshItems()
		MyBase.RefreshItems()
	End Sub
End Class
End Namespace
