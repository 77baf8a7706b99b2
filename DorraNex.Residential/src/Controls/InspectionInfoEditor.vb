' Edits one inspection record in a user control. At run time the constructor creates the contacts
' and lookup collections and links each child editor's dirty-state manager to this control's
' manager, so a change in any linked child marks the whole editor changed. OnLoad fills the preset
' lists and then calls LoadFrom(Nothing) to start empty. LoadFrom copies a row into the controls
' with dirty tracking switched off. SaveTo writes the controls back into a row, and the change
' handlers flag edits to the fields that have no manager of their own.
#Region "Imports Statements"
Imports DorraNex.Common.Enums
Imports DorraNex.Common
Imports DorraNex.Common.Controls
Imports DorraNex.Residential.DAL.InspectionAccess
Imports DorraNex.Common.Objects
Imports DorraNex.Common.DAL.LookupAccess
Imports DorraNex.Common.DAL.InspectionAccess
Imports BriroZo
#End Region

Namespace Controls

    Public Class InspectionInfoEditor


#Region "Declarations"
        ''' <summary>
        ''' Filled from the "PersonsPresent" lookup. InitUI reads its Value field to build the
        ''' preset choices for the persons-present picker.
        ''' </summary>
        Private PersonsPresentLookupList As LookupCollection
        ''' <summary>
        ''' Handed to the contact manager in LoadFrom before it is loaded, so the manager and the
        ''' client lookup below work on the same collection.
        ''' </summary>
        Private InspectionContactsList As InspectionContactsCollection
#End Region

#Region "Constructor"

        Public Sub New()
            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            'won't work for MDs
            If Utils.Development.IsRunTime = True Then

                Me.PersonsPresentLookupList = New LookupCollection("PersonsPresent")

                Me.InspectionContactsList = New InspectionContactsCollection
                gclMain.Items = New InspectionGeneralCommentsCollection

                ' The linking happens after the collections exist, so changes in these children
                ' mark this editor dirty.
                With Me.DirtyStateManager
                    .Link(iceMain.DirtyStateManager)
                    .Link(cmgrMain.DirtyStateManager)
                    .Link(InspectionAddressEditor.DirtyStateManager)
                    .Link(plInspectors.DirtyStateManager)
                    .Link(plPersonsPresent.DirtyStateManager)
                    .Link(bieMain.DirtyStateManager)
                End With
            End If
        End Sub


#End Region

#Region "GeneralComments Property"
        ''' <summary>
        ''' Gives callers the comment list's own collection, the same one LoadFrom fills by
        ''' inspection ID.
        ''' </summary>
        Public ReadOnly Property GeneralComments() As InspectionGeneralCommentsCollection
            Get
                Return Me.gclMain.Items
            End Get
        End Property
#End Region

#Region "OnLoad"
        Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
            MyBase.OnLoad(e)
            If BriroZo.Utils.Development.IsRunTime Then
                InitUI()
                ' Loading Nothing clears every field and disables the building, contact and cost
                ' editors until a real inspection is loaded.
                LoadFrom(Nothing)
            End If
        End Sub
#End Region

#Region "InitUI"
        Private Sub InitUI()
            ' The group title holds a format placeholder that receives the plural distance unit
            ' name.
            Me.grpSchedule.Text = String.Format(Me.grpSchedule.Text, Formatters.DistanceUnitsPlural)
            ' The inspector choices come from the Name field of the main inspectors collection.
            Me.plInspectors.PresetItemText = MainInspectorsCollection.GetFieldAsTextBlock("Name")
            Me.plPersonsPresent.PresetItemText = Me.PersonsPresentLookupList.GetFieldAsTextBlock("Value")
        End Sub
#End Region

#Region "LoadFrom"

        Public Sub LoadFrom(ByVal Inspection As InspectionsRow)
            ' Tracking is turned off so that setting the controls from code does not count as a
            ' user edit. The Finally block turns it back on even if loading throws.
            Me.DirtyStateManager.Enabled = False
            Try
            If Inspection Is Nothing Then
                'just clear all the controls
                Me.tbInspectionName.Text = String.Empty
                Me.InspectionAddressEditor.Clear()
                Me.dbDistance.Distance = CType(Nothing, System.Nullable(Of Single))
                ' Setting a Nothing array clears the picker's selection.
                Me.plInspectors.SelectedItems = CType(Nothing, String())
                Me.plPersonsPresent.SelectedItems = CType(Nothing, String())
                Me.CoverPictureSelector.Image = Nothing
                Me.GeneralComments.UninitializeData()
                Me.lblLibraryName.Text = String.Empty
                Me.lblLastAccessed.Text = String.Empty
                Me.lblDateCreated.Text = String.Empty
                ' SaveTo checks Enabled on this editor and on the cost editor, so while they are
                ' disabled they write nothing back.
                Me.bieMain.Enabled = False

                Me.ebNotes.Text = String.Empty

                Me.cmgrMain.Enabled = False
                Me.iceMain.Enabled = False
            Else

                With Inspection

                    Me.tbInspectionName.Text = .Name
                    Me.InspectionAddressEditor.LoadFrom(Inspection.InspectionAddress)

                    ' A null database distance shows as an empty distance box rather than zero.
                    If .IsDistanceNull Then
                        Me.dbDistance.Distance = CType(Nothing, System.Nullable(Of Single))
                    Else
                        Me.dbDistance.Distance = .Distance
                    End If

                    Me.plInspectors.SelectedItemText = .Inspectors

                    Me.plPersonsPresent.SelectedItemText = .PersonsPresent

                    Me.CoverPictureSelector.Image = .CoverImage

                    Me.GeneralComments.LoadByID(Inspection.ID, IDTypeEnum.InspectionID)
                    Me.lblLibraryName.Text = .Library_Name
                    ' Both dates use a long format that spells out the weekday and month name.
                    Me.lblDateCreated.Text = .DateCreated.ToString("dddd, MMMM d, yyyy, h:mm ttt")
                    Me.lblLastAccessed.Text = .DateLastOpened.ToString("dddd, MMMM d, yyyy, h:mm ttt")
                    ' The date is cut to whole minutes, so it keeps only what
                    ' the picker shows. For example, 14:05:37 becomes 14:05:00, and the seconds
                    ' are dropped.
                    Me.dtpScheduledFor.Value = .DateOfInspection.AddTicks(-(.DateOfInspection.Ticks Mod TimeSpan.TicksPerMinute))

                    Me.bieMain.Enabled = True
                    Me.bieMain.ReadFrom(Inspection)

                    Me.ebNotes.RichText = .Notes

                    Me.cmgrMain.Enabled = True
                    Me.cmgrMain.Contacts = InspectionContactsList
                    Me.InspectionContactsList.LoadByID(.ID, IDTypeEnum.InspectionID)
                    ' Loading the same inspection again keeps the current contact and raises no
                    ' change, so the contact editor is refilled here: the Nothing load of the first
                    ' show disabled it, which erased its notes and marked it changed before the
                    ' manager linked it.
                    Me.InspectionContactsList.CheckIfCurrentIDChanged(True)

                    Dim ClientRows() As DataRow
                    Dim ClientInfo As ContactInfo = Nothing
                    ' Only the first row whose ContactType is 'Client' is used. If there is none,
                    ' ClientInfo stays Nothing and the cost editor is loaded without a client.
                    ClientRows = Me.InspectionContactsList.DataTable.Select("ContactType = 'Client'")
                    If ClientRows.Length > 0 Then
                        ClientInfo = New ContactInfo(ClientRows(0))
                    End If

                    Me.iceMain.Enabled = True
                    Me.iceMain.LoadFrom(.InspectionCost, ClientInfo)
                End With
            End If
            Finally
                Me.DirtyStateManager.Enabled = True
            End Try
        End Sub

#End Region

#Region "SaveChanges"

        ''' <summary>
        ''' Inspection must not be Nothing, because its members are read and set directly.
        ''' </summary>
        Public Sub SaveTo(ByVal Inspection As InspectionsRow)
            With Inspection
                .Name = Me.tbInspectionName.Text
                Me.InspectionAddressEditor.SaveTo(Inspection.InspectionAddress)
                ' An empty distance box becomes a database null, which matches the null check in
                ' LoadFrom.
                If Me.dbDistance.Distance IsNot Nothing Then
                    .Distance = CType(Me.dbDistance.Distance, System.Nullable(Of Single))
                Else
                    .SetDistanceNull()
                End If
                ' The picker value is stored as shown, so the seconds that LoadFrom dropped stay
                ' dropped.
                .DateOfInspection = Me.dtpScheduledFor.Value

                .Inspectors = Me.plInspectors.SelectedItemText
                .PersonsPresent = Me.plPersonsPresent.SelectedItemText

                .CoverImage = Me.CoverPictureSelector.Image

                ' This editor is enabled only after a non-Nothing LoadFrom, so it is skipped when
                ' no inspection was loaded.
                If Me.bieMain.Enabled = True Then
                    Me.bieMain.WriteTo(Inspection)
                End If

                .Notes = Me.ebNotes.RichText


                ' Contacts are saved by their manager into its own collection, not through the
                ' row.
                Me.cmgrMain.Save()
                If Me.iceMain.Enabled = True Then
                    Me.iceMain.SaveTo(.InspectionCost)
                End If

            End With
        End Sub

#End Region

#Region "TextChanged & ImageChanged Events"
        ''' <summary>
        ''' The name box and the notes box share this handler, because neither has a manager linked
        ''' in the constructor.
        ''' </summary>
        Private Sub tbInspectionName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbInspectionName.TextChanged, ebNotes.TextChanged
            Me.DirtyStateManager.IsDirty = True
        End Sub
        ''' <summary>
        ''' Any new or removed cover image marks the editor changed.
        ''' </summary>
        Private Sub CoverPictureSelector_ImageChanged(ByVal source As Object, ByVal e As BriroZo.Controls.ImageSelector.ImageChangedEventArgs) Handles CoverPictureSelector.ImageChanged
            Me.DirtyStateManager.IsDirty = True
        End Sub

        ''' <summary>
        ''' The handler runs both for user changes and for the value that LoadFrom sets.
        ''' </summary>
        Private Sub dtpScheduledFor_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpScheduledFor.ValueChanged
            Me.DirtyStateManager.IsDirty = True
        End Sub
#End Region

    End Class

End Namespace
