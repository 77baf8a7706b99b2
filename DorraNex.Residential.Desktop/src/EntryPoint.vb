' Program entry point that only turns on visual styles, then returns.
Option Compare Text

Imports System.Windows.Forms

Public Class EntryPoint

    Public Shared Sub Main()
		Application.EnableVisualStyles()
	End Sub
End Class
