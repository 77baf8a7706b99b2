Imports System.ComponentModel
Imports BriroZo.Enums
Imports BriroZo.Utils.Enums
Imports DorraNex.Common.Enums

Namespace DAL.Collections
    ''' <summary>
    ''' Base class from which all IV 'Documents' classes are inherited.
    ''' </summary>
    ''' <typeparam name="TableType">The underlying DataTable's type.</typeparam>
    ''' <typeparam name="RowType">The underlying DataRow's type.</typeparam>
    ''' <typeparam name="TableAdapterType">The table's adapter type.</typeparam>
    <CLSCompliant(True)> _
    Public Class IVDocumentsCollection(Of TableType As {DataTable, New}, _
                                          RowType As {DataRow}, _
                                          TableAdapterType As {Component, New}) _
        : Inherits IVTypedChildCollection(Of TableType, RowType, TableAdapterType)

        ''' <summary>
        ''' Type of document represented by this collection.
        ''' </summary>
        Public ReadOnly DocumentType As DocumentType

        ''' <summary>
        ''' Creates a new instance of the collection.
        ''' </summary>
        ''' <param name="DocumentType">Type of document represented by this collection.</param>
        ''' <param name="SingularTypeName">Singular name.</param>
        ''' <param name="PluralTypeName">Plural name.</param>
        ''' <param name="PossessiveTypeName">Possessive name.</param>
        ''' <param name="DataTypeName">Database data name.</param>
        Public Sub New(ByVal DocumentType As DocumentType, ByVal SingularTypeName As String, ByVal PluralTypeName As String, ByVal PossessiveTypeName As String, ByVal DataTypeName As String)
            ' The base constructor runs first; DocumentType is stored afterwards and is passed as
            ' the filter to every GetData call in LoadByID.
            MyBase.New(SingularTypeName, PluralTypeName, PossessiveTypeName, DataTypeName)
            Me.DocumentType = DocumentType
        End Sub


        ''' <summary>
        ''' The overloads that take only an ID treat it as a parent ID.
        ''' </summary>
        Public Overrides Sub LoadByID(ByVal ID As Integer?)
            LoadByID(ID, IDTypeEnum.Parent, False)
        End Sub
        Public Overrides Sub LoadByID(ByVal ID As Integer?, ByVal SuppressCurrentIDChangedOnce As Boolean)
            LoadByID(ID, IDTypeEnum.Parent, SuppressCurrentIDChangedOnce)
        End Sub
        Public Overrides Sub LoadByID(ByVal ID As Integer?, ByVal IDType As IDTypeEnum)
            LoadByID(ID, IDType, False)
        End Sub

        Public Overrides Sub LoadByID(ByVal ID As Integer?, ByVal IDType As DorraNex.Common.Enums.IDTypeEnum, ByVal SuppressCurrentIDChangedEvent As Boolean)
            ' The old parent is captured before loading so the comparison further down can tell
            ' whether the parent actually changed.
            Dim OldParentID As Integer? = ParentID
            Dim NewParentID As Integer? = ID
            Dim ParentIDChanged As Boolean

            ' A Nothing ID only unloads the rows. ParentID keeps its old value, and no
            ' CurrentIDChanged is raised here.
            If ID Is Nothing Then
                UninitializeData()
                Exit Sub
            End If

            ' Suppress CurrentIDChanged events until after we're done
            SuppressCurrentIDChanged = True

            ' Fill datatable with this document type (specified in ctor)
            _DataTable = CType(CObj(TableAdapter).GetData(NewParentID, IDType, DocumentType), TableType)

            ' Each GetData call returns a fresh table, so it must be tagged with this collection
            ' again. Without the tag, GetIVCollection and SaveItem cannot reach the collection
            ' from its rows.
            DoPostLoadProcess()
            ' A Sibling load keeps the parent of the rows it loaded.
            If IDType = IDTypeEnum.Sibling Then NewParentID = CInt(_DataTable.Rows(0)("Parent_ID"))

            ' ParentID is set before rebinding so the comparison below sees the new value.
            prop_ParentID = NewParentID

            ' re-datasource the collection.
            DataSource = _DataTable

            ' Nullable Equals counts Nothing against a value as a change, so the first load after
            ' an unload always reports a changed parent.
            ParentIDChanged = (Not OldParentID.Equals(ParentID))


            If IDType = IDTypeEnum.Sibling Then
                ' If the caller wants the ID type we will get passed to be a sibling ID (the more common case), then it means that
                ' the object we were handed was currently the selected document - and we want to *remain* focused on the same item.
                ' Therefore, set the position to that ID.
                ' Normally we would use Position = n but there is a bug in .NET that does not allow us to set it to the same value
                ' we currently have it at, even if the Position value has changed in the interim.  For this reason, we need to
                ' just set it to the same value every time.
                CurrentID = ID

            ElseIf ParentIDChanged = True Then
                ' If the caller wants the ID type we will get passed to be a parent ID, then it means that
                ' the object we were handed was our current parent's selected document - and whether or not it
                ' was selected in the new parent's collection, we should now default to the first document.
                MoveFirst()

            Else
                ' Otherwise, the new parent obviously didn't change, so no need to do anything.

            End If

            ' Suppression must be lifted before the check below, because CheckIfCurrentIDChanged
            ' exits early while suppressed unless forced.
            SuppressCurrentIDChanged = False


            ' ParentIDChanged is passed as ForceEvent, so a new parent always raises the event,
            ' even when both the old and new current IDs are Nothing. If the caller suppresses it,
            ' the current and parent IDs are recorded, so the next position change compares against
            ' this load.
            If SuppressCurrentIDChangedEvent Then MarkPrevLocation() Else CheckIfCurrentIDChanged(ParentIDChanged)
            ' Raised after every non-null load, including suppressed ones, as in the base class.
            OnCollectionLoaded(System.EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' Gets the name of the given type of document collection.
        ''' </summary>
        ''' <param name="DocumentType">Type of an IVDocument.</param>
        ''' <param name="NameType">Type of name to retrieve.</param>
        Public Overloads Shared Function GetDocumentTypeName(ByVal DocumentType As DocumentType, ByVal NameType As NameTypeEnum) As String
            ValidateEnum(DocumentType)
            ValidateEnum(NameType)

            Select Case DocumentType
                Case DocumentType.Form
                    Select Case NameType
                        Case NameTypeEnum.Singular : Return "Form"
                        Case NameTypeEnum.Plural : Return "Forms"
                        Case NameTypeEnum.Possessive : Return "Form's"
                        Case NameTypeEnum.DataName : Return "Forms"
                    End Select

                Case DocumentType.Contract
                    Select Case NameType
                        Case NameTypeEnum.Singular : Return "Contract"
                        Case NameTypeEnum.Plural : Return "Contracts"
                        Case NameTypeEnum.Possessive : Return "Contract's"
                        Case NameTypeEnum.DataName : Return "Contracts"
                    End Select

                Case DocumentType.Letter
                    Select Case NameType
                        Case NameTypeEnum.Singular : Return "Letter"
                        Case NameTypeEnum.Plural : Return "Letters"
                        Case NameTypeEnum.Possessive : Return "Letter's"
                        Case NameTypeEnum.DataName : Return "Letters"
                    End Select
            End Select

            ' Reached only for a DocumentType or NameType member not listed above.
            Return Nothing
        End Function

    End Class

End Namespace
