' Keeps a list of inspection history rows and saves each added or deleted row at once through its
' table adapter. A caller passes any inspection row to the generic AddToHistory. That method loads
' the inspection's contacts and keeps the first client name. It joins the other contact names with
' CRLF and hands everything to the typed overload, which builds, adds and saves the row.
' FindByInspectionID and Delete only search rows the collection already holds, so something must
' have loaded it first, for example the autoload constructor.
Imports DorraNex.Common
Imports DorraNex.Common.DAL
Imports DorraNex.Common.DAL.Collections
Imports DorraNex.Common.DAL.InspectionAccess
Imports DorraNex.Common.Enums

Namespace DAL
    Public Class InspectionHistoryCollection
        Inherits IVTypedRootCollection(Of InspectionHistoryAccess.InspectionHistoryDataTable, InspectionHistoryAccess.InspectionHistoryRow, InspectionHistoryAccessTableAdapters.InspectionHistoryTableAdapter)

#Region " Constructor "
        Public Sub New()
            MyBase.New("InspectionHistory", "InspectionHistories", "InspectionHistory's", "InspectionHistories")
        End Sub

        ''' <summary>
        ''' With autoload True, Load(True) runs as soon as the base setup is done. With False, the
        ''' collection stays empty until the caller loads it.
        ''' </summary>
        Public Sub New(ByVal autoload As Boolean)
            MyBase.New("InspectionHistory", "InspectionHistories", "InspectionHistory's", "InspectionHistories")

            If autoload Then
                Load(True)
            End If
        End Sub
#End Region

        Public Overrides ReadOnly Property IsSorted() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Any DataRow type is accepted as long as it has ID, Name and VirtualColumnsXML columns.
        ''' Those values are read as Object and converted implicitly to the overload's parameter
        ''' types.
        ''' </summary>
        Public Sub AddToHistory(Of InspectionRowType As DataRow)(ByVal inspRow As InspectionRowType)
            Dim contactsCollection As New InspectionContactsCollection
            ' The inspection's ID is used as a parent ID, so only contacts belonging to that
            ' inspection are loaded.
            contactsCollection.LoadByID(inspRow("ID"), IDTypeEnum.ParentID)
            Dim clientContacts = contactsCollection.DataTable.Select("ContactType = 'Client'")
            Dim otherContacts = contactsCollection.DataTable.Select("ContactType <> 'Client'")
            Dim clientName As String = String.Empty
            Dim contacts As String = String.Empty
            ' Only the first client contact is used. With no client contact, clientName stays
            ' empty and the overload leaves ClientName unassigned.
            If clientContacts.Length > 0 Then
                clientName = CStr(clientContacts(0)("Name"))
            End If
            If otherContacts.Length > 0 Then
                Dim contactsArrayList As New ArrayList
                For Each contactRow As DataRow In otherContacts
                    contactsArrayList.Add(contactRow("Name"))
                Next
                ' The names become a String array for String.Join. For example, contacts "A" and
                ' "B" become "A" + CRLF + "B".
                contacts = String.Join(vbCrLf, CType(contactsArrayList.ToArray(GetType(String)), String()))
            End If
            AddToHistory(inspRow("ID"), inspRow("Name"), clientName, contacts, inspRow("VirtualColumnsXML"))
        End Sub

        ''' <summary>
        ''' Adds given inspection to this collection of inspection history
        ''' </summary>
        Public Function AddToHistory(ByVal AddInspection_ID As Integer?, ByVal addName As String, _
                                     ByVal addClientName As String, ByVal addContacts As String, _
                                     ByVal addVirtualColumnsXML As String) As Boolean

            ' The row is created before the name check. If the name is empty, the row was never
            ' added and is simply dropped.
            Dim row As InspectionHistoryAccess.InspectionHistoryRow = CreateNewRow()

            If String.IsNullOrEmpty(addName) Then
                Return False
            End If

            With row
                ' Each optional value is assigned only when it is present, so missing values leave
                ' their columns untouched.
                If AddInspection_ID.HasValue Then
                    .Inspection_ID = AddInspection_ID.Value
                End If
                .Name = addName

                If Not String.IsNullOrEmpty(addClientName) Then
                    .ClientName = addClientName
                End If

                If Not String.IsNullOrEmpty(addContacts) Then
                    .Contacts = addContacts
                End If

                If Not String.IsNullOrEmpty(addVirtualColumnsXML) Then
                    .VirtualColumnsXML = addVirtualColumnsXML
                End If
            End With


            ' Adding the row and saving it happen together. If either throws, the user sees a
            ' message and False is returned.
            Try

                ' Add new history row to collection
                Me.AddRow(row)

                ' Save Changes
                Me.TableAdapter.Update(row)
            Catch ex As Exception
                MsgBox("Unable to add history row, InspectionHistoryCollection", MsgBoxStyle.Exclamation + _
                                                                        MsgBoxStyle.OkOnly, "Error")
                ' Take the unsaved row back out of the collection
                If row.RowState = DataRowState.Added Then
                    ' Rejecting a row that is still in the Added state removes it from its table,
                    ' so the collection does not keep an unsaved row.
                    row.RejectChanges()
                End If
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Returns the history row's own ID, not the inspection ID, or Nothing when no held row
        ''' matches.
        ''' </summary>
        Public Function FindByInspectionID(ByVal inspID As Integer) As Integer?
            Dim row As InspectionHistoryAccess.InspectionHistoryRow = Me.FindRow("Inspection_ID", inspID)

            If row IsNot Nothing Then
                Return row.ID
            End If
            Return Nothing
        End Function

        ''' <summary>
        ''' Marks the row deleted and saves the change at once. An unknown ID is ignored.
        ''' </summary>
        Public Sub Delete(ByVal historyID As Integer)
            Dim row As InspectionHistoryAccess.InspectionHistoryRow = Me.GetRowByID(historyID)
            If row IsNot Nothing Then
                row.Delete()
                TableAdapter.Update(row)
            End If
        End Sub
    End Class

End Namespace
