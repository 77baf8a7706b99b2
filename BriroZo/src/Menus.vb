''' <summary>
''' Attaches one shared Click handler to every item of a main menu, walking submenus recursively so
''' nested items at any depth are reached too.
''' </summary>
Public Class Menus
	Private Sub New()
	End Sub

	Public Shared Sub InitCommonMenuHandler(ByVal mm As MainMenu, ByVal D As EventHandler)
		AddMenuDelegates(mm.MenuItems, D)
	End Sub

	Private Shared Sub AddMenuDelegates(ByVal mix As Menu.MenuItemCollection, ByVal D As EventHandler)
		Dim cm As MenuItem
		For Each cm In mix
			' Parent items get the handler as well as leaf items, so the handler runs for clicks
			' on items that open submenus.
			AddHandler cm.Click, D
			AddMenuDelegates(cm.MenuItems, D)
		Next
	End Sub
End Class
