Imports NUnit.Framework
Imports DorraNex.Common
Imports DorraNex.Common.DAL

Namespace CommonJobs
    ''' <summary>The contacts directory (R14) on the IVR5 database, against the SQL Server stand-in.</summary>
    <TestFixture(), Apartment(Threading.ApartmentState.STA)> Public Class ContactsTests

        <OneTimeSetUp()> Public Sub SetUp()
            Modal.UseStandIn()
            Modal.UseDynamicMenus()
        End Sub

        ''' <summary>
        ''' The directory's Add: the contact entered in ContactEditorDialog is saved with the types
        ''' ticked, shown in the list, and found by the type filter.
        ''' </summary>
        <Test()> Public Sub AContactAddedInTheDirectoryIsSavedWithItsTypes()
            Dim Name As String = "Pat " & Guid.NewGuid().ToString("N").Substring(0, 6)
            Using Host As New Form, Selector As New Controls.ContactSelector
                Host.Controls.Add(Selector)
                Host.Show()
                Modal.WhenShown(Of Forms.ContactEditorDialog)(
                    Sub(D)
                        Dim Fields As TableLayoutPanel = Modal.Find(Of TableLayoutPanel)(Modal.Find(Of Control)(D, "mfeGeneral"), "tlpMain")
                        Fields.GetControlFromPosition(1, 0).Text = Name
                        Fields.GetControlFromPosition(1, 2).Text = "Roe Law"
                        Modal.Find(Of BriroZo.Controls.PresetList)(D, "plMain").SelectedItems = New String() {"Attorney", "Lender"}
                        D.AcceptButton.PerformClick()
                    End Sub)
                Dim Strip As ToolStrip = Modal.Find(Of ToolStrip)(Selector, "stripOptions")
                Strip.Items("btnAddNew").PerformClick()

                Dim Shown As String() = Selector.DisplayedContacts.Select().Select(Function(R) CStr(R("Name"))).ToArray()
                Assert.That(Shown, Has.Member(Name))
            End Using

            Dim Attorneys As ContactsAccess.ContactsDataTable = New ContactsAccessTableAdapters.ContactsTableAdapter().GetFilteredData(Nothing, Nothing, Nothing, "Attorney")
            Dim Saved As ContactsAccess.ContactsRow = Attorneys.Select().Cast(Of ContactsAccess.ContactsRow)().Single(Function(R) R.Name = Name)
            Assert.AreEqual("Roe Law", Saved.Company)
            ' The directory's Types column.
            Assert.That(CStr(Saved("ContactTypes")).Split(New String() {", "}, StringSplitOptions.None), Iz.EquivalentTo(New String() {"Attorney", "Lender"}))
            Dim Types As String() = New ContactsAccessTableAdapters.ContactTypesTableAdapter().GetDataByContact(Saved.ID).Rows.Cast(Of ContactsAccess.ContactTypesRow)().Select(Function(T) T.TypeName).ToArray()
            Assert.That(Types, Iz.EquivalentTo(New String() {"Attorney", "Lender"}))
            Assert.IsEmpty(New ContactsAccessTableAdapters.ContactsTableAdapter().GetFilteredData(Name, Nothing, Nothing, "Agent").Rows)
        End Sub


        ''' <summary>
        ''' InspectionList's contact export: the columns chosen are written to the file picked, a
        ''' field holding the delimiter quoted, the notes as plain text.
        ''' </summary>
        <Test()> Public Sub ContactsAreExportedToTheFileChosen()
            Dim Contacts As New ContactsAccessTableAdapters.ContactsTableAdapter
            Dim Table As ContactsAccess.ContactsDataTable = Contacts.GetData()
            Dim Name As String = "Doe, Jo " & Guid.NewGuid().ToString("N").Substring(0, 6)
            Dim Row As ContactsAccess.ContactsRow = Table.NewContactsRow()
            Row.Name = Name
            Row.Company = "Acme"
            Table.AddContactsRow(Row)
            Dim Contact As New Objects.ContactInfo(Row)
            Contact.Notes = "{\rtf1\ansi Call first\par}"
            Contacts.Update(Row)
            Table = Contacts.GetData()

            Dim File As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "Contacts_" & Guid.NewGuid().ToString("N") & ".csv")
            Try
                Modal.WhenShown(Of SelectExportOptions)(Sub(D)
                                                            Modal.WhenShown("DialogForm", Sub(F) Modal.ChooseFile(F, File))
                                                            Modal.WhenShown("MessageBoxForm", Sub(M) M.BeginInvoke(New MethodInvoker(AddressOf M.Close)))
                                                            Modal.Find(Of CheckBox)(D, "cbConvertRTF").Checked = True
                                                            Modal.Find(Of Button)(D, "btnExport").PerformClick()
                                                        End Sub)
                SelectExportOptions.Display(Table, New String() {"ID", "VirtualColumnsXML", "PhotoData"}, New String() {"Notes"})

                ' Empty job title, address, phones and e-mails lie between the company and the notes.
                Dim Text As String = System.IO.File.ReadAllText(File)
                StringAssert.Contains(String.Format("""{0}"",Acme{1}""Call first", Name, New String(","c, 13)), Text)
                StringAssert.DoesNotContain("\rtf", Text)
            Finally
                System.IO.File.Delete(File)
            End Try
        End Sub

    End Class
End Namespace
