Imports System.IO
Imports NUnit.Framework
Imports BriroZo.Data
Imports CommercialDataSets = DorraNex.Commercial.DataSets

Namespace Commercial
    ''' <summary>The Commercial editors' item lists (032 InspectionEditor, LibraryEditor; 023 AnnotatedPictureList).</summary>
    <TestFixture()> Public Class CommercialEditorTests

        ''' <summary>
        ''' C4, C5: every item collection lays the shipped column settings (Settings\DorraNex.Commercial.dsxprops,
        ''' loaded by Main) on its DataSet when it is made; a setting naming a column the DataSet lacks
        ''' stops the list from opening, as it did for a narrative's pictures.
        ''' </summary>
        <Test()> Public Sub TheShippedColumnSettingsFitEveryItemDataSet()
            ExtendedPropertiesManager.DataFile = New FileInfo(Path.Combine(CommercialStartTests.FindDataFolder(), "Settings/DorraNex.Commercial.dsxprops"))

            For Each Items As DataSet In New DataSet() {New CommercialDataSets.LibrariesDataSet, New CommercialDataSets.DivisionsDataSet, _
                    New CommercialDataSets.NarrativesDataSet, New CommercialDataSets.NarrativePicturesDataSet}
                ExtendedPropertiesManager.ApplyToDataSet(Items)
            Next

            Dim Pictures As New CommercialDataSets.NarrativePicturesDataSet
            ExtendedPropertiesManager.ApplyToDataSet(Pictures)
            Assert.AreEqual("true", Pictures.Tables(0).Columns("ReadOnly").ExtendedProperties("hidden"))
            Assert.AreEqual("false", Pictures.Tables(0).Columns("Name").ExtendedProperties("hidden"))
        End Sub

    End Class
End Namespace
