Imports System.Data
Imports System.IO
Imports NUnit.Framework
Imports BriroZo.Data

Namespace BriroZoFramework
    ''' <summary>
    ''' DorraNex.Commercial.Desktop (Main.vb) and DorraNex.Common (IVBaseItemsCollection) load column settings from a .dsxprops file and
    ''' lay them on their data sets' columns through ExtendedPropertiesManager.
    ''' </summary>
    <TestFixture()> Public Class ExtendedPropertiesTests

        <Test()> Public Sub PropertiesOfTheFileAreLaidOnTheMatchingColumns()
            Dim FileName As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".dsxprops")
            Dim Source As New BriroZo.DataSets.ExtendedPropertiesDataSet()
            Source.ExtendedPropertySets.AddExtendedPropertySetsRow("DataSet", "Items", "Name", "Caption=Item name; Width=120")
            Source.ExtendedPropertySets.AddExtendedPropertySetsRow("DataSet", "Other", "Name", "Caption=Other")
            Source.WriteXml(FileName)
            Try
                ExtendedPropertiesManager.DataFile = New FileInfo(FileName)

                Dim Target As New DataSet()
                Target.Tables.Add("Items").Columns.Add("Name")
                ExtendedPropertiesManager.ApplyToDataSet(Target)

                Dim Props As PropertyCollection = Target.Tables("Items").Columns("Name").ExtendedProperties
                Assert.AreEqual("Item name", Props("Caption"))
                Assert.AreEqual("120", Props("Width"))
                Assert.AreEqual(2, Props.Count)
            Finally
                File.Delete(FileName)
            End Try
        End Sub

    End Class
End Namespace
