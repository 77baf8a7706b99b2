' Loads eleven building and climate fields from an inspections row into lookup combos and writes
' the combo texts back to the same columns. ReadFrom suspends dirty tracking during the load and
' then clears the dirty flag, so a freshly loaded editor starts clean. After that, each combo text
' change marks the editor dirty. WriteTo reports failure by returning False rather than throwing.
Option Strict On
Option Explicit On
Option Infer Off

Imports DorraNex.Common.Controls

Namespace Controls
Public Class BuildingInfoEditor
    Implements BriroZo.Interfaces.IReadWriteRowValues

    Public Sub ReadFrom(ByVal SourceRow As System.Data.DataRow) _
        Implements BriroZo.Interfaces.IReadWriteRowValues.ReadFrom

        DirtyStateManager.Enabled = False
        ' The cast throws if the row is not an InspectionsRow, and because ReadFrom has no
        ' handler, that exception reaches the caller.
        With CType(SourceRow, DAL.InspectionAccess.InspectionsRow)
            Me.lcbConstructionType.Text = .ConstructionType
            Me.lcbApproxYearBuilt.Text = .ConstructionApproxYearBuilt
            Me.lcbApproxArea.Text = .ConstructionApproxArea
            Me.lcbBuildingStyle.Text = .StructureBuildingStyle
            Me.lcbStories.Text = .StructureStories
            Me.lcbOrientation.Text = .StructureOrientation
            Me.lcbFurnished.Text = .StructureFurnished
            Me.lcbFoundation.Text = .StructureFoundation
            Me.lcbClimate.Text = .Climate
            Me.lcbTemperature.Text = .Temperature
            Me.lcbHumidity.Text = .Humidity
        End With
        DirtyStateManager.Enabled = True
        ' Resetting the flag after re-enabling clears any dirty state the load's own text
        ' assignments may have raised through ComboTextChanged.
        DirtyStateManager.IsDirty = False
    End Sub

    Public Function WriteTo(ByVal TargetRow As System.Data.DataRow) As Boolean _
        Implements BriroZo.Interfaces.IReadWriteRowValues.WriteTo
        Try
            ' Assignments run in order, so an exception partway through leaves the earlier columns
            ' already updated on the row.
            With CType(TargetRow, DAL.InspectionAccess.InspectionsRow)
                .ConstructionType = Me.lcbConstructionType.Text
                .ConstructionApproxYearBuilt = Me.lcbApproxYearBuilt.Text
                .ConstructionApproxArea = Me.lcbApproxArea.Text
                .StructureBuildingStyle = Me.lcbBuildingStyle.Text
                .StructureStories = Me.lcbStories.Text
                .StructureOrientation = Me.lcbOrientation.Text
                .StructureFurnished = Me.lcbFurnished.Text
                .StructureFoundation = Me.lcbFoundation.Text
                .Climate = Me.lcbClimate.Text
                .Temperature = Me.lcbTemperature.Text
                .Humidity = Me.lcbHumidity.Text
            End With
            Return True
        Catch ex As Exception
            ' The error is shown to the user here, and the caller only receives False.
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' One handler covers all eleven combos, so any edit to any field marks the editor dirty.
    ''' </summary>
    Private Sub LookupCombo_ComboTextChanged(ByVal Sender As Object, ByVal E As EventArgs) Handles lcbApproxArea.ComboTextChanged, lcbApproxYearBuilt.ComboTextChanged, lcbBuildingStyle.ComboTextChanged, lcbClimate.ComboTextChanged, lcbConstructionType.ComboTextChanged, lcbFoundation.ComboTextChanged, lcbFurnished.ComboTextChanged, lcbHumidity.ComboTextChanged, lcbOrientation.ComboTextChanged, lcbStories.ComboTextChanged, lcbTemperature.ComboTextChanged
        DirtyStateManager.IsDirty = True
    End Sub
End Class
End Namespace
