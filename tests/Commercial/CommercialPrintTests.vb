Imports System.IO
Imports NUnit.Framework
Imports CommercialDataSets = DorraNex.Commercial.DataSets

Namespace Commercial
    ''' <summary>The Commercial report's data (034), read from an inspection's item files.</summary>
    <TestFixture()> Public Class CommercialPrintTests

        ''' <summary>
        ''' C6: InspectionFullReport gathers each building through BuildingReportDataAssembler, which
        ''' walks the units' .order files down to the narratives: only selected narratives are printed,
        ''' numbered building.unit.narrative, with units x cost, and each unit's total is its estimate.
        ''' </summary>
        <Test()> Public Sub TheBuildingDataHoldsTheSelectedNarrativesWithTheirCosts()
            Dim Temp As New DirectoryInfo(Path.Combine(Path.GetTempPath(), "ComPrint_" & Guid.NewGuid().ToString("N")))
            Try
                ' One unit, one item at each level below it, two narratives.
                Dim Dir As String = Temp.FullName
                WriteItems(New CommercialDataSets.UnitsDataSet, Path.Combine(Dir, "units.order"), "Unit A")
                Dir = Path.Combine(Dir, "001") : WriteItems(New CommercialDataSets.DivisionsDataSet, Path.Combine(Dir, "Divisions.order"), "Exterior")
                Dir = Path.Combine(Dir, "001") : WriteItems(New CommercialDataSets.SectionsDataSet, Path.Combine(Dir, "Sections.order"), "Roofing")
                Dir = Path.Combine(Dir, "001") : WriteItems(New CommercialDataSets.CategoriesDataSet, Path.Combine(Dir, "Categories.order"), "Roof")
                Dir = Path.Combine(Dir, "001") : WriteItems(New CommercialDataSets.ComponentsDataSet, Path.Combine(Dir, "Components.order"), "Membrane")
                Dir = Path.Combine(Dir, "001")
                Dim Narratives As New CommercialDataSets.NarrativesDataSet
                With Narratives.Tables(0)
                    .Rows.Add(NewNarrative(.NewRow, "001", "Roof membrane is torn", True, 250.0F, 4))
                    .Rows.Add(NewNarrative(.NewRow, "002", "Gutters are clean", False, 10.0F, 1))
                End With
                Directory.CreateDirectory(Dir)
                Narratives.WriteXml(Path.Combine(Dir, "Narratives.order"))

                Dim Data As New Global.DorraNex.Commercial.Printing.DataAssemblers.BuildingReportDataAssembler("Main Building", 2, New FileInfo(Path.Combine(Temp.FullName, "units.order")), 0)

                Assert.AreEqual(1, Data.Narratives.Rows.Count)
                With Data.Narratives(0)
                    Assert.AreEqual("2.1.1", .NarrativeLineNumber)
                    Assert.AreEqual("Roof membrane is torn", .NarrativeSummary)
                    Assert.AreEqual("Roof", .CategoryName)
                    Assert.AreEqual(1000.0R, .TotalCost)
                End With
                Assert.AreEqual(1, Data.EstimatesByUnit.Rows.Count)
                Assert.AreEqual(1000.0R, Data.EstimatesByUnit(0).TotalCost)
            Finally
                If Temp.Exists Then Temp.Delete(True)
            End Try
        End Sub

        Private Shared Sub WriteItems(ByVal Items As DataSet, ByVal FileName As String, ByVal Name As String)
            Directory.CreateDirectory(Path.GetDirectoryName(FileName))
            Items.Tables(0).Rows.Add("001", Name)
            Items.WriteXml(FileName)
        End Sub

        Private Shared Function NewNarrative(ByVal R As DataRow, ByVal Key As String, ByVal Summary As String, ByVal Selected As Boolean, ByVal CostPerUnit As Single, ByVal Units As Single) As DataRow
            R("Key") = Key
            R("summary") = Summary
            R("full_text") = Summary
            R("Selected") = Selected
            R("cost_per_unit") = CostPerUnit
            R("units") = Units
            Return R
        End Function

    End Class
End Namespace
