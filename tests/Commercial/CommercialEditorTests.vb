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

        ''' <summary>
        ''' C4, C6: a narrative's pictures file, as its picture collection writes it (NarrativePicturesDataSet to
        ''' AnnotatedPictures.order), is what the report reads (034 BuildingReportDataAssembler through
        ''' NarrativePicturesParser): one row a picture, its caption, and its composite image in its folder.
        ''' </summary>
        <Test()> Public Sub ThePicturesFileTheCollectionWritesIsReadByTheReportParser()
            Dim Temp As New DirectoryInfo(Path.Combine(Path.GetTempPath(), "ComPics_" & Guid.NewGuid().ToString("N")))
            Temp.Create()
            Try
                Dim Pictures As New CommercialDataSets.NarrativePicturesDataSet
                Dim Row As DataRow = Pictures.Tables(0).NewRow
                Row("Key") = "001" : Row("Name") = "Leak on roof"
                Pictures.Tables(0).Rows.Add(Row)
                Pictures.WriteXml(Path.Combine(Temp.FullName, "AnnotatedPictures.order"))

                Dim Parser As New Global.DorraNex.Commercial.DataParsers.NarrativePicturesParser
                Dim Rows As DataRowCollection = Parser.LoadRows(New FileInfo(Path.Combine(Temp.FullName, "AnnotatedPictures.order")))
                Assert.AreEqual(1, Rows.Count)
                Dim Picture As CommercialDataSets.NarrativePicturesDataSet.LibrariesRow = CType(Rows(0), CommercialDataSets.NarrativePicturesDataSet.LibrariesRow)
                Assert.AreEqual("Leak on roof", Picture.Name)
                Assert.AreEqual(Path.Combine(Temp.FullName, "001", "Composite.jpg"), New FileInfo(Parser.GetImageFile(Picture.Key).FullName.Replace("\", "/")).FullName)
            Finally
                Temp.Delete(True)
            End Try
        End Sub

    End Class
End Namespace
