Imports NUnit.Framework
Imports DorraNex.Common
Imports DorraNex.Common.DAL

Namespace CommonJobs
    ''' <summary>Lookup lists and narrative types on the IVR5 database, against the SQL Server stand-in.</summary>
    <TestFixture()> Public Class LookupsTests

        <OneTimeSetUp()> Public Sub SetUp()
            Modal.UseStandIn()
        End Sub

        Private Shared Function Values(ByVal Key As String) As String()
            Return New LookupAccess.LookupCollection(Key).DataTable.Select("", "Sort").Select(Function(R) CStr(R("Value"))).ToArray()
        End Function

        ''' <summary>
        ''' LookupListEditDialog's New, Edit and Delete tools: each change is saved at once and read
        ''' back by the next editor of that list; a new value goes after the one selected.
        ''' </summary>
        <Test()> Public Sub ALookupListEditIsSavedAndReadBack()
            Dim Items As New LookupAccess.LookupCollection("Climate")
            Dim Row As LookupAccess.LookupValuesRow = Items.CreateNewRow()
            Row.Value = "Fog"
            Items.AddRow(Row)
            Items.Save()
            Assert.AreEqual(New String() {"Clear", "Fog", "Cloudy", "Rain", "Snow"}, Values("Climate"))

            Items.CurrentRow = Row
            Items.CurrentRow.Value = "Mist"
            Items.Save()
            Assert.AreEqual("Mist", Values("Climate")(1))

            Modal.WhenShown(Of Forms.ConfirmDeleteDialog)(Sub(D) Modal.Find(Of Button)(D, "btnDelete").PerformClick())
            Assert.AreEqual(DialogResult.OK, Forms.ConfirmDeleteDialog.Prompt(Items, "Value", Nothing))
            Assert.AreEqual(New String() {"Clear", "Cloudy", "Rain", "Snow"}, Values("Climate"))
        End Sub

        ''' <summary>
        ''' A numeric LookupCombo adds the number in its text, with the decimal mark of the user's
        ''' number format: a dot in en-GB, a comma in de-DE.
        ''' </summary>
        <Test()> Public Sub ANumericLookupKeepsTheDecimalMarkOfTheNumberFormat()
            Dim Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
            Try
                For Each Entered As String() In New String()() {New String() {"en-GB", "12.5 m", "12.5"}, New String() {"de-DE", "7,5 m", "7,5"}}
                    Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(Entered(0))
                    Using Combo As New Controls.LookupCombo
                        Combo.LookupCollectionKey = "ApproxArea"
                        Combo.Numeric = True
                        Combo.Text = Entered(1)
                        Assert.IsTrue(Combo.AutoAdd())
                    End Using
                    Assert.That(Values("ApproxArea"), Has.Member(Entered(2)))
                Next
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = Culture
            End Try
        End Sub

        ''' <summary>DefineNarrativeTypeDialog: a new type with a picked colour is stored and read back with it.</summary>
        <Test()> Public Sub ANewNarrativeTypeIsSavedWithItsColour()
            Dim Name As String = "Cosmetic " & Guid.NewGuid().ToString("N").Substring(0, 6)
            Dim Picked As Color = Color.FromArgb(&H12, &H34, &H56)
            Modal.WhenShown(Of Forms.DefineNarrativeTypeDialog)(Sub(D)
                                                                    D.NarrativeTypeName = " " & Name & " "
                                                                    D.NarrativeTypeColor = Picked
                                                                    D.IncludeNarrativeTypeInSummaryReport = False
                                                                    Modal.Find(Of Button)(D, "btnOK").PerformClick()
                                                                End Sub)
            Dim Added As NarrativeTypeAccess.NarrativeTypesRow = Forms.DefineNarrativeTypeDialog.Display(Color.Black)
            Assert.IsNotNull(Added)

            Dim Read As NarrativeTypeAccess.NarrativeTypesRow = New NarrativeTypeAccess.NarrativeTypesCollection(True).DataTable.FindRowByName(Name)
            Assert.IsNotNull(Read)
            Assert.AreEqual(Picked.ToArgb(), Read.Color.ToArgb())
            Assert.IsFalse(Read.IncludeInSummary)
            Assert.That(Read.Sort, Iz.GreaterThan(5))
            Assert.AreEqual(Color.Blue.ToArgb(), New NarrativeTypeAccess.NarrativeTypesCollection(True).DataTable.FindRowByName("Minor").Color.ToArgb())
            ' A colour of six zeros reads as the number 0, transparent: Informational prints in opaque black.
            Assert.AreEqual(Color.Black.ToArgb(), New NarrativeTypeAccess.NarrativeTypesCollection(True).DataTable.FindRowByName("Informational").Color.ToArgb())
        End Sub

    End Class
End Namespace
