Imports NUnit.Framework
Imports DorraNex.Common
Imports DorraNex.Common.DAL

Namespace CommonJobs
    ''' <summary>The contacts directory on the IVR5 database, against the SQL Server stand-in.</summary>
    <TestFixture()> Public Class ContactsTests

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
                        Modal.Find(Of Controls.SpellCheckTextBox)(D, "tbBusiness").Text = "555 0101"
                        Modal.Find(Of Controls.SpellCheckTextBox)(D, "tbMobile").Text = "555 0102"
                        Modal.Find(Of Controls.SpellCheckTextBox)(D, "tbFax").Text = "555 0103"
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

            ' The phones, as the directory's Edit shows them and saves a changed one.
            Dim Contact As New Objects.ContactInfo(Saved)
            Assert.AreEqual(New String() {"555 0101", "555 0102", "555 0103"}, New String() {Contact.PhoneBusiness, Contact.PhoneMobile, Contact.PhoneFax})
            Dim ShownMobile As String = Nothing
            Modal.WhenShown(Of Forms.ContactEditorDialog)(
                Sub(D)
                    ShownMobile = Modal.Find(Of Controls.SpellCheckTextBox)(D, "tbMobile").Text
                    Modal.Find(Of Controls.SpellCheckTextBox)(D, "tbMobile").Text = "555 0199"
                    D.AcceptButton.PerformClick()
                End Sub)
            Forms.ContactEditorDialog.Display(Contact, Nothing)
            Assert.AreEqual("555 0102", ShownMobile)
            Assert.AreEqual(New String() {"555 0101", "555 0199", "555 0103"}, New String() {Contact.PhoneBusiness, Contact.PhoneMobile, Contact.PhoneFax})
        End Sub

        ''' <summary>
        ''' The directory's filter: Apply takes the whole type in the box, picked with a part of it
        ''' highlighted or typed, and Clear All empties it, a reset.
        ''' </summary>
        <Test()> Public Sub TheDirectoryFilterTakesTheTypeInItsBox()
            Using Host As New Form, Selector As New Controls.ContactSelector
                Host.Controls.Add(Selector)
                Host.Show()
                Dim Filter As Controls.ContactSelectorFilter = Modal.Find(Of Controls.ContactSelectorFilter)(Selector, "MainFilter")
                Dim Requested As Controls.ContactSelectorFilter.FilterRequestedEventArgs = Nothing
                AddHandler Filter.FilterRequested, Sub(S, E) Requested = E
                Dim Types As ComboBox = Modal.Find(Of ComboBox)(Filter, "cboType")

                Types.SelectedItem = "Attorney"
                Types.Select(0, 3)
                Modal.Find(Of Button)(Filter, "btnApply").PerformClick()
                Assert.AreEqual("Attorney", Requested.ContactType)
                Modal.Find(Of Button)(Filter, "btnClear").PerformClick()
                Assert.IsTrue(Requested.IsReset)

                Types.Text = "Surveyor"
                Modal.Find(Of Button)(Filter, "btnApply").PerformClick()
                Assert.AreEqual("Surveyor", Requested.ContactType)
                Assert.IsEmpty(Selector.DisplayedContacts.Rows)
                Modal.Find(Of Button)(Filter, "btnClear").PerformClick()
                Assert.IsTrue(Requested.IsReset)
                Assert.AreEqual(String.Empty, Types.Text)
            End Using
        End Sub

        ''' <summary>
        ''' General Info's contacts tab: a directory contact picked with "Choose Contact..." is saved into the
        ''' inspection's contact by InspectionContactManager, with its name and details.
        ''' </summary>
        <Test()> Public Sub AContactChosenIntoAnInspectionIsSaved()
            Dim Directory As New ContactsAccessTableAdapters.ContactsTableAdapter
            Dim Table As ContactsAccess.ContactsDataTable = Directory.GetData()
            Dim Chosen As ContactsAccess.ContactsRow = Table.NewContactsRow()
            Chosen.Name = "Lee " & Guid.NewGuid().ToString("N").Substring(0, 6)
            Chosen.Company = "Lee Realty"
            Table.AddContactsRow(Chosen)
            Dim Details As New Objects.ContactInfo(Chosen) With {.PhoneBusiness = "555 0111"}
            Directory.Update(Chosen)

            Dim InspectionID As Integer
            Using Conn As New System.Data.SqlClient.SqlConnection(Modal.Connection)
                Conn.Open()
                Dim Cmd As New System.Data.SqlClient.SqlCommand("INSERT INTO [Inspections] ([Name]) VALUES (@Name); SELECT SCOPE_IDENTITY()", Conn)
                Cmd.Parameters.AddWithValue("@Name", Chosen.Name)
                InspectionID = CInt(Cmd.ExecuteScalar())
            End Using
            Dim Contacts As New InspectionAccess.InspectionContactsCollection(InspectionID)
            Dim Client As InspectionAccess.InspectionContactsRow = Contacts.CreateNewRow()
            Client.ContactType = "Client"
            Contacts.AddRow(Client)
            Contacts.Save()

            Using Host As New Form, Manager As New InspectionContactManager
                ' As InspectionInfoEditor: loaded while its tab is hidden, shown after.
                Host.Controls.Add(Manager)
                Manager.Contacts = New InspectionAccess.InspectionContactsCollection
                Manager.Contacts.LoadByID(InspectionID, Enums.IDTypeEnum.InspectionID)
                Host.Show()
                Modal.WhenShown(Of Forms.ContactSelectorDialog)(
                    Sub(D)
                        Dim Grid As DataGridView = Modal.Find(Of DataGridView)(D, "grdContacts")
                        Grid.ClearSelection()
                        Grid.Rows.Cast(Of DataGridViewRow)().Single(Function(R) CStr(DirectCast(R.DataBoundItem, DataRowView)("Name")) = Chosen.Name).Selected = True
                        D.AcceptButton.PerformClick()
                    End Sub)
                Modal.Find(Of Button)(Manager, "btnChoose").PerformClick()
                Manager.Save()
            End Using

            Dim Saved As New Objects.ContactInfo(New InspectionAccess.InspectionContactsCollection(InspectionID).DataTable.Rows(0))
            Assert.AreEqual(New String() {Chosen.Name, "Lee Realty", "555 0111"}, New String() {Saved.Name, Saved.Company, Saved.PhoneBusiness})
        End Sub

        ''' <summary>
        ''' General Info opened on an inspection with a client: the client's notes show, and a
        ''' changed job title and home phone are saved with them.
        ''' </summary>
        <Test()> Public Sub AnInspectionContactEditedInGeneralInfoIsSaved()
            Dim Inspections As New Global.DorraNex.Residential.DAL.InspectionAccess.InspectionsCollection(True)
            Dim Inspection As Global.DorraNex.Residential.DAL.InspectionAccess.InspectionsRow = Inspections.CreateNewRow()
            Inspection.Name = "Info " & Guid.NewGuid().ToString("N")
            Inspections.Save(Inspection)
            Dim Contacts As New InspectionAccess.InspectionContactsCollection(Inspection.ID)
            Dim Client As InspectionAccess.InspectionContactsRow = Contacts.CreateNewRow()
            Client.ContactType = "Client"
            Contacts.AddRow(Client)
            Dim Details As New Objects.ContactInfo(Client) With {.Name = "Kim", .JobTitle = "Clerk", .Notes = "{\rtf1\ansi Call first\par}"}
            Contacts.Save()

            Dim ShownNotes As String = Nothing
            Modal.WhenShown(Of Global.DorraNex.Residential.Forms.InspectionForms.InspectionInfoDialog)(
                Sub(D)
                    Modal.Find(Of TabControl)(D, "MainTabControl").SelectedTab = Modal.Find(Of TabPage)(D, "tabContacts")
                    ShownNotes = Modal.Find(Of Controls.EditBox)(Modal.Find(Of Control)(D, "ceMain"), "ebNotes").PlainText
                    Modal.Find(Of TableLayoutPanel)(Modal.Find(Of Control)(D, "mfeGeneral"), "tlpMain").GetControlFromPosition(1, 1).Text = "Architect"
                    Modal.Find(Of Controls.SpellCheckTextBox)(D, "tbHome").Text = "555 0222"
                    Modal.Find(Of Button)(D, "btnOK").PerformClick()
                End Sub)
            Global.DorraNex.Residential.Forms.InspectionForms.InspectionInfoDialog.Display(Inspection, Forms.BaseForms.ItemEditDialogBase.DialogButtonMode.OkCancel, Nothing)

            StringAssert.Contains("Call first", ShownNotes)
            Dim Saved As New Objects.ContactInfo(New InspectionAccess.InspectionContactsCollection(Inspection.ID).DataTable.Rows(0))
            Assert.AreEqual(New String() {"Architect", "555 0222"}, New String() {Saved.JobTitle, Saved.PhoneHome})
            StringAssert.Contains("Call first", Saved.Notes)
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
                For Each Quoted As Boolean In New Boolean() {False, True}
                    Modal.WhenShown(Of SelectExportOptions)(Sub(D)
                                                                Modal.WhenShown("DialogForm", Sub(F) Modal.ChooseFile(F, File))
                                                                Modal.WhenShown("MessageBoxForm", Sub(M) M.BeginInvoke(New MethodInvoker(AddressOf M.Close)))
                                                                Modal.Find(Of CheckBox)(D, "cbConvertRTF").Checked = True
                                                                Modal.Find(Of CheckBox)(D, "cbWrapInQuotes").Checked = Quoted
                                                                Modal.Find(Of Button)(D, "btnExport").PerformClick()
                                                            End Sub)
                    SelectExportOptions.Display(Table, New String() {"ID", "VirtualColumnsXML", "PhotoData"}, New String() {"Notes"})

                    ' Empty job title, address, phones and e-mails lie between the company and the notes.
                    Dim Text As String = System.IO.File.ReadAllText(File)
                    If Quoted Then
                        ' "Wrap text and dates in quotes": every text field in double quotes.
                        StringAssert.Contains(String.Format("""{0}"",""Acme""{1},""Call first", Name, String.Concat(Enumerable.Repeat(",""""", 12))), Text)
                    Else
                        StringAssert.Contains(String.Format("""{0}"",Acme{1}""Call first", Name, New String(","c, 13)), Text)
                    End If
                    StringAssert.DoesNotContain("\rtf", Text)
                    System.IO.File.Delete(File)
                Next
            Finally
                System.IO.File.Delete(File)
            End Try
        End Sub

        ''' <summary>
        ''' The export with a space typed as its custom delimiter: the fields are written with
        ''' a space between them.
        ''' </summary>
        <Test()> Public Sub ContactsAreExportedWithASpaceAsTheirDelimiter()
            Dim Contacts As New ContactsAccessTableAdapters.ContactsTableAdapter
            Dim Table As ContactsAccess.ContactsDataTable = Contacts.GetData()
            Dim Name As String = "Doe " & Guid.NewGuid().ToString("N").Substring(0, 6)
            Dim Row As ContactsAccess.ContactsRow = Table.NewContactsRow()
            Row.Name = Name
            Row.Company = "Acme"
            Table.AddContactsRow(Row)
            Contacts.Update(Row)
            Table = Contacts.GetData()

            Dim File As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "Contacts_" & Guid.NewGuid().ToString("N") & ".txt")
            Try
                Modal.WhenShown(Of SelectExportOptions)(Sub(D)
                                                            Modal.WhenShown("DialogForm", Sub(F) Modal.ChooseFile(F, File))
                                                            Modal.WhenShown("MessageBoxForm", Sub(M) M.BeginInvoke(New MethodInvoker(AddressOf M.Close)))
                                                            Modal.Find(Of RadioButton)(D, "rbCustom").Checked = True
                                                            Modal.Find(Of TextBox)(D, "tbCustomDelimiter").Text = " "
                                                            Modal.Find(Of Button)(D, "btnExport").PerformClick()
                                                        End Sub)
                SelectExportOptions.Display(Table, New String() {"ID", "VirtualColumnsXML", "PhotoData"}, New String() {"Notes"})
                StringAssert.Contains(String.Format("""{0}"" Acme ", Name), System.IO.File.ReadAllText(File))
            Finally
                System.IO.File.Delete(File)
            End Try
        End Sub

    End Class
End Namespace
