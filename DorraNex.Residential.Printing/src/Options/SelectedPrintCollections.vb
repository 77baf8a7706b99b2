Imports BriroZo.Persistence
Imports DorraNex.Common.Printing.DAL

Namespace Options
    ''' <summary>
    ''' The print order of each selected section, kept in the print options' XML under the name of
    ''' the section's type (PrintOptions.SavePrintOrder writes it, LoadPrintOrder reads it back).
    ''' </summary>
    Public Class SelectedPrintSectionsCollection
        Inherits XMLPersistedObjectBase

        Public Sub New()
            NotSetBehavior = BriroZo.Persistence.NotSetBehavior.ReturnNothing
        End Sub

        Public Sub Add(ByVal Identifier As String, ByVal PrintOrder As Integer?)
            Value(Identifier) = PrintOrder
        End Sub

        Public Function GetPrintOrder(ByVal PrintSection As PrintsectionsRow) As Integer?
            Return StoredOrder(Value(SectionIdentifier(PrintSection.Type)))
        End Function

        Public Function IsPrintSectionSelected(ByVal PrintSectionType As Enums.PrintSectionTypeEnum) As Boolean
            Return GetPrintOrderOf(SectionIdentifier(PrintSectionType)).HasValue
        End Function

        Private Function GetPrintOrderOf(ByVal Identifier As String) As Integer?
            Return StoredOrder(Value(Identifier))
        End Function

        Friend Shared Function SectionIdentifier(ByVal PrintSectionType As Integer) As String
            Return [Enum].GetName(GetType(Enums.PrintSectionTypeEnum), PrintSectionType)
        End Function

        Friend Shared Function StoredOrder(ByVal Stored As Object) As Integer?
            If Stored Is Nothing Then Return Nothing
            Return CInt(Stored)
        End Function
    End Class

    ''' <summary>
    ''' The print order of each selected document (form, contract or letter), kept under its
    ''' section type's name and its display name.
    ''' </summary>
    Public Class SelectedPrintItemsCollection
        Inherits XMLPersistedObjectBase

        Public Sub New()
            NotSetBehavior = BriroZo.Persistence.NotSetBehavior.ReturnNothing
        End Sub

        Public Sub Add(ByVal Identifier As String, ByVal DisplayName As String, ByVal PrintOrder As Integer?)
            Value(Identifier & "\" & DisplayName) = PrintOrder
        End Sub

        Public Function GetPrintOrder(ByVal PrintItem As PrintItemsRow) As Integer?
            Dim Identifier As String = SelectedPrintSectionsCollection.SectionIdentifier(PrintItem.PrintSection.Type)
            Return SelectedPrintSectionsCollection.StoredOrder(Value(Identifier & "\" & PrintItem.DisplayName))
        End Function
    End Class
End Namespace
