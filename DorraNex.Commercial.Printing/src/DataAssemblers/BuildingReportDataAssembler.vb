' Flattens one building's estimate hierarchy into the report tables this class inherits. The main
' constructor walks the units listed in an order file. For each unit it descends through
' divisions, sections, categories, components and narratives, and each level loads its rows from
' the order file that the parent level's parser returns for the parent row's key. Each selected
' narrative becomes a Narratives row numbered building.unit.narrative together with its cost. Its
' pictures become NarrativePictures rows that share a newly assigned figure set ID. After each
' unit, an EstimatesByUnit row records that unit's summed cost. The two shorter constructors only
' work out the building name and the units order file before delegating.
Option Explicit On
Option Strict On

Imports DorraNex.Commercial.Objects
Imports DorraNex.Commercial.DataAssemblers
Imports DorraNex.Commercial.Common

Namespace DataAssemblers

#Region " Class 'BuildingReportDataAssembler' "

  Public Class BuildingReportDataAssembler
    Inherits DataSets.BuildingReportDataSet

    Public Sub New(ByVal ParsedBuilding As DorraNex.Commercial.DataSets.BuildingsDataSet.itemsRow, _
      ByVal BuildingIndex As Integer, ByVal UnitsOrderFile As System.IO.FileInfo, _
      ByVal LastAddedFigureSetID As Integer)
      ' Takes the building name from the parsed row and passes the other arguments through
      ' unchanged.
      Me.New(ParsedBuilding.name, BuildingIndex, UnitsOrderFile, _
                               LastAddedFigureSetID)
    End Sub

    Public Sub New(ByVal ThisBuilding As Building, ByVal BuildingIndex As Integer, _
      ByVal LastAddedFigureSetID As Integer)
      ' Uses the building's Units.DataFile as the units order file.
      Me.New(ThisBuilding.Name, BuildingIndex, _
        ThisBuilding.Units.DataFile, LastAddedFigureSetID)
    End Sub

    Public Sub New(ByVal BuildingName As String, ByVal BuildingIndex As Integer, _
      ByVal UnitsOrderFile As System.IO.FileInfo, ByVal LastAddedFigureSetID As Integer)
      ' UnitIndex counts units from 1 within the building. NarrativeIndex restarts at each unit
      ' and counts only selected narratives. FigureID restarts at each narrative that has
      ' pictures.
      Dim UnitIndex As Integer = 0
      Dim NarrativeIndex As Integer = 0
      Dim FigureID As Integer = 0
      ' One parser per level is created once and reused for every parent row. Child order files
      ' are requested from the same parser instance that loaded the parent rows.
      Dim parsedUnits As New DataParsers.UnitsParser
      Dim parsedDivs As New DataParsers.DivisionsParser
      Dim parsedSects As New DataParsers.SectionsParser
      Dim parsedCats As New DataParsers.CategoriesParser
      Dim parsedComps As New DataParsers.ComponentsParser
      Dim parsedNarrs As New DataParsers.NarrativesParser
      Dim parsedFS As New DataParsers.NarrativePicturesParser
      Dim tblNarr As DorraNex.Commercial.DataSets.NarrativesDataSet.itemsRow
      Dim tblFS As DataRowCollection
      Dim tblUnit As DorraNex.Commercial.DataSets.UnitsDataSet.itemsRow
      Dim UnitTotalCost As Double
      Me.BuildingName = BuildingName
      Me.BuildingIndex = BuildingIndex
      ' The figure set counter starts from the caller's value and is incremented in place. Its
      ' final value stays readable in this field after construction.
      Me.LastAddedFigureSetID = LastAddedFigureSetID
      For Each tblUnit In parsedUnits.LoadRows(UnitsOrderFile)
        UnitTotalCost = 0
        ' The unit name goes on a second line, because {0} is the line break, {1} the building and
        ' {2} the unit.
        Status.Set("Preparing data for...", String.Format("Building: {1}{0}Unit: {2}", vbCrLf, BuildingName, tblUnit.name))
        UnitIndex += 1
        NarrativeIndex = 0
        For Each tblDiv As DorraNex.Commercial.DataSets.DivisionsDataSet.itemsRow In parsedDivs.LoadRows(parsedUnits.GetChildOrderFile(tblUnit.key))
          For Each tblSect As DorraNex.Commercial.DataSets.SectionsDataSet.itemsRow In parsedSects.LoadRows(parsedDivs.GetChildOrderFile(tblDiv.key))
            For Each tblCat As DorraNex.Commercial.DataSets.CategoriesDataSet.itemsRow In parsedCats.LoadRows(parsedSects.GetChildOrderFile(tblSect.key))
              For Each tblComp As DorraNex.Commercial.DataSets.ComponentsDataSet.itemsRow In parsedComps.LoadRows(parsedCats.GetChildOrderFile(tblCat.key))
                For Each tblNarr In parsedNarrs.LoadRows(parsedComps.GetChildOrderFile(tblComp.key))
                  ' An unselected narrative is skipped completely: it gets no row, no index, no
                  ' cost and no pictures.
                  If tblNarr.selected Then
                    Dim tblRowNarr As NarrativesRow
                    'Werk Geldt
                    'Aanname: Rekening houden met meerdere "Units" (verdiepingen) voor een instance, voorlopig 1 "Unit" voor een instance
                    NarrativeIndex += 1
                    tblRowNarr = Narratives.NewNarrativesRow() : With tblRowNarr
                      .BuildingIndex = BuildingIndex
                      .BuildingName = BuildingName
                      .UnitIndex = UnitIndex
                      .UnitName = tblUnit.name
                      .DivisionName = tblDiv.name
                      .SectionName = tblSect.name
                      .CategoryName = tblCat.name
                      .ComponentName = tblComp.name
                      .NarrativeTypeName = tblNarr.Narrative_Type
                      .NarrativeIndex = NarrativeIndex
                      ' For example, building index 2, third unit and fifth selected narrative
                      ' give "2.3.5".
                      .NarrativeLineNumber = String.Format("{0}.{1}.{2}", _
                                                           BuildingIndex, UnitIndex, _
                                                           NarrativeIndex)
                      .NarrativeSummary = tblNarr.summary
                      .NarrativeFullText = tblNarr.full_text
                      .NarrativePicturesOrderFileName = parsedNarrs.GetChildOrderFileName(tblNarr.key)
                      ' A null cost_per_unit or units leaves that column at the new row's default.
                      If Not tblNarr.Iscost_per_unitNull Then .CostPerUnit = CType(tblNarr.cost_per_unit, Double)
                      If Not tblNarr.IsunitsNull Then .Units = tblNarr.units
                      ' For example, 12.5 per unit times 4 units gives a TotalCost of 50, which is
                      ' added to the unit total.
                      .TotalCost = .CostPerUnit * .Units
                      UnitTotalCost += .TotalCost
                    End With
                    ' The row is added before its pictures are loaded. FigureSetID is set
                    ' afterwards on the same row object.
                    Narratives.AddNarrativesRow(tblRowNarr)
                    tblFS = parsedFS.LoadRows(parsedNarrs.GetChildOrderFile(tblNarr.key))
                    ' Only narratives with at least one picture use up a figure set ID.
                    If tblFS.Count > 0 Then
                      Dim FS As DorraNex.Commercial.DataSets.NarrativePicturesDataSet.LibrariesRow
                      Dim tblRowFS As NarrativePicturesRow
                      ' For example, if the counter is at 10, this narrative gets set 11 and its
                      ' pictures get FigureID 1, 2, and so on.
                      Me.LastAddedFigureSetID += 1
                      FigureID = 0
                      tblRowNarr.FigureSetID = Me.LastAddedFigureSetID
                      For Each FS In tblFS
                        FigureID += 1
                        tblRowFS = NarrativePictures.NewNarrativePicturesRow() : With tblRowFS
                          ' Each picture row carries its narrative's line number, type and text,
                          ' so it can be reported on its own.
                          .NarrativeLineNumber = tblRowNarr.NarrativeLineNumber
                          .NarrativeTypeName = tblRowNarr.NarrativeTypeName
                          .NarrativeSummary = tblRowNarr.NarrativeSummary
                          .NarrativeFullText = tblRowNarr.NarrativeFullText
                          .FigureSetID = tblRowNarr.FigureSetID
                          .FigureID = FigureID
                          .Caption = FS.Name
                          ' Stores the full path of the image file that the parser resolves for
                          ' the picture key.
                          .FileName = parsedFS.GetImageFile(FS.Key).FullName
                        End With
                        NarrativePictures.AddNarrativePicturesRow(tblRowFS)
                      Next
                    End If
                  End If
                Next
              Next
            Next
          Next
        Next
        ' Added after every narrative of the unit is walked, so UnitTotalCost holds the full unit total.
        EstimatesByUnit.AddEstimatesByUnitRow(BuildingIndex, BuildingName, _
          UnitIndex, tblUnit.name, UnitTotalCost)
      Next
    End Sub

    Public ReadOnly BuildingName As String
    Public ReadOnly BuildingIndex As Integer
    Public ReadOnly LastAddedFigureSetID As Integer

  End Class

#End Region

End Namespace
