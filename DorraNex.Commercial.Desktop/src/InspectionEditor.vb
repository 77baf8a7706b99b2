' Edits one inspection inside a closable banner panel. The constructor loads the inspection's
' buildings, forms, contracts, text sections and probable-costs data into child controls. A chain
' of selection handlers then drills down from building to unit, division, section, category,
' component and narrative, with each list's selection filling the next list after CopyFromLibrary
' has run on that collection. When a narrative is created or saved, UpdateLibraryItem may, after a
' prompt, mirror it and its ancestors into the library through EnsureExistsInLibrary. Text-editor
' save handlers write back to the inspection and optionally the library, and cancel handlers
' restore the stored text.
Option Compare Text
Option Explicit On
Option Strict On


Imports DorraNex.Common
Imports DorraNex.Common.Objects
Imports DorraNex.Common.Controls
Imports DorraNex.Common.Printing

Imports DorraNex.Commercial.Enums
Imports DorraNex.Commercial.Objects
Imports DorraNex.Commercial.Controls
Imports DorraNex.Commercial.Printing

Imports BriroZo.Controls

Public Class InspectionEditor
    Inherits Panels.CloseButtonBannerPanelBase

    ''' <summary>
    ''' Set once in the constructor and never replaced, so every handler below works on the same
    ''' inspection.
    ''' </summary>
    Public ReadOnly Inspection As Inspection
    Public ReadOnly Library As Library
    ''' <summary>
    ''' Cached at construction from Inspection.Library; the text save handler tests this field,
    ''' while UpdateLibraryItem reads Inspection.Library directly.
    ''' </summary>
    Public ReadOnly HasLibrary As Boolean

    Public Sub New(ByVal Inspection As Inspection)
        MyBase.New()

        ' A Nothing inspection is rejected before any control is built or any data is touched.
        If (Inspection Is Nothing) Then
            Throw New ArgumentException("Inspection cannot be 'Nothing'")
        End If

        ' In trial mode the reset runs before InitializeComponent and before any data is loaded,
        ' so every control shows the reset state and the save below persists it.
        If AppInfo.Mode = DorraNex.Common.Security.AppModeEnum.Trial Then
            Inspection.ResetForDemo()
        End If

        InitializeComponent()

        ' ReadOnly fields can only be assigned in the constructor, and they must be set before
        ' UpdateGeneralInfo, which reads Inspection.
        Me.Inspection = Inspection
        Me.Library = Inspection.Library
        Me.HasLibrary = (Library IsNot Nothing)

        UpdateGeneralInfo()

        With Inspection
            .LastAccessed = Now
            ' This save runs on every opening of the editor, before any of the inspection's
            ' collections are bound.
            .Save(True) 'update the lastaccessed date

            slBuildings.Items = .Buildings
            nieForms.Items = .Forms
            nieContracts.Items = .Contracts
            rteExecutiveSummary.Contents = .ExecutiveSummary
            ProbableCostsManager.DataFile = .ProbableCostsDataFile
            rtneScope.Contents = .Scope
            rtneConclusion.Contents = .Conclusion
        End With
    End Sub

    'Usually called after the user has made modifications in the general info dialog
    Private Sub UpdateGeneralInfo()
        ' The panel caption is rebuilt from the current name, so calling this after the general
        ' info dialog shows a renamed inspection.
        Text = String.Format("Editing '{0}'", Inspection.Name)
        rtneNotes.Contents = Inspection.Notes
    End Sub

    Private Sub UpdateLibraryItem(ByVal ItemToCreate As DorraNex.Common.Objects.IVBaseItem)
        ' Without a library there is nothing to mirror into, so the method returns before any
        ' prompt is shown.
        If (Inspection.Library Is Nothing) Then Return

        ' Asked through the common prompt, which honours the PromptToUpdateLibrary option.
        If Common.Forms.UpdateLibraryDialog.Prompt(Inspection.Library.Name, ItemToCreate.Name, Me.ParentForm) = _
            Common.Forms.UpdateLibraryDialog.PromptResultEnum.DoNotUpdateLibrary Then
            Return
        End If

        ' The >= tests below depend on the HeirarchyLevel values rising in the order Division,
        ' Section, Category, Component, Narrative.
        Dim eEquivLevel As HeirarchyLevel = CType(ItemToCreate.HeirarchyLevel, HeirarchyLevel)

        'Get the item's ancestors
        Dim Category As Category

        Dim Component As Component

        Dim Division As Division

        Dim Section As Section

        Dim Narrative As Narrative
        ' Only the variable for the item's own level is filled here; the others are still Nothing
        ' until the walk upward fills them.
        Select Case eEquivLevel
            Case HeirarchyLevel.Division
                Division = CType(ItemToCreate, Division)
            Case HeirarchyLevel.Section
                Section = CType(ItemToCreate, Section)
            Case HeirarchyLevel.Category
                Category = CType(ItemToCreate, Category)
            Case HeirarchyLevel.Component
                Component = CType(ItemToCreate, Component)
            Case HeirarchyLevel.Narrative
                Narrative = CType(ItemToCreate, Narrative)
        End Select

        ' Climbs from the item to its division one parent at a time. For a Narrative all four
        ' tests pass, giving Component, Category, Section and Division. For a Category only the
        ' last two pass, giving Section and then Division.
        If eEquivLevel >= HeirarchyLevel.Narrative Then
            Component = Narrative.Component
        End If
        If eEquivLevel >= HeirarchyLevel.Component Then
            Category = Component.Category
        End If
        If eEquivLevel >= HeirarchyLevel.Category Then
            Section = Category.Section
        End If
        If eEquivLevel >= HeirarchyLevel.Section Then
            Division = Section.Division
        End If

        Dim libDivision As Division
        Dim libSection As Section
        Dim libCategory As Category
        Dim libComponent As Component
        Dim libNarrative As Narrative
        ' Walks back down the same path in the library. Each level is found or added inside the
        ' library collection of the level resolved just above it, so the library ends up holding
        ' the same chain of names, for example division, section, category, component, narrative.
        If eEquivLevel >= HeirarchyLevel.Division Then
            libDivision = CType(EnsureExistsInLibrary(Division, Inspection.Library.Divisions), Division)
        End If
        If eEquivLevel >= HeirarchyLevel.Section Then
            libSection = CType(EnsureExistsInLibrary(Section, libDivision.Sections), Section)
        End If
        If eEquivLevel >= HeirarchyLevel.Category Then
            libCategory = CType(EnsureExistsInLibrary(Category, libSection.Categories), Category)
        End If
        If eEquivLevel >= HeirarchyLevel.Component Then
            libComponent = CType(EnsureExistsInLibrary(Component, libCategory.Components), Component)
        End If
        If eEquivLevel >= HeirarchyLevel.Narrative Then
            libNarrative = CType(EnsureExistsInLibrary(Narrative, libComponent.Narratives), Narrative)
        End If
    End Sub

    Private Sub slBuildings_SelectedItemChanged(ByVal Sender As Object, ByVal e As DorraNex.Common.Controls.SmartList.IVBaseItemEventArgs) Handles slBuildings.SelectedItemChanged
        ' A Nothing selection empties the units list, so it never shows units of a building that
        ' is no longer selected.
        Dim aBuilding As Building = CType(e.SelectedItem, Building)
        With slUnits
            If aBuilding Is Nothing Then
                .Items = Nothing
            Else
                .Items = aBuilding.Units
            End If
        End With
    End Sub

    Private Sub slBuildings_AddRequested(ByVal ItemsCollection As DorraNex.Common.Objects.IVBaseItemsCollection, ByVal Position As Integer) Handles slBuildings.AddRequested
        Dim newBuilding As Building = Functions.AddBuilding(Inspection.Buildings, Position)
        ' When no building is returned, no dialog is shown and the selection is left alone.
        If newBuilding Is Nothing Then Return

        ' On Cancel the method returns before any unit is created or any selection changes.
        If Forms.BuildingInfoDialog.Display(newBuilding, Me.ParentForm, "Save") = DialogResult.Cancel Then
            Return
        End If

        ' Every building added here gets a first unit, inserted at position 0 of its units
        ' collection.
        Dim newUnit As Unit = Forms.UnitInfoDialog.Create(newBuilding.Units, 0, Me.ParentForm)

        'Select the newly created building options
        With slBuildings
            ' The selection is cleared first so that assigning newBuilding is always a change of
            ' value. The building must be selected before the unit, because selecting it is what
            ' loads slUnits with newBuilding.Units.
            .SelectedItem = Nothing
            .SelectedItem = newBuilding
        End With

        'Select the newly created unit
        With slUnits
            .SelectedItem = Nothing
            ' If the unit dialog returned Nothing, the units list is left with no selection.
            .SelectedItem = newUnit
        End With
    End Sub

    Private Sub slBuildings_EditRequested(ByVal Item As DorraNex.Common.Objects.IVBaseItem) Handles slBuildings.EditRequested
        ' The building to edit is taken from the list's current selection, not from the Item
        ' argument.
        Dim aBuilding As Building = CType(slBuildings.SelectedItem, Building)
        If aBuilding IsNot Nothing Then
            Forms.BuildingInfoDialog.Display(CType(slBuildings.SelectedItem, Building), Me.ParentForm, "Save")
        End If
    End Sub

    Private Sub slUnits_SelectedItemChanged(ByVal Sender As Object, ByVal e As DorraNex.Common.Controls.SmartList.IVBaseItemEventArgs) Handles slUnits.SelectedItemChanged
        Dim aUnit As Unit = CType(e.SelectedItem, Unit)
        With slDivisions
            If aUnit Is Nothing Then
                .Items = Nothing
            Else
                Dim divisions As DivisionsCollection = aUnit.Divisions
                ' The library copy runs on each selection, with Inspection.Library passed as it
                ' is, including when it is Nothing.
                divisions.CopyFromLibrary(Inspection.Library)
                .Items = divisions
            End If
        End With
    End Sub

    Private Sub slUnits_AddRequested(ByVal ItemsCollection As DorraNex.Common.Objects.IVBaseItemsCollection, ByVal Position As Integer) Handles slUnits.AddRequested
        ' The list's collection is passed on as a UnitsCollection, so the unit is inserted at the
        ' position the list asked for.
        Dim NewUnit As Unit = Forms.UnitInfoDialog.Create(CType(ItemsCollection, UnitsCollection), Position, Me.ParentForm)
        If NewUnit IsNot Nothing Then
            slUnits.SelectedItem = NewUnit
        End If
    End Sub

    Private Sub slUnits_EditRequested(ByVal Item As DorraNex.Common.Objects.IVBaseItem) Handles slUnits.EditRequested
        ' The unit dialog edits the item in place and its result is not checked.
        Forms.UnitInfoDialog.Edit(CType(Item, Unit), Me.ParentForm)
    End Sub

    Private Sub slDivisions_SelectedItemChanged(ByVal Sender As Object, ByVal e As DorraNex.Common.Controls.SmartList.IVBaseItemEventArgs) Handles slDivisions.SelectedItemChanged
        Dim aDivision As Division = CType(e.SelectedItem, Division)
        With slSections
            If aDivision Is Nothing Then
                .Items = Nothing
            Else
                Dim secCollection As SectionsCollection = aDivision.Sections
                secCollection.CopyFromLibrary(Inspection.Library)
                .Items = secCollection
            End If
        End With
    End Sub

    Private Sub slSections_SelectedItemChanged(ByVal Sender As Object, ByVal e As DorraNex.Common.Controls.SmartList.IVBaseItemEventArgs) Handles slSections.SelectedItemChanged
        Dim aSection As Section = CType(e.SelectedItem, Section)
        With slCategories
            If aSection Is Nothing Then
                .Items = Nothing
            Else
                Dim catCollection As CategoriesCollection = aSection.Categories
                catCollection.CopyFromLibrary(Inspection.Library)
                .Items = catCollection
            End If
        End With
    End Sub

    Private Sub slCategories_SelectedItemChanged(ByVal Sender As Object, ByVal e As DorraNex.Common.Controls.SmartList.IVBaseItemEventArgs) Handles slCategories.SelectedItemChanged
        Dim aCategory As Category = CType(e.SelectedItem, Category)
        With slComponents
            If aCategory Is Nothing Then
                .Items = Nothing
            Else
                Dim compCollection As ComponentsCollection = aCategory.Components
                compCollection.CopyFromLibrary(Inspection.Library)
                .Items = compCollection
            End If
        End With
    End Sub

    Private Sub slComponents_SelectedItemChanged(ByVal Sender As Object, ByVal e As DorraNex.Common.Controls.SmartList.IVBaseItemEventArgs) Handles slComponents.SelectedItemChanged
        Dim aComponent As Component = CType(e.SelectedItem, Component)
        With slNarratives
            If aComponent Is Nothing Then
                .Items = Nothing
            Else
                Dim narratives As NarrativesCollection = aComponent.Narratives
                narratives.CopyFromLibrary(Inspection.Library)
                .Items = narratives
            End If
        End With
    End Sub

    Private Sub slNarratives_SelectedItemChanged(ByVal Sender As Object, ByVal e As DorraNex.Common.Controls.SmartList.IVBaseItemEventArgs) Handles slNarratives.SelectedItemChanged
        Dim aNarr As Narrative = CType(e.SelectedItem, Narrative)
        ' The narrative editor always follows the list, including being given Nothing when the
        ' selection clears.
        neMain.Narrative = aNarr

        If aNarr Is Nothing Then
            aplNarrativePictures.Items = Nothing
        Else
            Dim pictures As AnnotatedPicturesCollection = aNarr.AnnotatedPictures
            pictures.CopyFromLibrary(Inspection.Library)
            aplNarrativePictures.Items = pictures
        End If
    End Sub

    Private Sub slNarratives_AddRequested(ByVal ItemsCollection As DorraNex.Common.Objects.IVBaseItemsCollection, ByVal Position As Integer) Handles slNarratives.AddRequested
        ' The list does not create the narrative itself. neMain does, and its ItemCreated event
        ' then selects the new narrative and offers it to the library.
        neMain.AddNew(CType(ItemsCollection, NarrativesCollection), Position)
    End Sub

    Private Sub neMain_ItemCreated(ByVal Sender As Object, ByVal e As DorraNex.Commercial.Controls.NarrativeEditor.NarrativeEventArgs) Handles neMain.ItemCreated
        ' The new narrative is selected before the library update, so the picture list is loaded
        ' even if the library prompt is declined.
        slNarratives.SelectedItem = e.Narrative
        UpdateLibraryItem(e.Narrative)
    End Sub

    Private Sub neMain_EditCancelled(ByVal sender As Object, ByVal e As System.EventArgs) Handles neMain.EditCancelled
        ' Cancelling reloads the editor from the list's selected narrative, so edits that were not
        ' saved are discarded from view.
        neMain.Narrative = CType(slNarratives.SelectedItem, Narrative)
    End Sub

    Private Sub neMain_ItemSaved(ByVal Sender As Object, ByVal e As DorraNex.Commercial.Controls.NarrativeEditor.NarrativeEventArgs) Handles neMain.ItemSaved
        'the narrative has already been saved.  now we need to see if we update the library item
        UpdateLibraryItem(e.Narrative)
    End Sub

    Private Sub btnEditGeneralInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditGeneralInfo.Click
        ' Title and notes are refreshed only when the dialog returns OK.
        If Forms.InspectionGeneralInfoDialog.Display(Inspection, Me.ParentForm, "Save") = Windows.Forms.DialogResult.OK Then
            UpdateGeneralInfo()
        End If
    End Sub

    Private Sub btnPrevPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevPrint.Click
        DorraNex.Commercial.Printing.Functions.PrintInspection(Inspection)
    End Sub

    ''' <summary>
    ''' A single handler serves all seven lists; the sender identifies which list's selected item is
    ''' moved or copied.
    ''' </summary>
    Private Sub MoveCopyHandler(ByVal sender As Object, ByVal e As DorraNex.Common.Controls.SmartList.IVBaseItemEventArgs) Handles slBuildings.MoveCopyRequested, slDivisions.MoveCopyRequested, slSections.MoveCopyRequested, slCategories.MoveCopyRequested, slComponents.MoveCopyRequested, slNarratives.MoveCopyRequested, slUnits.MoveCopyRequested
        Dim sl As SmartList = CType(sender, SmartList)
        Forms.InspectionMoveCopyDialog.Display(sl.SelectedItem, sl.ParentForm)
    End Sub

    Private Sub rtneSaveClickedHandler(ByRef Sender As Object, ByRef e As System.EventArgs) Handles rteExecutiveSummary.AfterSave, rtneConclusion.AfterSave, rtneScope.AfterSave, rtneNotes.AfterSave
        Dim rte As DorraNex.Common.Controls.RichTextEditor = CType(Sender, DorraNex.Common.Controls.RichTextEditor)
        ' Select Case True runs the first case whose test is True. Each test compares references,
        ' so only the editor that raised the event matches.
        Select Case True
            Case rte Is rteExecutiveSummary
                Inspection.ExecutiveSummary = rte.Contents
                ' AndAlso skips the prompt when there is no library, which matters because
                ' ShouldSaveInLibrary reads Inspection.Library.Name.
                If HasLibrary AndAlso ShouldSaveInLibrary("the Executive Summary text") Then
                    Library.ExecutiveSummary = Inspection.ExecutiveSummary
                End If
            Case rte Is rtneScope
                Inspection.Scope = rte.Contents
                If HasLibrary AndAlso ShouldSaveInLibrary("the Scope") Then
                    Library.Scope = Inspection.Scope
                End If
            Case rte Is rtneConclusion
                Inspection.Conclusion = rte.Contents
                If HasLibrary AndAlso ShouldSaveInLibrary("the Conclusion") Then
                    Library.Conclusion = Inspection.Conclusion
                End If
            Case rte Is rtneNotes
                ' Notes are stored only on the inspection and are never offered to the library.
                Inspection.Notes = rte.Contents
        End Select
    End Sub

    ''' <summary>
    ''' Cancelling puts back the last value stored on the inspection, that is, the text as of the
    ''' last save or as loaded.
    ''' </summary>
    Private Sub rtneCancelClickedHandler(ByRef Sender As Object, ByRef e As System.EventArgs) Handles rteExecutiveSummary.Cancelled, rtneConclusion.Cancelled, rtneScope.Cancelled, rtneNotes.Cancelled
        Dim rte As DorraNex.Common.Controls.RichTextEditor = CType(Sender, DorraNex.Common.Controls.RichTextEditor)
        Select Case True
            Case rte Is rteExecutiveSummary
                rte.Contents = Inspection.ExecutiveSummary
            Case rte Is rtneScope
                rte.Contents = Inspection.Scope
            Case rte Is rtneConclusion
                rte.Contents = Inspection.Conclusion
            Case rte Is rtneNotes
                rte.Contents = Inspection.Notes
        End Select
    End Sub

    Private Function ShouldSaveInLibrary() As Boolean
        ' Uses the generic word "item" when no specific description of the content is given.
        Return ShouldSaveInLibrary("item")
    End Function

    ''' <summary>
    ''' Requires Inspection.Library to be non-Nothing, because its Name is read for the prompt.
    ''' </summary>
    Private Function ShouldSaveInLibrary(ByVal ObjectType As String) As Boolean
        ' Only UpdateLibrary means copy to the library; any other result declines.
        Dim ReturnValue As Integer = CInt(DorraNex.Common.Forms.UpdateLibraryDialog.Prompt(Inspection.Library.Name, ObjectType, Me.ParentForm))
        Return (ReturnValue = DorraNex.Common.Forms.UpdateLibraryDialog.PromptResultEnum.UpdateLibrary)
    End Function

    ''' <summary>
    ''' Returns the library entry that matches Item at its level, adding a new one when none is
    ''' found. Collection must be of the collection type for Item's level, or the CType cast fails.
    ''' Levels other than the five listed throw InvalidOperationException. Called once per level by
    ''' UpdateLibraryItem, top down.
    ''' </summary>
    Public Function EnsureExistsInLibrary(ByVal Item As IVBaseItem, ByVal Collection As IVBaseItemsCollection) As IVBaseItem
        Dim eHeirarchyLevel As HeirarchyLevel = CType(Item.HeirarchyLevel, HeirarchyLevel)

        Dim index As Int32

        Dim ReturnItem As IVBaseItem

        Select Case eHeirarchyLevel
            Case HeirarchyLevel.Division
                Dim aCol As DivisionsCollection = CType(Collection, DivisionsCollection)
                ' A negative index is treated as not found, so a new entry with the same name is
                ' added, with position -1 passed to Add.
                index = aCol.FindIndexByName(Item.Name)
                If index >= 0 Then
                    ReturnItem = aCol.Item(index)
                Else
                    ReturnItem = aCol.Add(Item.Name, -1)
                End If
            Case HeirarchyLevel.Section
                Dim aCol As SectionsCollection = CType(Collection, SectionsCollection)
                index = aCol.FindIndexByName(Item.Name)
                If index >= 0 Then
                    ReturnItem = aCol.Item(index)
                Else
                    ReturnItem = aCol.Add(Item.Name, -1)
                End If
            Case HeirarchyLevel.Category
                Dim aCol As CategoriesCollection = CType(Collection, CategoriesCollection)
                index = aCol.FindIndexByName(Item.Name)
                If index >= 0 Then
                    ReturnItem = aCol.Item(index)
                Else
                    ReturnItem = aCol.Add(Item.Name, -1)
                End If
            Case HeirarchyLevel.Component
                Dim aCol As ComponentsCollection = CType(Collection, ComponentsCollection)
                index = aCol.FindIndexByName(Item.Name)
                If index >= 0 Then
                    ReturnItem = aCol.Item(index)
                Else
                    ReturnItem = aCol.Add(Item.Name, -1)
                End If
            Case HeirarchyLevel.Narrative
                Dim aCol As NarrativesCollection = CType(Collection, NarrativesCollection)
                Dim narItem As Narrative = CType(Item, Narrative)
                ' Narratives are matched and added by Summary, not by Name as the other levels
                ' are.
                index = aCol.FindIndexByName(narItem.Summary)
                If index >= 0 Then
                    ReturnItem = aCol.Item(index)
                Else
                    ReturnItem = aCol.Add(narItem.Summary, -1)
                End If
                ' Runs whether the narrative was found or added, so an existing library narrative
                ' has its text, type and cost overwritten with the inspection's values, and its
                ' Selected flag is always cleared.
                With CType(ReturnItem, Narrative)
                    .FullText = narItem.FullText
                    .NarrativeType = narItem.NarrativeType
                    .CostPerUnit = narItem.CostPerUnit
                    .Selected = False
                End With
            Case Else
                ' Reached only for a level outside the five handled above.
                Throw New InvalidOperationException
        End Select

        Return ReturnItem
    End Function
End Class
