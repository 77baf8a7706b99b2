Imports NUnit.Framework
Imports DorraNex.Common.Invoicing.DAL
Imports DorraNex.Residential.DAL
Imports DorraNex.Residential.DAL.LibraryAccessTableAdapters

Namespace Residential
    ''' <summary>
    ''' Residential jobs on the IVR5 database (the SQL Server stand-in): the company info check of
    ''' the start, the inspection editor's unsaved-narrative question, a library narrative
    ''' added through its dialog, the printed invoice, the inspection editor on the main
    ''' list's row.
    ''' </summary>
    <TestFixture()> Public Class ResidentialJobsTests

        <OneTimeSetUp()> Public Sub SetUp()
            Dim Conn As String = If(Environment.GetEnvironmentVariable("IVR5_CONNECTION"), "Data Source=tcp:127.0.0.1,14330;Initial Catalog=IVR5;User ID=sa;Password=x")
            BriroZo.Utils.MySettings.AssignConnectionString = Sub(S) S("MainConnectionString") = Conn
            ' The editors' text boxes need the mouse menus, which the program sets up at its start.
            Dim Menus As String = Nothing
            Try
                BriroZo.DynamicMenus.DynamicMenuData.InitializeDynamicMenus(Function() Menus, Sub(XML As String) Menus = XML)
            Catch ex As Exception
                ' Already set by an earlier fixture in this process.
            End Try
            ' As Globals.InitializeResidential does at the start: new invoices read the default tax rate from the options.
            DorraNex.Residential.Options.ProgramOptions.Initialize(New IO.FileInfo(IO.Path.Combine(IO.Path.GetTempPath(), "ProgramOptions_" & Guid.NewGuid().ToString("N") & ".xml")))
        End Sub

        ''' <summary>
        ''' The start's company info dialog offers Save only once both Contact and Company are
        ''' filled in, whichever is typed first.
        ''' </summary>
        <Test()> Public Sub CompanyInfoCanBeSavedOnceContactAndCompanyAreFilled()
            Dim States As New List(Of Boolean)
            WhenShown(Of DorraNex.Common.Forms.CompanyInfoDialog)(
                Sub(D)
                    Dim Contact As Control = Find(Of Control)(D, "tbName")
                    Dim Company As Control = Find(Of Control)(D, "tbCompany")
                    Dim Save As Button = Find(Of Button)(D, "btnOK")
                    Contact.Text = String.Empty
                    Company.Text = String.Empty
                    States.Add(Save.Enabled)
                    Contact.Text = "Jane Doe"
                    States.Add(Save.Enabled)
                    Company.Text = "Acme Inspect"
                    States.Add(Save.Enabled)
                    Find(Of Button)(D, "btnCancel").PerformClick()
                End Sub)
            DorraNex.Common.Forms.CompanyInfoDialog.Display(3)
            Assert.AreEqual(New Boolean() {False, False, True}, States.ToArray())
        End Sub

        ''' <summary>
        ''' The library editor's New narrative hands a new row of the component's narratives to
        ''' NarrativeEditDialog; Save writes the type and summary into it, and a blank full text
        ''' takes the summary.
        ''' </summary>
        <Test()> Public Sub ANewLibraryNarrativeIsWrittenByItsDialog()
            Dim LibraryID As Integer?
            Dim ComponentID As Integer? = NewLibraryComponent(LibraryID)
            Dim Narratives As New LibraryAccess.LibraryNarrativesCollection
            Narratives.LoadByID(ComponentID)
            Dim Row As LibraryAccess.LibraryNarrativesRow = Narratives.CreateNewRow()

            WhenShown(Of DorraNex.Common.Forms.NarrativeEditDialog)(
                Sub(D)
                    Dim Editor As DorraNex.Common.Controls.NarrativeEditor = Find(Of DorraNex.Common.Controls.NarrativeEditor)(D, "neMain")
                    Editor.NarrativeType = "Defective"
                    Editor.Summary = "Worn shingles"
                    Find(Of Button)(D, "btnSave").PerformClick()
                End Sub)
            Assert.AreEqual(DialogResult.OK, DorraNex.Common.Forms.NarrativeEditDialog.Display(Row, Nothing))
            Assert.AreEqual("Defective", Row.NarrativeType)
            Assert.AreEqual("Worn shingles", Row.Summary)
            Assert.AreEqual(ComponentID.Value, Row.Parent_ID)
        End Sub

        ''' <summary>
        ''' The printed invoice lists the selected line items only, each with quantity times
        ''' cost, under the company header.
        ''' </summary>
        <Test()> Public Sub ThePrintedInvoiceListsTheSelectedLineItems()
            Dim Invoices As New InvoiceAccess.InvoicesCollection(True)
            Dim Invoice As InvoiceAccess.InvoicesRow = Invoices.CreateNewRow()
            Invoice.InvoiceNumber = "INV-7"
            Invoice.LineItemsTable.AddInvoiceLineItemsRow(Invoice, 2, "Inspection visit", 150D, True, True, Nothing)
            Invoice.LineItemsTable.AddInvoiceLineItemsRow(Invoice, 1, "Radon test", 50D, False, True, Nothing)
            Invoice.LineItemsTable.AddInvoiceLineItemsRow(Invoice, 3, "Pool check", 20D, True, False, Nothing)

            Dim Header As New DorraNex.Residential.Printing.Overlays.CompanyInfoHeader(Nothing)
            Dim Report As New DorraNex.Residential.Printing.Reports.InvoiceReport(Nothing, Header, Nothing, Invoice)
            Report.Run()

            Assert.GreaterOrEqual(Report.Document.Pages.Count, 1)
            Dim Amounts As Dictionary(Of String, Decimal) = Report.LineItems.Select().ToDictionary(Function(R) CStr(R("Description")), Function(R) CDec(R("Amount")))
            Assert.AreEqual(300D, Amounts("Inspection visit"))
            Assert.AreEqual(50D, Amounts("Radon test"))
            Assert.IsFalse(Amounts.ContainsKey("Pool check"))
        End Sub

        ''' <summary>
        ''' No to the inspection editor's "unsaved changes" question, asked as another narrative
        ''' is clicked, keeps the editor on the edited narrative with its edit.
        ''' </summary>
        <Test()> Public Sub NoToTheUnsavedChangesQuestionKeepsTheEditedNarrative()
            Dim LibraryID As Integer?
            Dim ComponentID As Integer? = NewLibraryComponent(LibraryID)
            Call New LibraryNarrativesTableAdapter().Insert(Nothing, ComponentID.Value, "Minor", "Worn shingles", "{\rtf1\ansi Worn.\par}", False, 1, Nothing)
            Call New LibraryNarrativesTableAdapter().Insert(Nothing, ComponentID.Value, "Defective", "Missing shingles", "{\rtf1\ansi Missing.\par}", False, 2, Nothing)
            Dim Inspections As New InspectionAccess.InspectionsCollection(True)
            Dim Inspection As InspectionAccess.InspectionsRow = Inspections.CreateNewRow()
            Inspection.Name = "Inspection " & Guid.NewGuid().ToString("N")
            Inspection.Library_ID = LibraryID.Value
            Inspections.Save(Inspection)

            Using Host As New DorraNex.Common.MDIPanels.MDIPanelManagerForm, Editor As New DorraNex.Residential.Desktop.MDIPanels.InspectionEditor(Inspection)
                Editor.Dock = DockStyle.Fill
                Host.Controls.Add(Editor)
                Host.Show()
                Dim Summary As Control = Find(Of Control)(Editor, "tbSummary")
                Summary.Focus()
                Summary.Text = "Worn shingles, edited"
                Dim Grid As DataGridView = Find(Of DorraNex.Common.Controls.SmartList)(Editor, "slNarratives").DataGridView
                Dim Cell As Rectangle = Grid.GetCellDisplayRectangle(Grid.ColumnCount - 1, 1, False)
                Dim At As New IntPtr((Cell.Y + 2) << 16 Or (Cell.X + 2))
                CommonJobs.Modal.WhenShown("MessageBoxForm", Sub(M) M.Controls.OfType(Of Button)().First(Function(B) B.Text.Replace("&", "") = "No").PerformClick())
                ' A click on the second narrative, as the window system hands it to the list.
                Dim WndProc As Reflection.MethodInfo = GetType(DataGridView).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                WndProc.Invoke(Grid, New Object() {Message.Create(Grid.Handle, BriroZo.Win32.Messages.WM_LBUTTONDOWN, New IntPtr(1), At)})
                WndProc.Invoke(Grid, New Object() {Message.Create(Grid.Handle, BriroZo.Win32.Messages.WM_LBUTTONUP, IntPtr.Zero, At)})
                Assert.AreEqual("Worn shingles", Editor.CurrentNarrative.Summary)
                Assert.AreEqual("Worn shingles, edited", Summary.Text)
            End Using
        End Sub

        ''' <summary>
        ''' New in the inspection list, through the new inspection and General Info dialogs,
        ''' opens the editor on the row the list holds: the list's row has the opening time the
        ''' editor saved (a reopen saves the list's row over what the editor saved).
        ''' </summary>
        <Test()> Public Sub ANewInspectionIsEditedOnTheListsRow()
            Dim LibraryID As Integer?
            Call New LibrariesTableAdapter().Insert(LibraryID, "Library " & Guid.NewGuid().ToString("N"), Nothing, Nothing, Nothing, Nothing)
            Global.DorraNex.Residential.Globals.MainLibrariesCollection().Load(True)
            Global.DorraNex.Residential.Globals.ProgramOptions.InspectionList.NewsVisible = False
            Dim Name As String = "New " & Guid.NewGuid().ToString("N")
            Using Host As New DorraNex.Common.MDIPanels.MDIPanelManagerForm, List As New DorraNex.Residential.Desktop.MDIPanels.InspectionList
                Host.ActiveMDIPanel = List
                Host.Show()
                WhenShown(Of DorraNex.Residential.Forms.InspectionForms.NewInspectionDialog)(
                    Sub(D)
                        D.SelectedLibrary = Global.DorraNex.Residential.Globals.MainLibrariesCollection().FindRow("ID", LibraryID.Value)
                        Find(Of DorraNex.Common.Controls.SpellCheckTextBox)(D, "txtName").Text = Name
                        WhenShown(Of DorraNex.Residential.Forms.InspectionForms.InspectionInfoDialog)(Sub(I) Find(Of Button)(I, "btnOK").PerformClick())
                        Find(Of Button)(D, "btnSelect").PerformClick()
                    End Sub)
                ' New, clicked as the mouse does (the strip's ItemClicked).
                Dim Strip As ToolStrip = Find(Of ToolStrip)(List, "InspectionListToolStrip")
                GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                    .Invoke(Strip, New Object() {New ToolStripItemClickedEventArgs(Strip.Items("toolNew"))})

                Dim Saved = New InspectionAccess.InspectionsCollection(True).FindRow("Name", Name)
                Assert.AreEqual(Name, List.SelectedInspection.Name)
                Assert.That(List.SelectedInspection.DateLastOpened, NUnit.Framework.Is.EqualTo(Saved.DateLastOpened).Within(1).Milliseconds)
            End Using
        End Sub

        ''' <summary>
        ''' General Info saved from the editor reloads the main list; notes written
        ''' afterwards and saved at Close reach the row the list holds, which a reopen saves.
        ''' </summary>
        <Test()> Public Sub NotesAfterGeneralInfoReachTheListsRow()
            Dim Inspections As InspectionAccess.InspectionsCollection = Nothing
            Dim Inspection As InspectionAccess.InspectionsRow = NewInspection(Inspections)
            Using Host As New DorraNex.Common.MDIPanels.MDIPanelManagerForm, Editor As New DorraNex.Residential.Desktop.MDIPanels.InspectionEditor(Inspection)
                Host.ActiveMDIPanel = Editor
                Host.Show()
                WhenShown(Of DorraNex.Residential.Forms.InspectionForms.InspectionInfoDialog)(Sub(I) Find(Of Button)(I, "btnOK").PerformClick())
                DorraNex.Residential.Forms.InspectionForms.InspectionInfoDialog.Display(Editor.Inspection, DorraNex.Common.Forms.BaseForms.ItemEditDialogBase.DialogButtonMode.OkCancel, Host)
                Find(Of DorraNex.Common.Controls.EditBox)(Find(Of TabPage)(Editor, "TabPage_Notes"), "ebNotes").PlainText = "Key under mat."
                Editor.ClosePanel()
            End Using
            StringAssert.Contains("Key under mat.", Inspections.FindRow("ID", Inspection.ID).Notes)
        End Sub

        ''' <summary>General Info keeps an afternoon inspection time under a culture without AM/PM designators (German).</summary>
        <Test()> Public Sub GeneralInfoKeepsAnAfternoonTimeUnderAGermanCulture()
            Dim Inspections As InspectionAccess.InspectionsCollection = Nothing
            Dim Inspection As InspectionAccess.InspectionsRow = NewInspection(Inspections)
            Inspection.DateOfInspection = New Date(2026, 5, 4, 14, 5, 0)
            Dim Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
            ' German as Windows has it: no AM/PM designators.
            Dim German As Globalization.CultureInfo = CType(New Globalization.CultureInfo("de-DE").Clone(), Globalization.CultureInfo)
            German.DateTimeFormat.AMDesignator = String.Empty
            German.DateTimeFormat.PMDesignator = String.Empty
            Threading.Thread.CurrentThread.CurrentCulture = German
            Try
                WhenShown(Of DorraNex.Residential.Forms.InspectionForms.InspectionInfoDialog)(Sub(I) Find(Of Button)(I, "btnOK").PerformClick())
                DorraNex.Residential.Forms.InspectionForms.InspectionInfoDialog.Display(Inspection, DorraNex.Common.Forms.BaseForms.ItemEditDialogBase.DialogButtonMode.OkCancel, Nothing)
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = Culture
            End Try
            Assert.AreEqual(New Date(2026, 5, 4, 14, 5, 0), Inspection.DateOfInspection)
        End Sub

        ''' <summary>
        ''' An inspection opened in the editor and closed is deleted from the main list as
        ''' ConfirmDeleteDialog does it; the closed editor no longer follows the list.
        ''' </summary>
        <Test()> Public Sub AnInspectionIsDeletedAfterItsEditorClosed()
            Dim Inspections As InspectionAccess.InspectionsCollection = Nothing
            NewInspection(Inspections)
            Dim Inspection As InspectionAccess.InspectionsRow = NewInspection(Inspections)
            Using Host As New DorraNex.Common.MDIPanels.MDIPanelManagerForm
                Host.Show()
                Host.ActiveMDIPanel = New DorraNex.Residential.Desktop.MDIPanels.InspectionEditor(Inspection)
                Host.ActiveMDIPanel.ClosePanel()
                ' Selected in the list among others, then deleted.
                Inspections.CurrentRow = Inspection
                Inspection.Delete()
                Inspections.Save()
                Assert.DoesNotThrow(Sub() Inspections.ResetBindings())
            End Using
        End Sub

        ''' <summary>
        ''' A cover picture chosen in the editor (as its SelectCoverPictureHandler saves it)
        ''' shows in the main list's cover preview once the editor is closed.
        ''' </summary>
        <Test()> Public Sub ACoverChosenInTheEditorShowsInTheList()
            Dim Inspections As InspectionAccess.InspectionsCollection = Nothing
            Dim Inspection As InspectionAccess.InspectionsRow = NewInspection(Inspections)
            Global.DorraNex.Residential.Globals.ProgramOptions.InspectionList.NewsVisible = False
            Using Host As New DorraNex.Common.MDIPanels.MDIPanelManagerForm, List As New DorraNex.Residential.Desktop.MDIPanels.InspectionList
                Host.ActiveMDIPanel = List
                Host.Show()
                List.SelectedInspection = Inspection
                Dim Editor As New DorraNex.Residential.Desktop.MDIPanels.InspectionEditor(List.SelectedInspection)
                Host.ActiveMDIPanel = Editor
                Editor.Inspection.CoverImage = New Bitmap(40, 30)
                DorraNex.Common.DAL.Collections.IVCollectionBase.SaveItem(Editor.Inspection)
                Editor.ClosePanel()
                Host.ActiveMDIPanel = List
                Assert.IsTrue(Find(Of DorraNex.Common.Controls.CoverPicturePreview)(List, "CoverPicturePreview").HasImage)
            End Using
        End Sub

        ''' <summary>
        ''' The inspection's selected narratives (SelectedNarrativesDialog) show a name with a
        ''' backslash and a summary with braces as they are stored.
        ''' </summary>
        <Test()> Public Sub SelectedNarrativesShowTheirNamesAsStored()
            Dim Inspections As InspectionAccess.InspectionsCollection = Nothing
            Dim Inspection As InspectionAccess.InspectionsRow = NewInspection(Inspections)
            Dim SectionID As Integer = Database.InspectionDALTests.AddItem(New InspectionAccess.InspectionSectionsCollection(), Inspection.ID, "Garage\Carport")
            Dim CategoryID As Integer = Database.InspectionDALTests.AddItem(New InspectionAccess.InspectionCategoriesCollection(), SectionID, "Doors")
            Database.InspectionDALTests.AddNarrative(Database.InspectionDALTests.AddItem(New InspectionAccess.InspectionComponentsCollection(), CategoryID, "Hinges"), "Rust {minor}")
            Dim Shown As String = Nothing
            WhenShown(Of DorraNex.Residential.Forms.InspectionForms.SelectedNarrativesDialog)(
                Sub(D)
                    Shown = Find(Of RichTextBox)(D, "MainRichTextBox").Text
                    D.Close()
                End Sub)
            DorraNex.Residential.Forms.InspectionForms.SelectedNarrativesDialog.Display(Inspection)
            StringAssert.Contains("Section:" & vbTab & "Garage\Carport", Shown)
            StringAssert.Contains("Summary:" & vbTab & "Rust {minor}", Shown)
        End Sub

        ''' <summary>A new library with one section, category and component; returns the component's ID.</summary>
        Private Shared Function NewLibraryComponent(ByRef LibraryID As Integer?) As Integer?
            Dim SectionID, CategoryID, ComponentID As Integer?
            Call New LibrariesTableAdapter().Insert(LibraryID, "Library " & Guid.NewGuid().ToString("N"), Nothing, Nothing, Nothing, Nothing)
            Call New LibrarySectionsTableAdapter().Insert(SectionID, LibraryID.Value, "Roof", Nothing, Nothing)
            Call New LibraryCategoriesTableAdapter().Insert(CategoryID, SectionID.Value, "Shingles", Nothing, Nothing)
            Call New LibraryComponentsTableAdapter().Insert(ComponentID, CategoryID.Value, "Condition", Nothing, Nothing)
            Return ComponentID
        End Function

        ''' <summary>A saved inspection in the main inspections collection, as the list holds it.</summary>
        Private Shared Function NewInspection(ByRef Inspections As InspectionAccess.InspectionsCollection) As InspectionAccess.InspectionsRow
            Dim LibraryID As Integer?
            Call New LibrariesTableAdapter().Insert(LibraryID, "Library " & Guid.NewGuid().ToString("N"), Nothing, Nothing, Nothing, Nothing)
            Inspections = Global.DorraNex.Residential.Globals.MainInspectionsCollection()
            Dim Inspection As InspectionAccess.InspectionsRow = Inspections.CreateNewRow()
            Inspection.Name = "Inspection " & Guid.NewGuid().ToString("N")
            Inspection.Library_ID = LibraryID.Value
            Inspections.Save(Inspection)
            Return Inspection
        End Function

        ''' <summary>Runs Act on the dialog of type T once the code under test shows it modally.</summary>
        Private Shared Sub WhenShown(Of T As Form)(ByVal Act As Action(Of T))
            Dim Tick As New Timer With {.Interval = 50}
            AddHandler Tick.Tick, Sub()
                                      Dim Dlg As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(F) F.Visible)
                                      If Dlg Is Nothing Then Return
                                      Tick.Dispose()
                                      Act(Dlg)
                                  End Sub
            Tick.Start()
        End Sub

        Private Shared Function Find(Of C As Control)(ByVal Parent As Control, ByVal Name As String) As C
            Return DirectCast(Parent.Controls.Find(Name, True)(0), C)
        End Function

    End Class
End Namespace
