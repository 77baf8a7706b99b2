Imports DataDynamics.ActiveReports

Namespace Exceptions

	''' <summary>Thrown when a position is asked of a control whose section is hidden.</summary>
	Public Class SectionHiddenException
		Inherits InvalidOperationException

		Public ReadOnly Section As Section

		Public Sub New(ByVal Section As Section)
			MyBase.New(String.Format("The section '{0}' is hidden.", Section.Name))
			Me.Section = Section
		End Sub
	End Class

End Namespace
